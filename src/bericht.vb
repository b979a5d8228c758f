Option Compare Text

''' <summary>The service sheet ("Leistungsschein") of the open project.</summary>
Public Class bericht
    Inherits System.Windows.Forms.Form

End Class
