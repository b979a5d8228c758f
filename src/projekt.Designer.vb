<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class projekt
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
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ListAuswahl = New System.Windows.Forms.DataGridView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.gewerk = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.loeschen = New System.Windows.Forms.Button
        Me.ende = New System.Windows.Forms.Button
        Me.PARID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Gewerke = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Arbeit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.STD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Einheit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Menge = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Soll = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.ListAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListAuswahl
        '
        Me.ListAuswahl.AllowUserToAddRows = False
        Me.ListAuswahl.AllowUserToDeleteRows = False
        Me.ListAuswahl.BackgroundColor = System.Drawing.SystemColors.Window
        Me.ListAuswahl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ListAuswahl.CausesValidation = False
        Me.ListAuswahl.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ListAuswahl.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.ListAuswahl.ColumnHeadersHeight = 26
        Me.ListAuswahl.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PARID, Me.Gewerke, Me.Arbeit, Me.Column1, Me.STD, Me.Einheit, Me.Menge, Me.Soll})
        Me.ListAuswahl.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ListAuswahl.Location = New System.Drawing.Point(8, 35)
        Me.ListAuswahl.Margin = New System.Windows.Forms.Padding(5)
        Me.ListAuswahl.MultiSelect = False
        Me.ListAuswahl.Name = "ListAuswahl"
        Me.ListAuswahl.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ListAuswahl.Size = New System.Drawing.Size(738, 266)
        Me.ListAuswahl.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ListAuswahl)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(20, 36)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(753, 379)
        Me.GroupBox1.TabIndex = 45
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Projektdaten"
        '
        'gewerk
        '
        Me.gewerk.FormattingEnabled = True
        Me.gewerk.Location = New System.Drawing.Point(486, 6)
        Me.gewerk.Name = "gewerk"
        Me.gewerk.Size = New System.Drawing.Size(286, 21)
        Me.gewerk.TabIndex = 46
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(390, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 18)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "Gewerk"
        '
        'loeschen
        '
        Me.loeschen.BackColor = System.Drawing.Color.LightSteelBlue
        Me.loeschen.Enabled = False
        Me.loeschen.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.loeschen.Image = Global.BRARAVO.My.Resources.Resources.trash
        Me.loeschen.Location = New System.Drawing.Point(266, 1)
        Me.loeschen.Name = "loeschen"
        Me.loeschen.Size = New System.Drawing.Size(59, 48)
        Me.loeschen.TabIndex = 56
        Me.loeschen.UseVisualStyleBackColor = False
        '
        'ende
        '
        Me.ende.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ende.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ende.Location = New System.Drawing.Point(550, 421)
        Me.ende.Name = "ende"
        Me.ende.Size = New System.Drawing.Size(223, 24)
        Me.ende.TabIndex = 57
        Me.ende.Text = "schließen"
        Me.ende.UseVisualStyleBackColor = False
        '
        'PARID
        '
        Me.PARID.Frozen = True
        Me.PARID.HeaderText = "Column1"
        Me.PARID.MinimumWidth = 2
        Me.PARID.Name = "PARID"
        Me.PARID.ReadOnly = True
        Me.PARID.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PARID.Visible = False
        Me.PARID.Width = 2
        '
        'Gewerke
        '
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Gewerke.DefaultCellStyle = DataGridViewCellStyle2
        Me.Gewerke.Frozen = True
        Me.Gewerke.HeaderText = "Gewerk"
        Me.Gewerke.Name = "Gewerke"
        Me.Gewerke.ReadOnly = True
        Me.Gewerke.Width = 82
        '
        'Arbeit
        '
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Arbeit.DefaultCellStyle = DataGridViewCellStyle3
        Me.Arbeit.DividerWidth = 1
        Me.Arbeit.Frozen = True
        Me.Arbeit.HeaderText = "auszuführende Arbeit"
        Me.Arbeit.Name = "Arbeit"
        Me.Arbeit.ReadOnly = True
        Me.Arbeit.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Arbeit.Width = 245
        '
        'Column1
        '
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle1
        Me.Column1.Frozen = True
        Me.Column1.HeaderText = ""
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.Width = 245
        '
        'STD
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = "0"
        Me.STD.DefaultCellStyle = DataGridViewCellStyle4
        Me.STD.HeaderText = "Std./E"
        Me.STD.Name = "STD"
        Me.STD.ReadOnly = True
        Me.STD.Width = 70
        '
        'Einheit
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Einheit.DefaultCellStyle = DataGridViewCellStyle6
        Me.Einheit.HeaderText = "Einheit"
        Me.Einheit.Name = "Einheit"
        Me.Einheit.ReadOnly = True
        Me.Einheit.Width = 77
        '
        'Menge
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = "0"
        Me.Menge.DefaultCellStyle = DataGridViewCellStyle7
        Me.Menge.HeaderText = "Menge"
        Me.Menge.Name = "Menge"
        Me.Menge.Width = 76
        '
        'Soll
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = "0"
        Me.Soll.DefaultCellStyle = DataGridViewCellStyle8
        Me.Soll.HeaderText = "Soll"
        Me.Soll.Name = "Soll"
        Me.Soll.ReadOnly = True
        Me.Soll.Width = 58
        '
        'projekt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(813, 442)
        Me.ControlBox = False
        Me.Controls.Add(Me.ende)
        Me.Controls.Add(Me.loeschen)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.gewerk)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "projekt"
        Me.Text = "Projektbearbeitung"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.ListAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListAuswahl As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents gewerk As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents loeschen As System.Windows.Forms.Button
    Friend WithEvents ende As System.Windows.Forms.Button
    Friend WithEvents PARID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Gewerke As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Arbeit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents STD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Einheit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Menge As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Soll As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
