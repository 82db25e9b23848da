Imports ZwSoft.ZwCAD.Runtime

''' <summary>
''' The command that the CAD program runs: it opens the boring log as a modal window.
''' </summary>
Public Class ComandoSONDAGEM
    <CommandMethod("SONDAGEM")>
    Public Sub SONDAGEM()
        Using FORM As New FormSONDAGEM
            FORM.ShowDialog()
        End Using
    End Sub
End Class
