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

    ''' <summary>Fills every required header field, as a user types them.</summary>
    Public Sub FillSurvey(ByVal FORM As SONDAGEM.FormSONDAGEM, ByVal boring As String)
        Dim BOXES = {FORM.TXTREFE, FORM.TXTCLIE, FORM.TXTENDR, FORM.TXTBCES, FORM.TXTNFUR, FORM.TXTDIMA, FORM.TXTDTMA, FORM.TXTCOT1, FORM.TXTENGE,
                     FORM.TXTNAIN, FORM.TXTNAINDH, FORM.TXTNAFI, FORM.TXTNAFIDH, FORM.TXTDENU, FORM.TXTDEST}
        Dim VALUES = {"0012", "CONSTRUTORA X", "RUA B, 2", "CENTRO/CAMPINAS/SP", boring, "01/03/2026", "05/03/2026", "12.50", "2.00",
                      "1.20", "01/03/2026 08:00", "SECO", "05/03/2026 17:00", "03", "JOSE"}
        For I = 0 To BOXES.Length - 1
            BOXES(I).Text = VALUES(I)
        Next
    End Sub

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
    ''' Answers the modal windows that open next, in order: each answer is a button's text, or
    ''' "Button|file name" for a file dialog. Said keeps the texts of every window answered. A window
    ''' that nobody answers is closed after ten seconds, so that a test fails instead of hanging.
    ''' </summary>
    Public Said As New List(Of String)
    Private ANSWERING As New Timer With {.Interval = 100}
    Public Sub Answer(ByVal ParamArray answers As String())
        Dim PENDING As New Queue(Of String)(answers)
        Dim TICKS = 0
        ANSWERING.Dispose()
        ANSWERING = New Timer With {.Interval = 100}
        Dim TIMER = ANSWERING
        AddHandler TIMER.Tick,
            Sub()
                TICKS += 1
                For Each DIALOG In Application.OpenForms.Cast(Of Form)().Where(Function(F) Not TypeOf F Is SONDAGEM.FormSONDAGEM).ToArray()
                    Dim ALL = Descendants(DIALOG)
                    Dim PARTS = If(PENDING.Count > 0, PENDING.Peek(), "").Split("|"c)
                    Dim BUTTON = ALL.OfType(Of Button)().FirstOrDefault(Function(B) B.Text = PARTS(0))
                    If BUTTON Is Nothing Then
                        If TICKS > 100 Then DIALOG.Close()
                        Continue For
                    End If
                    PENDING.Dequeue()
                    Said.AddRange(ALL.Select(Function(C) C.Text))
                    ' A message box keeps its message in a field of its own, not in a control.
                    Said.AddRange(DIALOG.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                                  Where(Function(F) F.FieldType Is GetType(String)).Select(Function(F) CStr(F.GetValue(DIALOG))))
                    If PARTS.Length > 1 Then ALL.Where(Function(C) C.GetType() Is GetType(ComboBox)).OrderBy(Function(C) C.Top).First().Text = PARTS(1)
                    BUTTON.PerformClick()
                    TICKS = 0
                Next
                If PENDING.Count = 0 OrElse TICKS > 150 Then TIMER.Stop()
            End Sub
        Said.Clear()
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
