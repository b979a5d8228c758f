Option Compare Text

Partial Public Class TreeViewEx
    Inherits TreeView

    ''' <summary>The width that the text takes when drawn in the font within the given bounds.</summary>
    Private Function MeasureTextWidth(ByVal objGraphics As Graphics, _
                                      ByVal objFont As Font, _
                                      ByVal sngWidth As Single, _
                                      ByVal sngHeight As Single, _
                                      ByVal sText As String) As Single
        Return objGraphics.MeasureString(sText, objFont, New SizeF(sngWidth, sngHeight)).Width
    End Function

End Class
