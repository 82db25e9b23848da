' Replacement for the VB6 compatibility library, which is not to be had here: the two members that
' the form calls, VB6.Format and VB6.TwipsToPixelsX, written from what their callers rely on.

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Module Functions

        ''' <summary>
        ''' Numeric styles ("0.00", "0000") format a number or numeric text, and other text comes
        ''' back as it is. "@" is a character placeholder: the text is right-aligned in as many
        ''' places, or left-aligned when the style holds "!"; longer text is kept whole.
        ''' </summary>
        Public Function Format(ByVal expression As Object, ByVal style As String) As String
            Dim text As String = If(expression Is Nothing, "", CStr(expression))
            If style.Contains("@") Then
                Dim places As Integer = style.Length - style.Replace("@", "").Length
                If style.Contains("!") Then Return text.PadRight(places)
                Return text.PadLeft(places)
            End If
            If IsNumeric(expression) Then Return CDbl(expression).ToString(style)
            Return text
        End Function

        ''' <summary>Twips (1440 an inch) to pixels at the screen's horizontal resolution.</summary>
        Public Function TwipsToPixelsX(ByVal twips As Double) As Double
            Using screen As System.Drawing.Graphics = System.Drawing.Graphics.FromHwnd(IntPtr.Zero)
                Return twips * screen.DpiX / 1440
            End Using
        End Function

    End Module

End Namespace
