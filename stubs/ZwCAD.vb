' Stand-in for the part of the ZwCAD .NET API that SONDAGEM calls: the CAD program's system
' variables and the attribute that names a command. ZwCAD itself is not to be had here; this keeps
' each variable's value in memory, so that what is set is what is read later.

Namespace ZwSoft.ZwCAD.ApplicationServices

    Public NotInheritable Class Application
        Private Shared ReadOnly Variables As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        ''' <summary>The value last set under this name, or Nothing if none was.</summary>
        Public Shared Function GetSystemVariable(ByVal name As String) As Object
            Dim value As Object = Nothing
            Variables.TryGetValue(name, value)
            Return value
        End Function

        Public Shared Sub SetSystemVariable(ByVal name As String, ByVal value As Object)
            Variables(name) = value
        End Sub
    End Class

End Namespace

Namespace ZwSoft.ZwCAD.Runtime

    ''' <summary>Marks the method that the CAD program runs for the command GlobalName.</summary>
    <AttributeUsage(AttributeTargets.Method)>
    Public NotInheritable Class CommandMethodAttribute
        Inherits Attribute

        Public ReadOnly Property GlobalName As String

        Public Sub New(ByVal globalName As String)
            Me.GlobalName = globalName
        End Sub
    End Class

End Namespace
