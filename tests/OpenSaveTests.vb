Imports System.IO
Imports CAD = ZwSoft.ZwCAD.ApplicationServices.Application

Public Class OpenSaveTests

    ''' <summary>
    ''' The header fields in the order compared after reopening. Index 20 is the comment box, which
    ''' the test overwrites to match the second save.
    ''' </summary>
    Private Function Fields(ByVal FORM As SONDAGEM.FormSONDAGEM) As String()
        Return {FORM.TXTREFE.Text, FORM.TXTCLIE.Text, FORM.TXTENDR.Text, FORM.TXTBCES.Text, FORM.ComboBox0.Text, FORM.TXTNFUR.Text, FORM.TXTDIMA.Text,
                FORM.TXTDTMA.Text, FORM.TXTCOT1.Text, FORM.TXTENGE.Text, FORM.TXTNAIN.Text, FORM.TXTNAINDH.Text, FORM.TXTNAFI.Text, FORM.TXTNAFIDH.Text,
                FORM.TXTDENU.Text, FORM.TXTDEST.Text, FORM.TXTELC1.Text, FORM.TXTDATAFS.Text, FORM.TXTHOFS4.Text, FORM.TXTNAFS4.Text, FORM.TXTCOMEN.Text}
    End Function

    ''' <summary>
    ''' Fills a whole survey, saves it through the file dialog and checks chosen lines of the file.
    ''' It then saves again without a dialog, reopens the file in a fresh form, and expects every
    ''' field, blow row and layer to come back.
    ''' </summary>
    <Fact>
    Public Sub ASavedSurveyOpensWithEveryField()
        NewSurvey("EMPRESA")
        Dim SURVEY = Path.Combine(Folder, "0012-SP-02.txt")
        Dim SAVED As String()
        Using FORM = ShownForm()
            FillSurvey(FORM, "SP-02")
            FORM.ComboBox0.Text = "PADRAO"
            FORM.TXTELC1.Text = "1.2" : FORM.TXTDATAFS.Text = "05/03/2026" : FORM.TXTHOFS4.Text = "17:00" : FORM.TXTNAFS4.Text = "2.10" : FORM.TXTCOMEN.Text = "SEM OBS"
            For Each DEPTH In {"1", "2", "3"}
                Type(FORM.TXTPROFS, DEPTH) : Type(FORM.TXTGO1S, DEPTH & "0")
                ' Only the third depth gets a third blow count. This gives the two saved row
                ' shapes: 10/15 on its own, and 30/15 followed by 12/15.
                If DEPTH = "3" Then Type(FORM.TXTGO3S, "12")
                Click(FORM.CMDOK)
            Next
            Click(FORM.CMDFR3)
            For Each LAYER In {"0 2", "2 5"}
                Type(FORM.TXTPROF1S, LAYER.Split(" "c)(0)) : Type(FORM.TXTPROF2S, LAYER.Split(" "c)(1))
                Type(FORM.ComboBox1, "ARGILA") : Type(FORM.ComboBox2, Nothing) : Type(FORM.ComboBox3, Nothing) : Type(FORM.TXTTEXTO, "CAMADA " & LAYER)
                Click(FORM.CMDOKM)
            Next
            SAVED = Fields(FORM)
            Answer("Save|" & SURVEY, "OK")
            Click(FORM.CMDSALVARDADOS)
            Assert.Contains("ARQUIVO " & SURVEY & " SALVO COM SUCESSO!", Said)
            ' USERS2 and USERS4 must still name the files NewSurvey made. USERI5 must be a Short
            ' zero, because boxed values of different numeric types are not equal.
            Assert.Equal({ReferenceFile, DataFile, 0S}, {CAD.GetSystemVariable("USERS2"), CAD.GetSystemVariable("USERS4"), CAD.GetSystemVariable("USERI5")})
            Dim LINES = File.ReadAllLines(SURVEY)
            ' Spot checks of the saved layout by index in the file. Index 20 holds the blow-row
            ' count, 3, followed by one line per row. Next comes the layer count tagged [CAMADAS],
            ' then each layer as a material line and a description line.
            Assert.Equal({"RELATÓRIO............ = 0012", "MODELO DE RELATORIO.....PADRAO", "DATA ................ = 01/03/2026-05/03/2026",
                          "NIVEL DE AGUA INICIAL = 1.20      01/03/2026 08:00    ", " 3 ", "01.00   10/15   ", "03.00   30/15           12/15", "    2[CAMADAS]",
                          "00.00   02.00   ARGILA  NENHUM  NENHUM  NENHUM", "CAMADA 0 2"}, {LINES(0), LINES(4), LINES(6), LINES(9), LINES(20), LINES(21), LINES(23), LINES(24), LINES(25), LINES(26)})
            ' The 29 lines are made up of 20 header lines (indexes 0 to 19), 4 for the count and
            ' its three blow rows, and 5 for the count and its two layers.
            Assert.Equal(29, LINES.Length)
            FORM.TXTCOMEN.Text = "OUTRA OBS"
            Answer("OK")
            ' A survey already saved is written back to the same file. Only the OK answer is
            ' given, and no Save dialog text appears in Said.
            Click(FORM.CMDSALVARDADOS)
            Assert.Contains("OUTRA OBS", File.ReadAllText(SURVEY))
            Assert.DoesNotContain("Save", Said)
        End Using
        Using FORM = ShownForm()
            ' Opening first asks whether to save. No skips the save, and the Open dialog then
            ' receives the saved file.
            Answer("No", "Open|" & SURVEY)
            Click(FORM.CMDABRIRDADOS)
            SAVED(20) = "OUTRA OBS"
            Assert.Equal(SAVED, Fields(FORM))
            Assert.Equal({"01.00", "02.00", "03.00"}, FORM.LBGOLPES.Items.Cast(Of String)().Select(Function(ROW) ROW.Substring(0, 5)))
            ' The third row ends with its third blow count, 12, and its penetration, 15.
            Assert.EndsWith("        12    15", CStr(FORM.LBGOLPES.Items(2)))
            Assert.Equal({"00.00 02.00  ARGILA   NENHUM   NENHUM   NENHUM    CAMADA 0 2          ",
                          "02.00 05.00  ARGILA   NENHUM   NENHUM   NENHUM    CAMADA 2 5          "}, FORM.LBMATERIAL.Items.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub BoringSP01AddsOrUpdatesTheReportsReference()
        Const OTHER As String = "0011" & vbCrLf & "OUTRO" & vbCrLf & "RUA A" & vbCrLf & "LAPA" & vbCrLf
        NewSurvey("EMPRESA", Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt"), OTHER)
        Using FORM = ShownForm()
            FillSurvey(FORM, "SP-01")
            Answer("OK")
            Click(FORM.CMDSALVARDADOS)
            Assert.Equal(OTHER & "0012" & vbCrLf & "CONSTRUTORA X" & vbCrLf & "RUA B, 2" & vbCrLf & "CENTRO/CAMPINAS/SP" & vbCrLf, File.ReadAllText(ReferenceFile))
            FORM.TXTCLIE.Text = "CONSTRUTORA Y"
            Answer("OK")
            Click(FORM.CMDSALVARDADOS)
            Assert.Equal(OTHER & "0012" & vbCrLf & "CONSTRUTORA Y" & vbCrLf & "RUA B, 2" & vbCrLf & "CENTRO/CAMPINAS/SP" & vbCrLf, File.ReadAllText(ReferenceFile))
        End Using
    End Sub

    <Fact>
    Public Sub ACancelledDialogChoosesNoFileAndKeepsTheOpenSurvey()
        Const NONE As String = "Nenhum arquivo foi escolhido ou o procedimento foi cancelado pelo usuário."
        NewSurvey("EMPRESA")
        Dim SURVEY = Path.Combine(Folder, "0012-SP-02.txt")
        Using FORM = ShownForm()
            FillSurvey(FORM, "SP-02")
            Answer("Cancel", "OK")
            Click(FORM.CMDSALVARDADOS)
            Assert.Contains(NONE, Said)
            ' The cancelled save must not have created a file named after the report and boring.
            Assert.False(File.Exists("0012-SP-02"))
            Answer("Save|" & SURVEY, "OK")
            Click(FORM.CMDSALVARDADOS)
            FORM.TXTCLIE.Text = "CONSTRUTORA Y"
            ' The answers are No to saving the edit, Cancel in the Open dialog, and OK to the
            ' no-file message. The edited client must survive, and the next save must go to the
            ' file chosen earlier without a dialog.
            Answer("No", "Cancel", "OK")
            Click(FORM.CMDABRIRDADOS)
            Assert.Contains("Deseja SALVAR ?", Said)
            Assert.Contains(NONE, Said)
            Assert.Equal("CONSTRUTORA Y", FORM.TXTCLIE.Text)
            Answer("OK")
            Click(FORM.CMDSALVARDADOS)
            Assert.Contains("CONSTRUTORA Y", File.ReadAllText(SURVEY))
        End Using
    End Sub
End Class
