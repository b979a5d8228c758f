Option Compare Text

Partial Class AR
    Inherits System.Windows.Forms.Form

    Friend WithEvents kpdf As System.Windows.Forms.Button
    Friend WithEvents loeschen As System.Windows.Forms.Button
    Friend WithEvents untergruppe3 As System.Windows.Forms.ComboBox
    Friend WithEvents untergruppe2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents PARID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Gewerke As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Arbeit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents STD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Einheit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Menge As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Soll As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
