<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class eingang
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.projekte = New System.Windows.Forms.ListBox
        Me.projekte1 = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.projektname = New System.Windows.Forms.TextBox
        Me.neu = New System.Windows.Forms.Button
        Me.oeffnen = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Projekte"
        '
        'projekte
        '
        Me.projekte.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.projekte.Location = New System.Drawing.Point(20, 35)
        Me.projekte.Name = "projekte"
        Me.projekte.Size = New System.Drawing.Size(400, 244)
        Me.projekte.TabIndex = 1
        '
        'projekte1
        '
        Me.projekte1.Location = New System.Drawing.Point(430, 35)
        Me.projekte1.Name = "projekte1"
        Me.projekte1.Size = New System.Drawing.Size(60, 95)
        Me.projekte1.TabIndex = 2
        Me.projekte1.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 295)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Projektname"
        '
        'projektname
        '
        Me.projektname.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.projektname.Location = New System.Drawing.Point(20, 315)
        Me.projektname.Name = "projektname"
        Me.projektname.Size = New System.Drawing.Size(400, 22)
        Me.projektname.TabIndex = 4
        '
        'neu
        '
        Me.neu.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.neu.Location = New System.Drawing.Point(20, 355)
        Me.neu.Name = "neu"
        Me.neu.Size = New System.Drawing.Size(190, 35)
        Me.neu.TabIndex = 5
        Me.neu.Text = "Neues Projekt"
        Me.neu.UseVisualStyleBackColor = True
        '
        'oeffnen
        '
        Me.oeffnen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.oeffnen.Location = New System.Drawing.Point(230, 355)
        Me.oeffnen.Name = "oeffnen"
        Me.oeffnen.Size = New System.Drawing.Size(190, 35)
        Me.oeffnen.TabIndex = 6
        Me.oeffnen.Text = "Projekt öffnen"
        Me.oeffnen.UseVisualStyleBackColor = True
        '
        'eingang
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 410)
        Me.ControlBox = False
        Me.Controls.Add(Me.oeffnen)
        Me.Controls.Add(Me.neu)
        Me.Controls.Add(Me.projektname)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.projekte1)
        Me.Controls.Add(Me.projekte)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "eingang"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Projekt wählen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents projekte As System.Windows.Forms.ListBox
    Friend WithEvents projekte1 As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents projektname As System.Windows.Forms.TextBox
    Friend WithEvents neu As System.Windows.Forms.Button
    Friend WithEvents oeffnen As System.Windows.Forms.Button

End Class
