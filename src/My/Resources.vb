Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' The program's images. The original pictures are not part of the sources: each is a blank
    ''' placeholder of the size the forms show it in.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        ''' <summary>The main window's background picture.</summary>
        Friend ReadOnly Property B_izb1() As Global.System.Drawing.Bitmap
            Get
                Return New Global.System.Drawing.Bitmap(400, 300)
            End Get
        End Property

        Friend ReadOnly Property haken2() As Global.System.Drawing.Bitmap
            Get
                Return New Global.System.Drawing.Bitmap(24, 24)
            End Get
        End Property

        Friend ReadOnly Property search() As Global.System.Drawing.Bitmap
            Get
                Return New Global.System.Drawing.Bitmap(24, 24)
            End Get
        End Property

        Friend ReadOnly Property trash() As Global.System.Drawing.Bitmap
            Get
                Return New Global.System.Drawing.Bitmap(24, 24)
            End Get
        End Property
    End Module

End Namespace
