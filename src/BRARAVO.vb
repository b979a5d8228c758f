' Runs the main MDI window: it hosts the program's other forms as child windows and switches the
' working database between the trade areas Hochbau, Fliesen, Holzbau, Trockenbau and Ausbau. On
' load it shows a wait cursor, removes per-user VirtualStore copies of the install folder and
' starts Timer1. Whichever comes first, the timer tick or a click on the window, stops the timer
' and opens eingang as a child. Menu handlers pass values to the other forms through shared
' variables (aktuellemdb, aktbereich, exportbereich, lesen, aktform) that are set before those
' forms are called. With Option Compare Text, string tests such as lizenz = "demo" ignore case, so
' "Demo" also matches.
Option Compare Text
Public Class BRARAVO

    ''' <summary>
    ''' Counts the blank child windows made by ShowNewForm, so they get their titles in order.
    ''' </summary>
    Private m_ChildFormNumber As Integer

    Private Sub ShowNewForm(ByVal sender As Object, ByVal e As EventArgs)
        Dim ChildForm As New System.Windows.Forms.Form
        ' Make it a child of this MDI form before showing it.
        ChildForm.MdiParent = Me

        ' The counter is never decreased, so closing "Fenster 2" and opening another window gives
        ' "Fenster 3", not a second "Fenster 2".
        m_ChildFormNumber += 1
        ChildForm.Text = "Fenster " & m_ChildFormNumber

        ChildForm.Show()
    End Sub

    Private Sub OpenFile(ByVal sender As Object, ByVal e As EventArgs)
        Dim OpenFileDialog As New OpenFileDialog
        OpenFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        OpenFileDialog.Filter = "Textdateien (*.txt)|*.txt|Alle Dateien (*.*)|*.*"
        If (OpenFileDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
            Dim FileName As String = OpenFileDialog.FileName
        End If
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim SaveFileDialog As New SaveFileDialog
        SaveFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        SaveFileDialog.Filter = "Textdateien (*.txt)|*.txt|Alle Dateien (*.*)|*.*"

        If (SaveFileDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
            Dim FileName As String = SaveFileDialog.FileName
        End If
    End Sub

    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
    ''' <summary>
    ''' The four layout handlers only rearrange the current MDI children and do not change which
    ''' child is active.
    ''' </summary>
    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.LayoutMdi(System.Windows.Forms.MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticleToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.LayoutMdi(System.Windows.Forms.MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.LayoutMdi(System.Windows.Forms.MdiLayout.TileHorizontal)
    End Sub
    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.LayoutMdi(System.Windows.Forms.MdiLayout.ArrangeIcons)
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Close all child forms of the parent.
        For Each ChildForm As Form In Me.MdiChildren
            ' Closing each child runs its own closing events, so a child can still cancel its
            ' close.
            ChildForm.Close()
        Next
    End Sub

    Private Sub BRARAVO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        ' Stopping the timer first means a later tick does not show eingang a second time.
        Timer1.Stop()

        eingang.MdiParent = Me
        eingang.Show()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BRARAVO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The wait cursor stays on until eingang is shown by the timer or by a click, and both
        ' paths reset it to Default.
        Me.Cursor = Cursors.WaitCursor


        ' Hochbau is the default database until one of the load menu items picks another area.
        aktuellemdb = "BELLADEX_Hochbau.mdb"
        ' Without this, a missing VirtualStore folder would make DeleteDirectory throw and the
        ' form would fail to load. Any error from here to the end of the method is skipped
        ' silently.
        On Error Resume Next
        Dim directorypath
        ' Windows file virtualization keeps per-user copies of files written under Program Files.
        ' Both the x86 and the plain path are cleared so these copies cannot hide the installed
        ' files.
        directorypath = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\VirtualStore\program files (x86)\braravo"
        My.Computer.FileSystem.DeleteDirectory( _
   directorypath, _
    FileIO.DeleteDirectoryOption.DeleteAllContents)
        directorypath = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\VirtualStore\program files\braravo"
        My.Computer.FileSystem.DeleteDirectory( _
   directorypath, _
   FileIO.DeleteDirectoryOption.DeleteAllContents)
        ' The timer delays showing eingang until its interval has passed, unless the user clicks
        ' before then.
        Timer1.Start()
    End Sub

    Private Sub WindowsMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub
    Sub goto_ar()

        ar.MdiParent = Me
        ' lesen is set before Show, so any code that Show runs in ar already sees the value 1.
        lesen = 1

        ar.Show()
        ' After eingang is hidden, Mono activates no form: AR, shown already, is brought to the front.
        ar.Activate()
    End Sub
    Sub goto_arsuche()

        ' The search dialog is closed first, then ar is shown. setz_suche is called only after
        ' Show, once ar is visible.
        dialog1.Close()
        ar.MdiParent = Me
        lesen = 1

        ar.Show()
        ar.setz_suche()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub AllgemeineVorbemerkungenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub LeistungsscheinDruckenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LeistungsscheinDruckenToolStripMenuItem.Click

        ' The project query is built before the report opens. ShowDialog is modal, so the menu
        ' waits until the report is closed.
        eingang.CreateProjektabfrage()
        bericht.ShowDialog()
    End Sub

    Private Sub FormularschliessenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormularschliessenToolStripMenuItem.Click
        ' aktform names the child window in use. Each value closes only its own form, and any
        ' other value closes nothing. Because of Option Compare Text, "AR" closes ar too.
        If aktform = "ar" Then
            ar.Close()
        End If
        If aktform = "kar" Then
            k_ar.Close()
        End If
        If aktform = "projekt" Then
            projekt.Close()
        End If

    End Sub
    Sub goto_projekt()

        projekt.MdiParent = Me
        lesen = 1
        projekt.Show()
    End Sub

    ''' <summary>
    ''' Fires once per Start because it stops itself at once. It does the same work as the window
    ''' and picture clicks, so eingang appears by whichever comes first.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Timer1.Stop()

        eingang.MdiParent = Me
        eingang.Show()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Timer1.Stop()

        eingang.MdiParent = Me
        eingang.Show()

        Me.Cursor = Cursors.Default
    End Sub

  
    Private Sub MenuStrip_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip.ItemClicked

    End Sub

    Private Sub SucheToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SucheToolStripMenuItem.Click

        dialog1.ShowDialog()

    End Sub

    Private Sub DatenexportExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        

    End Sub


    ''' <summary>
    ''' exportbereich is set before dialog2 opens so that the dialog sees the chosen area. Show is
    ''' modeless, so a later export choice can change the value while the dialog is still open.
    ''' </summary>
    Private Sub DatenexpotExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatenexpotExcelToolStripMenuItem.Click
        exportbereich = "HOCHBAU"
        dialog2.Show()
    End Sub

    Private Sub LadenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LadenToolStripMenuItem.Click

        ' The database name and the area must be set before check_liz and CreateLinkedJetTable
        ' run, because those two calls come next.
        aktuellemdb = "belladex_Hochbau.mdb"
        aktbereich = "Hochbau"

        eingang.check_liz()
        eingang.CreateLinkedJetTable()
        ' Only this Hochbau loader changes the Hochbau export item: a "demo" licence disables it,
        ' and any other licence value enables it again.
        If lizenz = "demo" Then
            DatenexpotExcelToolStripMenuItem.Enabled = False
        Else : DatenexpotExcelToolStripMenuItem.Enabled = True
        End If
        ' The title shows the loaded area, for example "BRARAVO Hochbau". ar_laden is called last,
        ' after the table link is made.
        Me.Text = "BRARAVO " & aktbereich
        ar.ar_laden()
    End Sub


    Private Sub BRARAVOFliesenLadenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BRARAVOFliesenLadenToolStripMenuItem.Click
        ' Follows the same steps as the Hochbau loader, but leaves the export menu items
        ' unchanged.
        aktuellemdb = "belladex_Fliesen.mdb"
        aktbereich = "Fliesen"
        eingang.check_liz()
        eingang.CreateLinkedJetTable()
        Me.Text = "BRARAVO " & aktbereich

        ar.ar_laden()
    End Sub

    Private Sub BRARAVOHolzbauLadenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BRARAVOHolzbauLadenToolStripMenuItem.Click
        aktuellemdb = "belladex_Holzbau.mdb"
        aktbereich = "Holzbau"
        eingang.check_liz()
        eingang.CreateLinkedJetTable()
        Me.Text = "BRARAVO " & aktbereich

        ar.ar_laden()
    End Sub

    Private Sub BRARAVOTrockenbauLadenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BRARAVOTrockenbauLadenToolStripMenuItem.Click
        aktuellemdb = "belladex_Trockenbau.mdb"
        aktbereich = "Trockenbau"
        eingang.check_liz()
        eingang.CreateLinkedJetTable()
        Me.Text = "BRARAVO " & aktbereich

        ar.ar_laden()
    End Sub

    Private Sub BRARAVOAusbauLadenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BRARAVOAusbauLadenToolStripMenuItem.Click
        aktuellemdb = "belladex_Ausbau.mdb"
        aktbereich = "Ausbau"
        eingang.check_liz()
        eingang.CreateLinkedJetTable()
        Me.Text = "BRARAVO " & aktbereich

        ar.ar_laden()
    End Sub

    Private Sub DatenexportExcelToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatenexportExcelToolStripMenuItem.Click
        ' Follows the same pattern as the Hochbau export. This area name is written in mixed case,
        ' while the others are in upper case.
        exportbereich = "Fliesen"
        dialog2.Show()
    End Sub

    Private Sub DatenexportExcelToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatenexportExcelToolStripMenuItem1.Click
        exportbereich = "HOLZBAU"
        dialog2.Show()
    End Sub

    Private Sub DatenexportExcelToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatenexportExcelToolStripMenuItem2.Click
        exportbereich = "TROCKENBAU"
        dialog2.Show()
    End Sub

    Private Sub Ausbau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ausbau.Click

    End Sub

    Private Sub DatenexportExcelToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatenexportExcelToolStripMenuItem3.Click
        exportbereich = "AUSBAU"
        dialog2.Show()
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        ' If the manual is missing or no program can open it, the error is skipped and nothing
        ' happens.
        On Error Resume Next
        ' path is a shared variable, so this overwrites whatever value it held before.
        path = Application.StartupPath
        ' Process.Start on a document path opens the file with the program registered for .pdf
        ' files.
        Process.Start(path & "\Benutzerhandbuch BRARAVO.pdf")
    End Sub
End Class
