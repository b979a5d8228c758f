' Stand-in for Windows' TextRenderer.MeasureText, as the tree loaders (module baum) use it: they pad
' a text with spaces until it is wide enough, and Windows counts trailing spaces in the width. Mono's
' TextRenderer leaves them out, so the padding would never end; this one adds their width.
Option Strict On

Friend NotInheritable Class TextRenderer

    Public Shared Function MeasureText(ByVal text As String, ByVal font As Font) As Size
        Dim groesse = Global.System.Windows.Forms.TextRenderer.MeasureText(text, font)
        Dim leer = text.Length - text.TrimEnd(" "c).Length
        If leer > 0 Then
            groesse.Width += Global.System.Windows.Forms.TextRenderer.MeasureText("x" & Space(leer) & "x", font).Width - Global.System.Windows.Forms.TextRenderer.MeasureText("xx", font).Width
        End If
        Return groesse
    End Function

End Class
