Option Compare Text

''' <summary>The search in the catalogue.</summary>
Public Class dialog1
    Inherits System.Windows.Forms.Form

End Class
