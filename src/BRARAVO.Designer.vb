<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BRARAVO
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
        Me.components = New System.ComponentModel.Container
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.FormularschliessenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.Hochbau = New System.Windows.Forms.ToolStripMenuItem
        Me.LadenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DatenexpotExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Fliesen = New System.Windows.Forms.ToolStripMenuItem
        Me.BRARAVOFliesenLadenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DatenexportExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Holzbau = New System.Windows.Forms.ToolStripMenuItem
        Me.BRARAVOHolzbauLadenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DatenexportExcelToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Trockenbau = New System.Windows.Forms.ToolStripMenuItem
        Me.BRARAVOTrockenbauLadenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DatenexportExcelToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ausbau = New System.Windows.Forms.ToolStripMenuItem
        Me.BRARAVOAusbauLadenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DatenexportExcelToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LeistungsscheinDruckenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SucheToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.LeistungsscheinDruckenToolStripMenuItem, Me.SucheToolStripMenuItem, Me.HilfeToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1073, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FormularschliessenToolStripMenuItem, Me.ToolStripSeparator1, Me.Hochbau, Me.Fliesen, Me.Holzbau, Me.Trockenbau, Me.Ausbau, Me.ToolStripSeparator3, Me.ExitToolStripMenuItem})
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(46, 20)
        Me.FileMenu.Text = "&Datei"
        '
        'FormularschliessenToolStripMenuItem
        '
        Me.FormularschliessenToolStripMenuItem.Name = "FormularschliessenToolStripMenuItem"
        Me.FormularschliessenToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.FormularschliessenToolStripMenuItem.Text = "Projekt &schließen"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(177, 6)
        '
        'Hochbau
        '
        Me.Hochbau.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LadenToolStripMenuItem, Me.DatenexpotExcelToolStripMenuItem})
        Me.Hochbau.Name = "Hochbau"
        Me.Hochbau.Size = New System.Drawing.Size(180, 22)
        Me.Hochbau.Text = "Hochbau"
        '
        'LadenToolStripMenuItem
        '
        Me.LadenToolStripMenuItem.Name = "LadenToolStripMenuItem"
        Me.LadenToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.LadenToolStripMenuItem.Text = "BRARAVO Hochbau laden"
        '
        'DatenexpotExcelToolStripMenuItem
        '
        Me.DatenexpotExcelToolStripMenuItem.Name = "DatenexpotExcelToolStripMenuItem"
        Me.DatenexpotExcelToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.DatenexpotExcelToolStripMenuItem.Text = "Datenexport(Excel)"
        '
        'Fliesen
        '
        Me.Fliesen.BackColor = System.Drawing.SystemColors.Control
        Me.Fliesen.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BRARAVOFliesenLadenToolStripMenuItem, Me.DatenexportExcelToolStripMenuItem})
        Me.Fliesen.Name = "Fliesen"
        Me.Fliesen.Size = New System.Drawing.Size(180, 22)
        Me.Fliesen.Text = "Fliesen"
        '
        'BRARAVOFliesenLadenToolStripMenuItem
        '
        Me.BRARAVOFliesenLadenToolStripMenuItem.Name = "BRARAVOFliesenLadenToolStripMenuItem"
        Me.BRARAVOFliesenLadenToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.BRARAVOFliesenLadenToolStripMenuItem.Text = "BRARAVO Fliesen laden"
        '
        'DatenexportExcelToolStripMenuItem
        '
        Me.DatenexportExcelToolStripMenuItem.Name = "DatenexportExcelToolStripMenuItem"
        Me.DatenexportExcelToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.DatenexportExcelToolStripMenuItem.Text = "Datenexport (Excel)"
        '
        'Holzbau
        '
        Me.Holzbau.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BRARAVOHolzbauLadenToolStripMenuItem, Me.DatenexportExcelToolStripMenuItem1})
        Me.Holzbau.Name = "Holzbau"
        Me.Holzbau.Size = New System.Drawing.Size(180, 22)
        Me.Holzbau.Text = "Holzbau"
        '
        'BRARAVOHolzbauLadenToolStripMenuItem
        '
        Me.BRARAVOHolzbauLadenToolStripMenuItem.Name = "BRARAVOHolzbauLadenToolStripMenuItem"
        Me.BRARAVOHolzbauLadenToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.BRARAVOHolzbauLadenToolStripMenuItem.Text = "BRARAVO Holzbau laden"
        '
        'DatenexportExcelToolStripMenuItem1
        '
        Me.DatenexportExcelToolStripMenuItem1.Name = "DatenexportExcelToolStripMenuItem1"
        Me.DatenexportExcelToolStripMenuItem1.Size = New System.Drawing.Size(200, 22)
        Me.DatenexportExcelToolStripMenuItem1.Text = "Datenexport (Excel)"
        '
        'Trockenbau
        '
        Me.Trockenbau.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BRARAVOTrockenbauLadenToolStripMenuItem, Me.DatenexportExcelToolStripMenuItem2})
        Me.Trockenbau.Name = "Trockenbau"
        Me.Trockenbau.Size = New System.Drawing.Size(180, 22)
        Me.Trockenbau.Text = "Trockenbau"
        '
        'BRARAVOTrockenbauLadenToolStripMenuItem
        '
        Me.BRARAVOTrockenbauLadenToolStripMenuItem.Name = "BRARAVOTrockenbauLadenToolStripMenuItem"
        Me.BRARAVOTrockenbauLadenToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.BRARAVOTrockenbauLadenToolStripMenuItem.Text = "BRARAVO Trockenbau laden"
        '
        'DatenexportExcelToolStripMenuItem2
        '
        Me.DatenexportExcelToolStripMenuItem2.Name = "DatenexportExcelToolStripMenuItem2"
        Me.DatenexportExcelToolStripMenuItem2.Size = New System.Drawing.Size(219, 22)
        Me.DatenexportExcelToolStripMenuItem2.Text = "Datenexport (Excel)"
        '
        'Ausbau
        '
        Me.Ausbau.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BRARAVOAusbauLadenToolStripMenuItem, Me.DatenexportExcelToolStripMenuItem3})
        Me.Ausbau.Name = "Ausbau"
        Me.Ausbau.Size = New System.Drawing.Size(180, 22)
        Me.Ausbau.Text = "Ausbau"
        '
        'BRARAVOAusbauLadenToolStripMenuItem
        '
        Me.BRARAVOAusbauLadenToolStripMenuItem.Name = "BRARAVOAusbauLadenToolStripMenuItem"
        Me.BRARAVOAusbauLadenToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.BRARAVOAusbauLadenToolStripMenuItem.Text = "BRARAVO Ausbau laden"
        '
        'DatenexportExcelToolStripMenuItem3
        '
        Me.DatenexportExcelToolStripMenuItem3.Name = "DatenexportExcelToolStripMenuItem3"
        Me.DatenexportExcelToolStripMenuItem3.Size = New System.Drawing.Size(196, 22)
        Me.DatenexportExcelToolStripMenuItem3.Text = "Datenexport (Excel)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(177, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ExitToolStripMenuItem.Text = "Programm &beenden"
        '
        'LeistungsscheinDruckenToolStripMenuItem
        '
        Me.LeistungsscheinDruckenToolStripMenuItem.Enabled = False
        Me.LeistungsscheinDruckenToolStripMenuItem.Name = "LeistungsscheinDruckenToolStripMenuItem"
        Me.LeistungsscheinDruckenToolStripMenuItem.Size = New System.Drawing.Size(149, 20)
        Me.LeistungsscheinDruckenToolStripMenuItem.Text = "Leistungsschein drucken"
        '
        'SucheToolStripMenuItem
        '
        Me.SucheToolStripMenuItem.Name = "SucheToolStripMenuItem"
        Me.SucheToolStripMenuItem.Size = New System.Drawing.Size(51, 20)
        Me.SucheToolStripMenuItem.Text = "Suche"
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HilfeToolStripMenuItem.Text = "Hilfe"
        '
        'Timer1
        '
        Me.Timer1.Interval = 4000
        '
        'BRARAVO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = Global.BRARAVO.My.Resources.Resources.B_izb1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(1073, 718)
        Me.Controls.Add(Me.MenuStrip)
        Me.DoubleBuffered = True
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "BRARAVO"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BRARAVO"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents LeistungsscheinDruckenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormularschliessenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents HilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SucheToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Hochbau As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Fliesen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Holzbau As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LadenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatenexpotExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Trockenbau As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ausbau As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BRARAVOFliesenLadenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BRARAVOHolzbauLadenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BRARAVOTrockenbauLadenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BRARAVOAusbauLadenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatenexportExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatenexportExcelToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatenexportExcelToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatenexportExcelToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem

End Class
