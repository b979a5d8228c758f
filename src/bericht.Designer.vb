<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class bericht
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.kopf = New System.Windows.Forms.Label()
        Me.ListAuswahl = New System.Windows.Forms.DataGridView()
        Me.Gewerk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Arbeit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.STD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Einheit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Menge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Soll = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.summe = New System.Windows.Forms.Label()
        Me.ende = New System.Windows.Forms.Button()
        CType(Me.ListAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 22)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Leistungsschein"
        '
        'kopf
        '
        Me.kopf.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.kopf.Location = New System.Drawing.Point(12, 40)
        Me.kopf.Name = "kopf"
        Me.kopf.Size = New System.Drawing.Size(860, 110)
        Me.kopf.TabIndex = 1
        '
        'ListAuswahl
        '
        Me.ListAuswahl.AllowUserToAddRows = False
        Me.ListAuswahl.AllowUserToDeleteRows = False
        Me.ListAuswahl.AutoGenerateColumns = False
        Me.ListAuswahl.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Gewerk, Me.Arbeit, Me.STD, Me.Einheit, Me.Menge, Me.Soll})
        Me.ListAuswahl.Location = New System.Drawing.Point(12, 155)
        Me.ListAuswahl.Name = "ListAuswahl"
        Me.ListAuswahl.ReadOnly = True
        Me.ListAuswahl.RowHeadersVisible = False
        Me.ListAuswahl.Size = New System.Drawing.Size(860, 330)
        Me.ListAuswahl.TabIndex = 2
        '
        'Gewerk
        '
        Me.Gewerk.DataPropertyName = "Gewerk"
        Me.Gewerk.HeaderText = "Gewerk"
        Me.Gewerk.Name = "Gewerk"
        Me.Gewerk.Width = 130
        '
        'Arbeit
        '
        Me.Arbeit.DataPropertyName = "Beschreibung"
        Me.Arbeit.HeaderText = "auszuführende Arbeit"
        Me.Arbeit.Name = "Arbeit"
        Me.Arbeit.Width = 400
        '
        'STD
        '
        Me.STD.DataPropertyName = "Wert"
        Me.STD.HeaderText = "Std./E"
        Me.STD.Name = "STD"
        Me.STD.DefaultCellStyle.Format = "N2"
        Me.STD.Width = 70
        '
        'Einheit
        '
        Me.Einheit.DataPropertyName = "Einheiten_Einheit"
        Me.Einheit.HeaderText = "Einheit"
        Me.Einheit.Name = "Einheit"
        Me.Einheit.Width = 70
        '
        'Menge
        '
        Me.Menge.DataPropertyName = "Menge"
        Me.Menge.HeaderText = "Menge"
        Me.Menge.Name = "Menge"
        Me.Menge.DefaultCellStyle.Format = "N2"
        Me.Menge.Width = 80
        '
        'Soll
        '
        Me.Soll.DataPropertyName = "soll"
        Me.Soll.HeaderText = "Soll"
        Me.Soll.Name = "Soll"
        Me.Soll.DefaultCellStyle.Format = "N2"
        Me.Soll.Width = 80
        '
        'summe
        '
        Me.summe.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.summe.Location = New System.Drawing.Point(572, 492)
        Me.summe.Name = "summe"
        Me.summe.Size = New System.Drawing.Size(300, 20)
        Me.summe.TabIndex = 3
        Me.summe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ende
        '
        Me.ende.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ende.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ende.Location = New System.Drawing.Point(601, 525)
        Me.ende.Name = "ende"
        Me.ende.Size = New System.Drawing.Size(271, 24)
        Me.ende.TabIndex = 4
        Me.ende.Text = "schließen"
        Me.ende.UseVisualStyleBackColor = False
        '
        'bericht
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ende
        Me.ClientSize = New System.Drawing.Size(884, 561)
        Me.Controls.Add(Me.ende)
        Me.Controls.Add(Me.summe)
        Me.Controls.Add(Me.ListAuswahl)
        Me.Controls.Add(Me.kopf)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "bericht"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Leistungsschein"
        CType(Me.ListAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents kopf As System.Windows.Forms.Label
    Friend WithEvents ListAuswahl As System.Windows.Forms.DataGridView
    Friend WithEvents Gewerk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Arbeit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents STD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Einheit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Menge As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Soll As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents summe As System.Windows.Forms.Label
    Friend WithEvents ende As System.Windows.Forms.Button

End Class
