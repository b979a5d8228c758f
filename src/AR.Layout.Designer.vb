Partial Class AR
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgenden Prozeduren sind für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Auswahl = New System.Windows.Forms.GroupBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.untergruppe3 = New System.Windows.Forms.ComboBox()
        Me.untergruppe2 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.untergruppe1 = New System.Windows.Forms.ComboBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.gruppe1 = New System.Windows.Forms.ComboBox()
        Me.untergruppe = New System.Windows.Forms.ComboBox()
        Me.gruppe = New System.Windows.Forms.ComboBox()
        Me.gewerk1 = New System.Windows.Forms.ComboBox()
        Me.gewerk = New System.Windows.Forms.ComboBox()
        Me.Beschreibung = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.auf = New System.Windows.Forms.Button()
        Me.zu = New System.Windows.Forms.Button()
        Me.arid = New System.Windows.Forms.TextBox()
        Me.t_index = New System.Windows.Forms.TextBox()
        Me.suchtext = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.nsuche = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ende = New System.Windows.Forms.Button()
        Me.loeschen = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.übernehmen = New System.Windows.Forms.Button()
        Me.suche = New System.Windows.Forms.Button()
        Me.wert = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ListAuswahl = New System.Windows.Forms.DataGridView()
        Me.PARID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Gewerke = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Arbeit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.STD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Einheit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Menge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Soll = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AllgemeineVorbemerkungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HochbauToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.schrift = New System.Windows.Forms.ComboBox()
        Me.Schriftgröße = New System.Windows.Forms.Label()
        Me.kpdf = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TreeViewEx1 = New Global.BRARAVO.TreeViewEx()
        Me.TreeViewEx2 = New Global.BRARAVO.TreeViewEx()
        Me.Auswahl.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ListAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Auswahl
        '
        Me.Auswahl.Controls.Add(Me.Button7)
        Me.Auswahl.Controls.Add(Me.untergruppe3)
        Me.Auswahl.Controls.Add(Me.untergruppe2)
        Me.Auswahl.Controls.Add(Me.Label5)
        Me.Auswahl.Controls.Add(Me.Button6)
        Me.Auswahl.Controls.Add(Me.Button5)
        Me.Auswahl.Controls.Add(Me.Button4)
        Me.Auswahl.Controls.Add(Me.untergruppe1)
        Me.Auswahl.Controls.Add(Me.Button2)
        Me.Auswahl.Controls.Add(Me.gruppe1)
        Me.Auswahl.Controls.Add(Me.untergruppe)
        Me.Auswahl.Controls.Add(Me.gruppe)
        Me.Auswahl.Controls.Add(Me.gewerk1)
        Me.Auswahl.Controls.Add(Me.gewerk)
        Me.Auswahl.Controls.Add(Me.Beschreibung)
        Me.Auswahl.Controls.Add(Me.Label3)
        Me.Auswahl.Controls.Add(Me.Label2)
        Me.Auswahl.Controls.Add(Me.Label1)
        Me.Auswahl.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Auswahl.Location = New System.Drawing.Point(12, 12)
        Me.Auswahl.Name = "Auswahl"
        Me.Auswahl.Size = New System.Drawing.Size(869, 271)
        Me.Auswahl.TabIndex = 13
        Me.Auswahl.TabStop = False
        Me.Auswahl.Text = "Auswahl"
        '
        'Button7
        '
        Me.Button7.Enabled = False
        Me.Button7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(769, 203)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(169, 33)
        Me.Button7.TabIndex = 29
        Me.Button7.Text = "Vorbemerkungen öffnen"
        Me.ToolTip1.SetToolTip(Me.Button7, "PDF öffnen")
        Me.Button7.UseVisualStyleBackColor = True
        '
        'untergruppe3
        '
        Me.untergruppe3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.untergruppe3.FormattingEnabled = True
        Me.untergruppe3.Location = New System.Drawing.Point(548, 210)
        Me.untergruppe3.Name = "untergruppe3"
        Me.untergruppe3.Size = New System.Drawing.Size(15, 27)
        Me.untergruppe3.TabIndex = 28
        Me.untergruppe3.Visible = False
        '
        'untergruppe2
        '
        Me.untergruppe2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.untergruppe2.FormattingEnabled = True
        Me.untergruppe2.Location = New System.Drawing.Point(23, 209)
        Me.untergruppe2.Name = "untergruppe2"
        Me.untergruppe2.Size = New System.Drawing.Size(741, 27)
        Me.untergruppe2.TabIndex = 26
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(23, 188)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(119, 18)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "2. Untergruppe"
        '
        'Button6
        '
        Me.Button6.Enabled = False
        Me.Button6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(769, 146)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(169, 33)
        Me.Button6.TabIndex = 22
        Me.Button6.Text = "Vorbemerkungen öffnen"
        Me.ToolTip1.SetToolTip(Me.Button6, "PDF öffnen")
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Enabled = False
        Me.Button5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(769, 92)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(169, 33)
        Me.Button5.TabIndex = 21
        Me.Button5.Text = "Vorbemerkungen öffnen"
        Me.ToolTip1.SetToolTip(Me.Button5, "PDF öffnen")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Enabled = False
        Me.Button4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(769, 44)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(169, 33)
        Me.Button4.TabIndex = 20
        Me.Button4.Text = "Vorbemerkungen öffnen"
        Me.ToolTip1.SetToolTip(Me.Button4, "PDF öffnen")
        Me.Button4.UseVisualStyleBackColor = True
        '
        'untergruppe1
        '
        Me.untergruppe1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.untergruppe1.FormattingEnabled = True
        Me.untergruppe1.Location = New System.Drawing.Point(549, 152)
        Me.untergruppe1.Name = "untergruppe1"
        Me.untergruppe1.Size = New System.Drawing.Size(15, 27)
        Me.untergruppe1.TabIndex = 19
        Me.untergruppe1.Visible = False
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(103, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(33, 23)
        Me.Button2.TabIndex = 14
        Me.Button2.Text = "-"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.UseVisualStyleBackColor = True
        '
        'gruppe1
        '
        Me.gruppe1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gruppe1.FormattingEnabled = True
        Me.gruppe1.Location = New System.Drawing.Point(548, 105)
        Me.gruppe1.Name = "gruppe1"
        Me.gruppe1.Size = New System.Drawing.Size(15, 27)
        Me.gruppe1.TabIndex = 16
        Me.gruppe1.Visible = False
        '
        'untergruppe
        '
        Me.untergruppe.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.untergruppe.FormattingEnabled = True
        Me.untergruppe.Location = New System.Drawing.Point(22, 152)
        Me.untergruppe.Name = "untergruppe"
        Me.untergruppe.Size = New System.Drawing.Size(741, 27)
        Me.untergruppe.TabIndex = 14
        '
        'gruppe
        '
        Me.gruppe.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.gruppe.FormattingEnabled = True
        Me.gruppe.Location = New System.Drawing.Point(23, 95)
        Me.gruppe.Name = "gruppe"
        Me.gruppe.Size = New System.Drawing.Size(739, 27)
        Me.gruppe.TabIndex = 13
        '
        'gewerk1
        '
        Me.gewerk1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gewerk1.FormattingEnabled = True
        Me.gewerk1.Location = New System.Drawing.Point(565, 14)
        Me.gewerk1.Name = "gewerk1"
        Me.gewerk1.Size = New System.Drawing.Size(79, 27)
        Me.gewerk1.TabIndex = 12
        Me.gewerk1.Visible = False
        '
        'gewerk
        '
        Me.gewerk.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gewerk.FormattingEnabled = True
        Me.gewerk.Location = New System.Drawing.Point(24, 44)
        Me.gewerk.Name = "gewerk"
        Me.gewerk.Size = New System.Drawing.Size(739, 27)
        Me.gewerk.TabIndex = 10
        '
        'Beschreibung
        '
        Me.Beschreibung.Location = New System.Drawing.Point(260, 131)
        Me.Beschreibung.Name = "Beschreibung"
        Me.Beschreibung.Size = New System.Drawing.Size(156, 29)
        Me.Beschreibung.TabIndex = 16
        Me.Beschreibung.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(23, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 18)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Gruppe"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(23, 131)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 18)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Untergruppe"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(20, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 18)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Gewerk"
        '
        'auf
        '
        Me.auf.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.auf.Location = New System.Drawing.Point(82, 360)
        Me.auf.Name = "auf"
        Me.auf.Size = New System.Drawing.Size(125, 32)
        Me.auf.TabIndex = 17
        Me.auf.Text = "Auswahl öffnen"
        Me.ToolTip1.SetToolTip(Me.auf, "alle Felder öffnen")
        Me.auf.UseVisualStyleBackColor = True
        '
        'zu
        '
        Me.zu.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zu.Location = New System.Drawing.Point(82, 398)
        Me.zu.Name = "zu"
        Me.zu.Size = New System.Drawing.Size(125, 32)
        Me.zu.TabIndex = 18
        Me.zu.Text = "Auswahl schließen"
        Me.ToolTip1.SetToolTip(Me.zu, "alle Felder schließen")
        Me.zu.UseVisualStyleBackColor = True
        '
        'arid
        '
        Me.arid.Location = New System.Drawing.Point(-2, 230)
        Me.arid.Name = "arid"
        Me.arid.Size = New System.Drawing.Size(40, 22)
        Me.arid.TabIndex = 20
        Me.arid.Visible = False
        '
        't_index
        '
        Me.t_index.Location = New System.Drawing.Point(-2, 360)
        Me.t_index.Name = "t_index"
        Me.t_index.Size = New System.Drawing.Size(40, 22)
        Me.t_index.TabIndex = 21
        Me.t_index.Visible = False
        '
        'suchtext
        '
        Me.suchtext.Location = New System.Drawing.Point(33, 567)
        Me.suchtext.Name = "suchtext"
        Me.suchtext.Size = New System.Drawing.Size(121, 22)
        Me.suchtext.TabIndex = 40
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(30, 546)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(145, 18)
        Me.Label7.TabIndex = 42
        Me.Label7.Text = "Suche in Auswahl"
        '
        'nsuche
        '
        Me.nsuche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nsuche.Location = New System.Drawing.Point(295, 566)
        Me.nsuche.Name = "nsuche"
        Me.nsuche.Size = New System.Drawing.Size(110, 24)
        Me.nsuche.TabIndex = 43
        Me.nsuche.Text = "Suche löschen"
        Me.nsuche.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.nsuche.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.ToolTip1.SetToolTip(Me.nsuche, "Suche löschen")
        Me.nsuche.UseVisualStyleBackColor = True
        '
        'ende
        '
        Me.ende.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ende.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ende.Location = New System.Drawing.Point(577, 383)
        Me.ende.Name = "ende"
        Me.ende.Size = New System.Drawing.Size(271, 24)
        Me.ende.TabIndex = 47
        Me.ende.Text = "schließen"
        Me.ToolTip1.SetToolTip(Me.ende, "Formular schließen")
        Me.ende.UseVisualStyleBackColor = False
        '
        'loeschen
        '
        Me.loeschen.BackColor = System.Drawing.Color.LightSteelBlue
        Me.loeschen.Enabled = False
        Me.loeschen.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.loeschen.Image = My.Resources.Resources.trash
        Me.loeschen.Location = New System.Drawing.Point(506, 344)
        Me.loeschen.Name = "loeschen"
        Me.loeschen.Size = New System.Drawing.Size(59, 48)
        Me.loeschen.TabIndex = 55
        Me.ToolTip1.SetToolTip(Me.loeschen, "Eintrag löschen")
        Me.loeschen.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Button3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = My.Resources.Resources.haken2
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Button3.Location = New System.Drawing.Point(577, 344)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(271, 34)
        Me.Button3.TabIndex = 53
        Me.Button3.Text = "Betrieblichen Wert übernehmen"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Button3, "Betrieblichen Wert übernehmen")
        Me.Button3.UseCompatibleTextRendering = True
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(506, 398)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Button1.Size = New System.Drawing.Size(106, 57)
        Me.Button1.TabIndex = 48
        Me.Button1.Text = "alle Projektdaten anzeigen"
        Me.ToolTip1.SetToolTip(Me.Button1, "alle Projektdaten bearbeiten")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'übernehmen
        '
        Me.übernehmen.BackColor = System.Drawing.Color.LightSteelBlue
        Me.übernehmen.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.übernehmen.Image = My.Resources.Resources.haken2
        Me.übernehmen.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.übernehmen.Location = New System.Drawing.Point(577, 413)
        Me.übernehmen.Name = "übernehmen"
        Me.übernehmen.Size = New System.Drawing.Size(271, 34)
        Me.übernehmen.TabIndex = 46
        Me.übernehmen.Text = "BELLADEX-Wert übernehmen"
        Me.ToolTip1.SetToolTip(Me.übernehmen, "BELLADEX-Wert übernehmen")
        Me.übernehmen.UseVisualStyleBackColor = False
        '
        'suche
        '
        Me.suche.Image = My.Resources.Resources.search
        Me.suche.Location = New System.Drawing.Point(252, 565)
        Me.suche.Name = "suche"
        Me.suche.Size = New System.Drawing.Size(28, 24)
        Me.suche.TabIndex = 41
        Me.ToolTip1.SetToolTip(Me.suche, "Suche ausführen")
        Me.suche.UseVisualStyleBackColor = True
        '
        'wert
        '
        Me.wert.BackColor = System.Drawing.Color.LightSteelBlue
        Me.wert.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wert.Location = New System.Drawing.Point(577, 314)
        Me.wert.Name = "wert"
        Me.wert.Size = New System.Drawing.Size(271, 24)
        Me.wert.TabIndex = 52
        Me.wert.Text = "Betrieblichen Wert eingeben"
        Me.ToolTip1.SetToolTip(Me.wert, "Betrieblichen Wert eingeben")
        Me.wert.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Button8.Enabled = False
        Me.Button8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(304, 304)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(271, 24)
        Me.Button8.TabIndex = 59
        Me.Button8.Text = "Eigene Struktur erfassen"
        Me.ToolTip1.SetToolTip(Me.Button8, "Eigene Struktur erfassen")
        Me.Button8.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ListAuswahl)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(60, 442)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(672, 101)
        Me.GroupBox1.TabIndex = 44
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Projektdaten"
        '
        'ListAuswahl
        '
        Me.ListAuswahl.AllowUserToAddRows = False
        Me.ListAuswahl.AllowUserToDeleteRows = False
        Me.ListAuswahl.BackgroundColor = System.Drawing.Color.White
        Me.ListAuswahl.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ListAuswahl.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.ListAuswahl.ColumnHeadersHeight = 26
        Me.ListAuswahl.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PARID, Me.Gewerke, Me.Arbeit, Me.Column1, Me.STD, Me.Einheit, Me.Menge, Me.Soll})
        Me.ListAuswahl.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ListAuswahl.Location = New System.Drawing.Point(15, 21)
        Me.ListAuswahl.Margin = New System.Windows.Forms.Padding(5)
        Me.ListAuswahl.MultiSelect = False
        Me.ListAuswahl.Name = "ListAuswahl"
        Me.ListAuswahl.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ListAuswahl.Size = New System.Drawing.Size(747, 67)
        Me.ListAuswahl.TabIndex = 1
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
        Me.Gewerke.Width = 70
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
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column1.DividerWidth = 1
        Me.Column1.Frozen = True
        Me.Column1.HeaderText = ""
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.Width = 245
        '
        'STD
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = "0"
        Me.STD.DefaultCellStyle = DataGridViewCellStyle5
        Me.STD.HeaderText = "Stunde/Einheit"
        Me.STD.Name = "STD"
        Me.STD.ReadOnly = True
        Me.STD.Width = 50
        '
        'Einheit
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Einheit.DefaultCellStyle = DataGridViewCellStyle6
        Me.Einheit.HeaderText = "Einheit"
        Me.Einheit.Name = "Einheit"
        Me.Einheit.ReadOnly = True
        Me.Einheit.Width = 50
        '
        'Menge
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = "0"
        Me.Menge.DefaultCellStyle = DataGridViewCellStyle7
        Me.Menge.HeaderText = "Menge"
        Me.Menge.Name = "Menge"
        Me.Menge.Width = 50
        '
        'Soll
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = "0"
        Me.Soll.DefaultCellStyle = DataGridViewCellStyle8
        Me.Soll.HeaderText = "Soll Stunden"
        Me.Soll.Name = "Soll"
        Me.Soll.ReadOnly = True
        Me.Soll.Width = 50
        '
        'AllgemeineVorbemerkungenToolStripMenuItem
        '
        Me.AllgemeineVorbemerkungenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HochbauToolStripMenuItem})
        Me.AllgemeineVorbemerkungenToolStripMenuItem.Name = "AllgemeineVorbemerkungenToolStripMenuItem"
        Me.AllgemeineVorbemerkungenToolStripMenuItem.Size = New System.Drawing.Size(174, 20)
        Me.AllgemeineVorbemerkungenToolStripMenuItem.Text = "Allgemeine Vorbemerkungen"
        '
        'HochbauToolStripMenuItem
        '
        Me.HochbauToolStripMenuItem.Name = "HochbauToolStripMenuItem"
        Me.HochbauToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.HochbauToolStripMenuItem.Text = "Hochbau"
        '
        'schrift
        '
        Me.schrift.FormattingEnabled = True
        Me.schrift.Items.AddRange(New Object() {"10", "11", "12", "14"})
        Me.schrift.Location = New System.Drawing.Point(388, 280)
        Me.schrift.Name = "schrift"
        Me.schrift.Size = New System.Drawing.Size(40, 24)
        Me.schrift.TabIndex = 50
        Me.schrift.Text = "10"
        '
        'Schriftgröße
        '
        Me.Schriftgröße.AutoSize = True
        Me.Schriftgröße.Font = New System.Drawing.Font("Arial", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Schriftgröße.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Schriftgröße.Location = New System.Drawing.Point(217, 282)
        Me.Schriftgröße.Name = "Schriftgröße"
        Me.Schriftgröße.Size = New System.Drawing.Size(149, 17)
        Me.Schriftgröße.TabIndex = 49
        Me.Schriftgröße.Text = "Schriftgröße ändern"
        '
        'kpdf
        '
        Me.kpdf.BackColor = System.Drawing.Color.LightSteelBlue
        Me.kpdf.Enabled = False
        Me.kpdf.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.kpdf.Location = New System.Drawing.Point(577, 278)
        Me.kpdf.Name = "kpdf"
        Me.kpdf.Size = New System.Drawing.Size(271, 24)
        Me.kpdf.TabIndex = 54
        Me.kpdf.Text = "Erläuterungen öffnen"
        Me.kpdf.UseVisualStyleBackColor = False
        Me.kpdf.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(30, 286)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(141, 16)
        Me.Label6.TabIndex = 56
        Me.Label6.Text = "auszuführende Arbeit"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(57, 322)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(69, 16)
        Me.Label8.TabIndex = 57
        Me.Label8.Text = "BELLADEX-Wert"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(160, 311)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 16)
        Me.Label9.TabIndex = 58
        Me.Label9.Text = "Betrieblicher Wert"
        '
        'TreeViewEx1
        '
        Me.TreeViewEx1.BackColor = System.Drawing.SystemColors.Window
        Me.TreeViewEx1.Font = New System.Drawing.Font("Lucida Console", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeViewEx1.ForeColor = System.Drawing.Color.Blue
        Me.TreeViewEx1.FullRowSelect = True
        Me.TreeViewEx1.HideSelection = False
        Me.TreeViewEx1.Location = New System.Drawing.Point(203, 330)
        Me.TreeViewEx1.Name = "TreeViewEx1"
        Me.TreeViewEx1.Size = New System.Drawing.Size(225, 117)
        Me.TreeViewEx1.TabIndex = 5
        '
        'TreeViewEx2
        '
        Me.TreeViewEx2.Location = New System.Drawing.Point(0, 0)
        Me.TreeViewEx2.Name = "TreeViewEx2"
        Me.TreeViewEx2.Size = New System.Drawing.Size(29, 89)
        Me.TreeViewEx2.TabIndex = 8
        Me.TreeViewEx2.Visible = False
        '
        'AR
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(879, 633)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.loeschen)
        Me.Controls.Add(Me.kpdf)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.wert)
        Me.Controls.Add(Me.schrift)
        Me.Controls.Add(Me.Schriftgröße)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ende)
        Me.Controls.Add(Me.übernehmen)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.nsuche)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.suche)
        Me.Controls.Add(Me.suchtext)
        Me.Controls.Add(Me.t_index)
        Me.Controls.Add(Me.arid)
        Me.Controls.Add(Me.zu)
        Me.Controls.Add(Me.auf)
        Me.Controls.Add(Me.TreeViewEx1)
        Me.Controls.Add(Me.TreeViewEx2)
        Me.Controls.Add(Me.Auswahl)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AR"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Arbeitszeitrichtwerte"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Auswahl.ResumeLayout(False)
        Me.Auswahl.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.ListAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
