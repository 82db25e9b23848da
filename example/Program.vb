' Does the CAD program's part, and no more: puts the arguments into USERS1 to USERS4 (recording
' drive, reference file, second drive, data file) and runs the plug-in's command SONDAGEM.
Imports System.Reflection
Imports ZwSoft.ZwCAD.ApplicationServices
Imports ZwSoft.ZwCAD.Runtime

Module Program
    <STAThread>
    Sub Main(ByVal args As String())
        For I = 1 To 4
            Application.SetSystemVariable("USERS" & I, args(I - 1))
        Next
        For Each METHOD In GetType(SONDAGEM.ComandoSONDAGEM).Assembly.GetTypes().SelectMany(Function(T) T.GetMethods())
            Dim COMMAND = METHOD.GetCustomAttribute(Of CommandMethodAttribute)()
            If COMMAND IsNot Nothing AndAlso COMMAND.GlobalName = "SONDAGEM" Then
                METHOD.Invoke(Activator.CreateInstance(METHOD.DeclaringType), Nothing)
            End If
        Next
    End Sub
End Module
