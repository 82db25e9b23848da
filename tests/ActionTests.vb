Imports System.IO
Imports CAD = ZwSoft.ZwCAD.ApplicationServices.Application

Public Class ActionTests
    ''' <summary>
    ''' The survey path that NewSurvey writes straight after the code digit; the tests expect it
    ''' kept, unchanged, behind whatever code the form writes.
    ''' </summary>
    Private Const SURVEY As String = "/obras/0012-SP-02.txt"

    ''' <summary>
    ''' Builds the data file's expected text: the name line, then the code digit with the survey
    ''' path joined directly after it, the layout NewSurvey uses.
    ''' </summary>
    Private Function DataFileSays(ByVal code As String) As String
        Return "EMPRESA" & vbCrLf & code & SURVEY & vbCrLf
    End Function

    ''' <summary>
    ''' The survey starts with no path. Declining to save is expected to leave USERS5 reading
    ''' PADRAO. A cancelled file dialog is expected to leave code 0 and the form open. Saving to a
    ''' chosen file is expected to close the form and write 1 followed by that path.
    ''' </summary>
    <Fact>
    Public Sub DrawHandsTheModelOnOffersToSaveAndWritesCode1()
        Dim SAVED = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")
        NewSurvey("EMPRESA")
        Using FORM = ShownForm()
            FillSurvey(FORM, "SP-02")
            Answer("No")
            Click(FORM.CMDDESENHAR)
            Assert.Contains("Deseja SALVAR ?", Said)
            Assert.Equal("PADRAO", CAD.GetSystemVariable("USERS5"))
            ' The answers come in order: Yes to saving, Cancel in the file dialog, then OK to the
            ' message that no file was chosen.
            Answer("Yes", "Cancel", "OK")
            Click(FORM.CMDDESENHAR)
            Assert.Contains("Nenhum arquivo foi escolhido ou o procedimento foi cancelado pelo usuário.", Said)
            ' The data file had no path, so after the cancelled save it holds only the digit 0.
            Assert.Equal("EMPRESA" & vbCrLf & "0" & vbCrLf, File.ReadAllText(DataFile))
            Assert.True(FORM.Visible)
            ' The file-dialog answer puts SAVED into the dialog's topmost combo box before Save is
            ' pressed.
            Answer("Yes", "Save|" & SAVED, "OK")
            Click(FORM.CMDDESENHAR)
            Assert.True(FORM.IsDisposed)
        End Using
        Assert.True(File.Exists(SAVED))
        Assert.Equal("EMPRESA" & vbCrLf & "1" & SAVED & vbCrLf, File.ReadAllText(DataFile))
    End Sub

    ''' <summary>
    ''' Each click is expected to report only the first blank required field and to move focus
    ''' there, so two separate blanks need two clicks.
    ''' </summary>
    <Fact>
    Public Sub DrawStopsAtTheFirstEmptyRequiredField()
        NewSurvey("EMPRESA", SURVEY)
        Using FORM = ShownForm()
            FillSurvey(FORM, "SP-02")
            FORM.TXTCLIE.Text = ""
            Answer("OK")
            Click(FORM.CMDDESENHAR)
            Assert.Contains("*** Informe o Nome do Cliente. ***", Said)
            Assert.Same(FORM.TXTCLIE, FORM.ActiveControl)
            FORM.TXTCLIE.Text = "CONSTRUTORA X"
            FORM.TXTNAFIDH.Text = ""
            Answer("OK")
            Click(FORM.CMDDESENHAR)
            Assert.Contains("*** Informe a Data e Hora do Nivel Final. ***", Said)
            Assert.True(FORM.Visible)
        End Using
        ' No code was ever written, so the data file still holds exactly what NewSurvey wrote.
        Assert.Equal(DataFileSays("0"), File.ReadAllText(DataFile))
    End Sub

    <Fact>
    Public Sub VideoWritesCode8AndCloses()
        NewSurvey("EMPRESA", SURVEY)
        Using FORM = ShownForm()
            Click(FORM.CMDVIDEO)
            Assert.True(FORM.IsDisposed)
        End Using
        Assert.Equal(DataFileSays("8"), File.ReadAllText(DataFile))
    End Sub

    <Fact>
    Public Sub ExitOffersToSaveAnEditAndWritesCode9()
        NewSurvey("EMPRESA", SURVEY)
        Using FORM = ShownForm()
            FORM.TXTDEST.Text = "JOSE"
            Answer("No")
            Click(FORM.CMDSAIR)
            Assert.Contains("Deseja SALVAR ?", Said)
            Assert.True(FORM.IsDisposed)
        End Using
        Assert.Equal(DataFileSays("9"), File.ReadAllText(DataFile))
    End Sub
End Class
