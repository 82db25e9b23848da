Imports System.IO
Imports CAD = ZwSoft.ZwCAD.ApplicationServices.Application

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: a survey set up as the CAD program leaves it, the form shown as the
''' command shows it, focus moves and answers to the modal windows that the form opens.
''' </summary>
Friend Module Helpers
    Public Folder As String
    Public DataFile As String
    Public ReferenceFile As String

    ''' <summary>Writes the data file (name, "0" + survey path) and a reference file with the
    ''' given records, and sets USERS1-USERS4 as the CAD program does.</summary>
    Public Sub NewSurvey(ByVal name As String, Optional ByVal surveyPath As String = "", Optional ByVal references As String = "")
        Folder = Path.Combine(Path.GetTempPath(), "sondagem-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        DataFile = Path.Combine(Folder, "SONDAGEM.DAT")
        ReferenceFile = Path.Combine(Folder, "REFERENCIA.TXT")
        File.WriteAllText(DataFile, name & vbCrLf & "0" & surveyPath & vbCrLf)
        File.WriteAllText(ReferenceFile, references)
        CAD.SetSystemVariable("USERS1", "C:")
        CAD.SetSystemVariable("USERS2", ReferenceFile)
        CAD.SetSystemVariable("USERS3", "D:")
        CAD.SetSystemVariable("USERS4", DataFile)
    End Sub

    Public Function ShownForm() As SONDAGEM.FormSONDAGEM
        Dim FORM As New SONDAGEM.FormSONDAGEM
        FORM.Show()
        Application.DoEvents()
        Return FORM
    End Function

    ''' <summary>Types into a box (Nothing: types nothing) and leaves it for the next control, as Tab does.</summary>
    Public Sub Type(ByVal box As Control, ByVal text As String)
        box.Focus()
        If text IsNot Nothing Then box.Text = text
        box.FindForm().SelectNextControl(box, True, True, True, True)
    End Sub

    ''' <summary>Clicks a button as the mouse does, which first takes the focus.</summary>
    Public Sub Click(ByVal button As Button)
        button.Focus()
        button.PerformClick()
    End Sub

    ''' <summary>
    ''' Once a modal window with a button of this text opens, types fileName into it (a file
    ''' dialog) and presses that button; keeps the window's message in Said.
    ''' </summary>
    Public Said As New List(Of String)
    Public Sub Answer(ByVal buttonText As String, Optional ByVal fileName As String = Nothing)
        Dim TIMER As New Timer With {.Interval = 100}
        AddHandler TIMER.Tick,
            Sub()
                For Each DIALOG In Application.OpenForms.Cast(Of Form)().ToArray()
                    Dim ALL = Descendants(DIALOG)
                    Dim BUTTON = ALL.OfType(Of Button)().FirstOrDefault(Function(B) B.Text = buttonText)
                    If BUTTON Is Nothing OrElse TypeOf DIALOG Is SONDAGEM.FormSONDAGEM Then Continue For
                    TIMER.Stop()
                    Said.AddRange(ALL.Select(Function(C) C.Text))
                    If fileName IsNot Nothing Then
                        ALL.Where(Function(C) C.GetType() Is GetType(ComboBox)).OrderBy(Function(C) C.Top).First().Text = fileName
                    End If
                    BUTTON.PerformClick()
                    Exit For
                Next
            End Sub
        TIMER.Start()
    End Sub

    Private Function Descendants(ByVal parent As Control) As List(Of Control)
        Dim ALL As New List(Of Control) From {parent}
        For Each CHILD As Control In parent.Controls
            ALL.AddRange(Descendants(CHILD))
        Next
        Return ALL
    End Function
End Module
