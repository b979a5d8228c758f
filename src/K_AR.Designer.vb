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
        Me.arid = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.beschreibung = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.wert = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.einheit = New System.Windows.Forms.ComboBox()
        Me.einheit1 = New System.Windows.Forms.ComboBox()
        Me.hinzufuegen = New System.Windows.Forms.Button()
        Me.entfernen = New System.Windows.Forms.Button()
        Me.ende = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TreeViewEx1
        '
        Me.TreeViewEx1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TreeViewEx1.BackColor = System.Drawing.SystemColors.Window
        Me.TreeViewEx1.Font = New System.Drawing.Font("Lucida Console", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeViewEx1.ForeColor = System.Drawing.Color.Blue
        Me.TreeViewEx1.FullRowSelect = True
        Me.TreeViewEx1.HideSelection = False
        Me.TreeViewEx1.Location = New System.Drawing.Point(12, 35)
        Me.TreeViewEx1.Name = "TreeViewEx1"
        Me.TreeViewEx1.Size = New System.Drawing.Size(900, 550)
        Me.TreeViewEx1.TabIndex = 0
        '
        'TreeViewEx2
        '
        Me.TreeViewEx2.Location = New System.Drawing.Point(0, 0)
        Me.TreeViewEx2.Name = "TreeViewEx2"
        Me.TreeViewEx2.Size = New System.Drawing.Size(29, 89)
        Me.TreeViewEx2.TabIndex = 20
        Me.TreeViewEx2.Visible = False
        '
        't_index
        '
        Me.t_index.Location = New System.Drawing.Point(0, 0)
        Me.t_index.Name = "t_index"
        Me.t_index.Size = New System.Drawing.Size(100, 20)
        Me.t_index.TabIndex = 21
        Me.t_index.Visible = False
        '
        'arid
        '
        Me.arid.Location = New System.Drawing.Point(0, 0)
        Me.arid.Name = "arid"
        Me.arid.Size = New System.Drawing.Size(100, 20)
        Me.arid.TabIndex = 22
        Me.arid.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label6.Location = New System.Drawing.Point(12, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(150, 16)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "eigene Struktur"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label1.Location = New System.Drawing.Point(930, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "auszuführende Arbeit"
        '
        'beschreibung
        '
        Me.beschreibung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.beschreibung.Location = New System.Drawing.Point(930, 55)
        Me.beschreibung.Name = "beschreibung"
        Me.beschreibung.Size = New System.Drawing.Size(271, 20)
        Me.beschreibung.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label2.Location = New System.Drawing.Point(930, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Stunde/Einheit"
        '
        'wert
        '
        Me.wert.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.wert.Location = New System.Drawing.Point(930, 105)
        Me.wert.Name = "wert"
        Me.wert.Size = New System.Drawing.Size(120, 20)
        Me.wert.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label3.Location = New System.Drawing.Point(1080, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Einheit"
        '
        'einheit
        '
        Me.einheit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.einheit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.einheit.Location = New System.Drawing.Point(1080, 105)
        Me.einheit.Name = "einheit"
        Me.einheit.Size = New System.Drawing.Size(121, 21)
        Me.einheit.TabIndex = 7
        '
        'einheit1
        '
        Me.einheit1.Location = New System.Drawing.Point(0, 0)
        Me.einheit1.Name = "einheit1"
        Me.einheit1.Size = New System.Drawing.Size(121, 21)
        Me.einheit1.TabIndex = 23
        Me.einheit1.Visible = False
        '
        'hinzufuegen
        '
        Me.hinzufuegen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.hinzufuegen.BackColor = System.Drawing.Color.LightSteelBlue
        Me.hinzufuegen.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hinzufuegen.Location = New System.Drawing.Point(930, 145)
        Me.hinzufuegen.Name = "hinzufuegen"
        Me.hinzufuegen.Size = New System.Drawing.Size(271, 24)
        Me.hinzufuegen.TabIndex = 8
        Me.hinzufuegen.Text = "Eintrag hinzufügen"
        Me.hinzufuegen.UseVisualStyleBackColor = False
        '
        'entfernen
        '
        Me.entfernen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.entfernen.BackColor = System.Drawing.Color.LightSteelBlue
        Me.entfernen.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.entfernen.Location = New System.Drawing.Point(930, 185)
        Me.entfernen.Name = "entfernen"
        Me.entfernen.Size = New System.Drawing.Size(271, 24)
        Me.entfernen.TabIndex = 9
        Me.entfernen.Text = "Eintrag entfernen"
        Me.entfernen.UseVisualStyleBackColor = False
        '
        'ende
        '
        Me.ende.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ende.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ende.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ende.Location = New System.Drawing.Point(930, 245)
        Me.ende.Name = "ende"
        Me.ende.Size = New System.Drawing.Size(271, 24)
        Me.ende.TabIndex = 10
        Me.ende.Text = "schließen"
        Me.ende.UseVisualStyleBackColor = False
        '
        'K_AR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1215, 600)
        Me.ControlBox = False
        Me.Controls.Add(Me.ende)
        Me.Controls.Add(Me.entfernen)
        Me.Controls.Add(Me.hinzufuegen)
        Me.Controls.Add(Me.einheit1)
        Me.Controls.Add(Me.einheit)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.wert)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.beschreibung)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.arid)
        Me.Controls.Add(Me.t_index)
        Me.Controls.Add(Me.TreeViewEx2)
        Me.Controls.Add(Me.TreeViewEx1)
        Me.Name = "K_AR"
        Me.Text = "Eigene Struktur"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TreeViewEx1 As TreeViewEx
    Friend WithEvents TreeViewEx2 As TreeViewEx
    Friend WithEvents t_index As System.Windows.Forms.TextBox
    Friend WithEvents arid As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents beschreibung As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents wert As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents einheit As System.Windows.Forms.ComboBox
    Friend WithEvents einheit1 As System.Windows.Forms.ComboBox
    Friend WithEvents hinzufuegen As System.Windows.Forms.Button
    Friend WithEvents entfernen As System.Windows.Forms.Button
    Friend WithEvents ende As System.Windows.Forms.Button

End Class
