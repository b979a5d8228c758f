Option Compare Text

Partial Public Class TreeViewEx
    Inherits TreeView

    ''' <summary>
    ''' Where no custom-draw notification comes (Mono's TreeView sends none), the nodes are drawn
    ''' by the owner-draw path, which runs the same PaintTreeNode.
    ''' </summary>
    Public Sub New()
        Me.DrawMode = TreeViewDrawMode.OwnerDrawText
    End Sub

    Protected Overrides Sub OnDrawNode(ByVal e As DrawTreeNodeEventArgs)
        PaintTreeNode(CType(e.Node, TreeNodeEx), e.Graphics)
        MyBase.OnDrawNode(e)
    End Sub

    ''' <summary>The width that the text takes when drawn in the font within the given bounds.</summary>
    Private Function MeasureTextWidth(ByVal objGraphics As Graphics, _
                                      ByVal objFont As Font, _
                                      ByVal sngWidth As Single, _
                                      ByVal sngHeight As Single, _
                                      ByVal sText As String) As Single
        Return objGraphics.MeasureString(sText, objFont, New SizeF(sngWidth, sngHeight)).Width
    End Function

End Class
