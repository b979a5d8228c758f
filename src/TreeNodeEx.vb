' A tree node that also holds where one stretch of its text starts and how long that stretch is,
' both fixed when the node is constructed.
Option Compare Text

Public Class TreeNodeEx
    Inherits TreeNode

    'member variables
    Private m_iBoldTextInitialPosition As Integer, m_iBoldTextLength As Integer

    'read-only properties
    Public ReadOnly Property BoldTextInitialPosition() As Integer
        Get
            Return m_iBoldTextInitialPosition
        End Get
    End Property
    Public ReadOnly Property BoldTextLength() As Integer
        Get
            Return m_iBoldTextLength
        End Get
    End Property


    'public methods
    Public Sub New(ByVal text As String, ByVal iBoldTextInitialPosition As Integer, ByVal iBoldTextLength As Integer)
        Me.Text = text
        ' TreeViewEx paints this stretch bold only when the position is zero or more and the
        ' length is above zero.
        m_iBoldTextInitialPosition = iBoldTextInitialPosition
        m_iBoldTextLength = iBoldTextLength
    End Sub

End Class
