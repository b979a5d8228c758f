<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class K_AR
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TreeViewEx1 = New Global.BRARAVO.TreeViewEx()
        Me.TreeViewEx2 = New Global.BRARAVO.TreeViewEx()
        Me.t_index = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'TreeViewEx1
        '
        Me.TreeViewEx1.Font = New System.Drawing.Font("Lucida Console", 10.0!)
        Me.TreeViewEx1.HideSelection = False
        Me.TreeViewEx1.Location = New System.Drawing.Point(12, 12)
        Me.TreeViewEx1.Name = "TreeViewEx1"
        Me.TreeViewEx1.Size = New System.Drawing.Size(900, 450)
        Me.TreeViewEx1.TabIndex = 0
        '
        'TreeViewEx2
        '
        Me.TreeViewEx2.Location = New System.Drawing.Point(920, 12)
        Me.TreeViewEx2.Name = "TreeViewEx2"
        Me.TreeViewEx2.Size = New System.Drawing.Size(100, 100)
        Me.TreeViewEx2.TabIndex = 1
        Me.TreeViewEx2.Visible = False
        '
        't_index
        '
        Me.t_index.Location = New System.Drawing.Point(920, 120)
        Me.t_index.Name = "t_index"
        Me.t_index.Size = New System.Drawing.Size(100, 20)
        Me.t_index.TabIndex = 2
        Me.t_index.Visible = False
        '
        'K_AR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1040, 600)
        Me.Controls.Add(Me.t_index)
        Me.Controls.Add(Me.TreeViewEx2)
        Me.Controls.Add(Me.TreeViewEx1)
        Me.Name = "K_AR"
        Me.Text = "Eigene Struktur"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TreeViewEx1 As TreeViewEx
    Friend WithEvents TreeViewEx2 As TreeViewEx
    Friend WithEvents t_index As System.Windows.Forms.TextBox

End Class
