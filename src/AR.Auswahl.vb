' Runs the AR form, where the user narrows a selection through four levels of paired combo boxes
' and finds entries by index paths into two tree views. Each level pairs a shown list with a
' parallel list (gewerk1, gruppe1, untergruppe1, untergruppe3). A selection is set by picking the
' key in the parallel list and copying that index to the shown list. Changing a level disables its
' own button and the buttons of the levels below, then re-enables its own button only when the
' shared OleDb connection finds a PDF row for the key. sqlstr, cmd_mdb and rdr_mdb are reassigned
' by every query here, and L1 to L10 by both path parsers.
Option Compare Text
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Partial Public Class AR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Restores the last selection from akt_g, akt_ug, akt_ug1 and akt_ug2 each time the form
    ''' becomes active, and only when akt_g is above zero. select_gewerk runs between the first two
    ''' levels so the group lists hold the new trade's items before akt_ug is looked up. Setting
    ''' gewerk.SelectedIndex to the index it already has raises no change event, so in that case the
    ''' explicit call is the only one that runs.
    ''' </summary>
    Sub AR_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        aktformname = "AR"
        aktform = "ar"
        Me.WindowState = FormWindowState.Maximized
        If akt_g > 0 Then
            ' The key list finds the item and yields its index, and the shown list takes that same
            ' index, which keeps both lists aligned.
            gewerk1.SelectedItem = akt_g
            gewerk.SelectedIndex = gewerk1.SelectedIndex
            select_gewerk()
            gruppe1.SelectedItem = akt_ug
            gruppe.SelectedIndex = gruppe1.SelectedIndex
            untergruppe1.SelectedItem = akt_ug1
            untergruppe.SelectedIndex = untergruppe1.SelectedIndex
            untergruppe3.SelectedItem = akt_ug2
            untergruppe2.SelectedIndex = untergruppe3.SelectedIndex
        End If
    End Sub

    Private Sub AR_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.GotFocus

    End Sub

    Private Sub AR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ar_laden()
    End Sub


    Private Sub gruppe_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gruppe.SelectedIndexChanged
        ' select_gruppe runs first, then Button5, 6 and 7 are switched off, because they reflect
        ' the group or subgroup chosen before. Button5 is turned back on below only if PDF_zu_ar
        ' has a row for the key in gruppe1.
        select_gruppe()
        Button5.Enabled = False
        Button6.Enabled = False
        Button7.Enabled = False
        On Error Resume Next
        sqlstr = "select * from PDF_zu_ar where arid = ?"
        cmd_mdb = New OleDbCommand(sqlstr, con_mdb)
        ' OleDb matches ? placeholders by position, so the parameter name is only a label.
        cmd_mdb.Parameters.AddWithValue("@arid", gruppe1.Text)
        rdr_mdb = cmd_mdb.ExecuteReader
        ' A failing read resumes in the first branch, which keeps the button off.
        If rdr_mdb.Read = False Then
            Button5.Enabled = False
        Else
            Button5.Enabled = True
        End If
        rdr_mdb.Close()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Toggles between an expanded and a collapsed panel, scaling the threshold by dpix. With
        ' dpix 144 the threshold is 360: a shorter panel grows to 380 and shows "-", while a
        ' taller one shrinks to 24 and shows "+".
        If Auswahl.Height < 250 * (dpix / 100) Then
            Auswahl.Height = (250 * (dpix / 100) + 20)
            Button2.Text = "-"
        Else
            Auswahl.Height = 24
            Button2.Text = "+"
        End If
        resize_form()
    End Sub

    Private Sub gewerk_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gewerk.SelectedIndexChanged
        ' A new trade makes every selection below it stale, so loeschen and all four PDF buttons
        ' are switched off before select_gewerk refills the lower lists.
        loeschen.Enabled = False
        Button4.Enabled = False
        Button5.Enabled = False
        Button6.Enabled = False
        Button7.Enabled = False
        select_gewerk()
        On Error Resume Next
        sqlstr = "select * from PDF_zu_GEWERK where gewerkid = ?"
        cmd_mdb = New OleDbCommand(sqlstr, con_mdb)
        ' The key comes from gewerk1, the parallel list, not from the shown gewerk list.
        cmd_mdb.Parameters.AddWithValue("@gewerkid", gewerk1.Text)
        rdr_mdb = cmd_mdb.ExecuteReader
        ' A failing read resumes in the first branch, which keeps the button off.
        If rdr_mdb.Read = False Then
            Button4.Enabled = False
        Else
            Button4.Enabled = True
        End If
        rdr_mdb.Close()

    End Sub

    Private Sub untergruppe_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles untergruppe.SelectedIndexChanged
        select_untergruppe()
        ' Only the buttons of this level and the one below are reset; Button4 and Button5 keep the
        ' state set for the trade and group.
        Button6.Enabled = False
        Button7.Enabled = False

        On Error Resume Next
        sqlstr = "select * from PDF_zu_ar where arid = ?"
        cmd_mdb = New OleDbCommand(sqlstr, con_mdb)
        ' Subgroups are looked up in the same PDF_zu_ar table as groups, keyed by untergruppe1.
        cmd_mdb.Parameters.AddWithValue("@arid", untergruppe1.Text)
        rdr_mdb = cmd_mdb.ExecuteReader
        ' A failing read resumes in the first branch, which keeps the button off.
        If rdr_mdb.Read = False Then
            Button6.Enabled = False
        Else
            Button6.Enabled = True
        End If
        rdr_mdb.Close()

    End Sub

    Sub resize_form()
        ' Mono shrinks a covered MDI child to a small bar, too narrow for the grid's columns: that
        ' layout is passed over.
        On Error Resume Next
        TreeViewEx1.Top = Auswahl.Top + Auswahl.Height + Label6.Height + 10
        ' The tree takes three quarters of the form width: a 1200 wide form gives 900. Its height
        ' is half of the form height less the panel plus 50, so 1000 and 24 give 513.
        TreeViewEx1.Width = Me.Width / 6 * 4.5
        TreeViewEx1.Height = ((Me.Height - Auswahl.Height + 50) / 2)
        TreeViewEx1.Left = Auswahl.Left
        ' ende.Top is only set further down, so these two lines use the value ende had before this
        ' call.
        zu.Top = ende.Top + ende.Height + 50
        auf.Top = ende.Top + ende.Height + 50
        auf.Left = TreeViewEx1.Left + TreeViewEx1.Width + 20
        zu.Left = auf.Left + auf.Width + 10
        Schriftgröße.Top = zu.Top + zu.Height + 20
        schrift.Top = zu.Top + zu.Height + 20
        Schriftgröße.Left = auf.Left
        schrift.Left = Schriftgröße.Left + Schriftgröße.Width + 20
        Label7.Top = Schriftgröße.Top + Schriftgröße.Height + 20
        Label7.Left = auf.Left
        suchtext.Top = Label7.Top + Label7.Height
        suchtext.Left = auf.Left
        suche.Top = Label7.Top + Label7.Height
        suche.Left = suchtext.Left + suchtext.Width + 10
        nsuche.Top = Label7.Top + Label7.Height
        nsuche.Left = suche.Left + suche.Width + 6
        GroupBox1.Left = TreeViewEx1.Left
        GroupBox1.Top = TreeViewEx1.Top + TreeViewEx1.Height
        GroupBox1.Left = Auswahl.Left
        GroupBox1.Width = Me.Width - 150
        ListAuswahl.Width = GroupBox1.Width - 45
        GroupBox1.Height = Me.Height - (TreeViewEx1.Top + TreeViewEx1.Height) - 30
        ListAuswahl.Height = GroupBox1.Height - 40
        Auswahl.Width = TreeViewEx1.Width
        ' The four PDF buttons share one column, 40 inside the tree's right edge, and the four
        ' combo boxes end 50 left of that column.
        Button4.Left = TreeViewEx1.Left + TreeViewEx1.Width - Button4.Width - 40
        Button5.Left = Button4.Left
        Button6.Left = Button4.Left
        Button7.Left = Button4.Left
        übernehmen.Left = auf.Left
        übernehmen.Top = nsuche.Top + nsuche.Height + 20
        gewerk.Width = Button4.Left - 50
        gruppe.Width = Button4.Left - 50
        untergruppe.Width = Button4.Left - 50
        untergruppe2.Width = Button4.Left - 50

        Dim i As Object
        Dim breite As Object
        ' Every column first gets a twelfth of the list width, then columns 1, 2 and 3 are
        ' widened: a width of 1200 gives 100 each, 150 for column 1 and 300 for columns 2 and 3.
        breite = ListAuswahl.Width / 12
        For i = 0 To ListAuswahl.Columns.Count - 1
            ListAuswahl.Columns(i).Width = breite
        Next
        ' These lines need at least four columns; with fewer, the error is skipped and the
        ' remaining lines still run.
        ListAuswahl.Columns(2).Width = breite * 3
        ListAuswahl.Columns(3).Width = breite * 3
        ListAuswahl.Columns(1).Width = breite * 1.5
        'MENÜ
        Button1.Left = GroupBox1.Left + GroupBox1.Width + 10
        Button1.Top = GroupBox1.Top + 15
        loeschen.Left = GroupBox1.Left + GroupBox1.Width + 10
        loeschen.Top = Button1.Top + Button1.Height + 20
        ' The right-hand column is stacked from top to bottom, each control placed 20 below the
        ' one above, so moving one control shifts all of the controls under it.
        Button3.Left = auf.Left
        Button3.Top = übernehmen.Top + übernehmen.Height + 20
        wert.Left = auf.Left
        wert.Top = Button3.Top + Button3.Height + 20
        ende.Left = auf.Left
        ende.Top = Auswahl.Top + 15
        Button8.Left = auf.Left
        Button8.Top = wert.Top + wert.Height + 20
        'BESCHREIBUNG
        Label6.Top = TreeViewEx1.Top - 20
        Label6.Left = TreeViewEx1.Left
        Label8.Top = Label6.Top
        ' Label8 sits 720 right of Label6 on a tree up to 970 wide, and 800 right of it on a wider
        ' tree.
        If TreeViewEx1.Width <= 970 Then
            Label8.Left = Label6.Left + 720
        Else
            Label8.Left = Label6.Left + 800
        End If
        Label9.Top = Label6.Top
        Label9.Left = Label8.Left + 120
    End Sub

    Private Sub AR_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        resize_form()
    End Sub

    Private Sub auf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles auf.Click
        TreeViewEx1.ExpandAll()
    End Sub


    Private Sub zu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zu.Click
        TreeViewEx1.CollapseAll()
    End Sub

    ''' <summary>
    ''' Turns the slash-separated index path in t_index into a node of TreeViewEx2, copies that
    ''' node's text to arid, and shows the description stored for arid with its bold tags removed.
    ''' </summary>
    Sub suche_index()
        Dim t As String
        Dim pos As Object
        ' A path left from an earlier tree may not exist in this one: its lookup is passed over,
        ' and the repaint of the selected node sets the path anew.
        On Error Resume Next
        ' -1 marks a level the path does not reach; the branch chain below relies on it.
        L1 = -1
        L2 = -1
        L3 = -1
        L4 = -1
        L5 = -1
        L6 = -1
        L7 = -1
        L8 = -1
        L9 = -1
        L10 = -1
        t = t_index.Text
        ' Each level must end with a slash: "2/0/5/" sets L1=2, L2=0 and L3=5, while in "2/0/5"
        ' the last part is never read. Mid returns a string, which Option Strict Off converts to
        ' the number stored in L1.
        pos = InStr(t, "/", CompareMethod.Text)
        If pos > 0 Then
            L1 = Mid(t, 1, pos - 1)
            t = Mid(t, pos + 1)
        End If
        pos = InStr(t, "/", CompareMethod.Text)
        If pos > 0 Then
            L2 = Mid(t, 1, pos - 1)
            t = Mid(t, pos + 1)
        End If
        pos = InStr(t, "/", CompareMethod.Text)
        If pos > 0 Then
            L3 = Mid(t, 1, pos - 1)
            t = Mid(t, pos + 1)
        End If
        pos = InStr(t, "/", CompareMethod.Text)
        If pos > 0 Then
            L4 = Mid(t, 1, pos - 1)
            t = Mid(t, pos + 1)
        End If
        pos = InStr(t, "/", CompareMethod.Text)
        If pos > 0 Then
            L5 = Mid(t, 1, pos - 1)
            t = Mid(t, pos + 1)
        End If
        pos = InStr(t, "/", CompareMethod.Text)
        If pos > 0 Then
            L6 = Mid(t, 1, pos - 1)
            t = Mid(t, pos + 1)
        End If
        pos = InStr(t, "/", CompareMethod.Text)
        If pos > 0 Then
            L7 = Mid(t, 1, pos - 1)
            t = Mid(t, pos + 1)
        End If
        pos = InStr(t, "/", CompareMethod.Text)
        If pos > 0 Then
            L8 = Mid(t, 1, pos - 1)
            t = Mid(t, pos + 1)
        End If
        pos = InStr(t, "/", CompareMethod.Text)
        If pos > 0 Then
            L9 = Mid(t, 1, pos - 1)
            t = Mid(t, pos + 1)
        End If
        pos = InStr(t, "/", CompareMethod.Text)
        If pos > 0 Then
            L10 = Mid(t, 1, pos - 1)
            t = Mid(t, pos + 1)
        End If
        ' The deepest level set is tried first. If the path held no slash, no branch runs and arid
        ' keeps its previous text, which the query below then uses.
        If L10 > -1 Then
            arid.Text = TreeViewEx2.Nodes(L1).Nodes(L2).Nodes(L3).Nodes(L4).Nodes(L5).Nodes(L6).Nodes(L7).Nodes(L8).Nodes(L9).Nodes(L10).Text
        ElseIf L9 > -1 Then
            arid.Text = TreeViewEx2.Nodes(L1).Nodes(L2).Nodes(L3).Nodes(L4).Nodes(L5).Nodes(L6).Nodes(L7).Nodes(L8).Nodes(L9).Text
        ElseIf L8 > -1 Then
            arid.Text = TreeViewEx2.Nodes(L1).Nodes(L2).Nodes(L3).Nodes(L4).Nodes(L5).Nodes(L6).Nodes(L7).Nodes(L8).Text
        ElseIf L7 > -1 Then
            arid.Text = TreeViewEx2.Nodes(L1).Nodes(L2).Nodes(L3).Nodes(L4).Nodes(L5).Nodes(L6).Nodes(L7).Text
        ElseIf L6 > -1 Then
            arid.Text = TreeViewEx2.Nodes(L1).Nodes(L2).Nodes(L3).Nodes(L4).Nodes(L5).Nodes(L6).Text
        ElseIf L5 > -1 Then
            arid.Text = TreeViewEx2.Nodes(L1).Nodes(L2).Nodes(L3).Nodes(L4).Nodes(L5).Text
        ElseIf L4 > -1 Then
            arid.Text = TreeViewEx2.Nodes(L1).Nodes(L2).Nodes(L3).Nodes(L4).Text
        ElseIf L3 > -1 Then
            arid.Text = TreeViewEx2.Nodes(L1).Nodes(L2).Nodes(L3).Text
        ElseIf L2 > -1 Then
            arid.Text = TreeViewEx2.Nodes(L1).Nodes(L2).Text
        ElseIf L1 > -1 Then
            arid.Text = TreeViewEx2.Nodes(L1).Text
        End If

        sqlstr = "SELECT * FROM arbeitszeit_richtwerte where arid = ?"
        cmd_mdb = New OleDbCommand(sqlstr, con_mdb)
        cmd_mdb.Parameters.AddWithValue("@arid", arid.Text)
        ds_mdb = cmd_mdb.ExecuteReader
        While ds_mdb.Read
            Beschreibung.Text = ds_mdb.Item("beschreibung")

            Dim anfang, laenge As Object
            Dim s As Object
            anfang = -1
            laenge = 0
            s = ds_mdb.Item("beschreibung")
            ' Tags are only stripped when "<b>" is present, matched in any case: "Wand
            ' <b>streichen</b>" becomes "Wand streichen", while a lone "</b>" stays in the text.
            pos = InStr(ds_mdb.Item("beschreibung"), "<b>", CompareMethod.Text)
            If pos > 0 Then
                anfang = pos - 1

            End If
            pos = InStr(ds_mdb.Item("beschreibung"), "</b>", CompareMethod.Text)
            If pos > 0 Then
                laenge = pos - anfang - 4

            End If
            If anfang >= 0 Then
                s = Replace(ds_mdb.Item("beschreibung"), "<b>", "", 1, -1, CompareMethod.Text)
                s = Replace(s, "</b>", "", 1, -1, CompareMethod.Text)
            End If
            Beschreibung.Text = s
            ' kpdf is switched off before the lookup, so a description with no PDF row leaves it
            ' disabled.
            kpdf.Enabled = False
            On Error Resume Next
            sqlstr = "select * from PDF_zu_ar where arid = ?"
            cmd_mdb = New OleDbCommand(sqlstr, con_mdb)
            cmd_mdb.Parameters.AddWithValue("@arid", arid.Text)
            rdr_mdb = cmd_mdb.ExecuteReader
            ' A failing read resumes in the first branch, which keeps the button off.
            If rdr_mdb.Read = False Then
                kpdf.Enabled = False
            Else
                kpdf.Enabled = True
            End If
            rdr_mdb.Close()

        End While
        ds_mdb.Close()
        cmd_mdb.Dispose()



    End Sub
    ''' <summary>
    ''' Shows the entry at path s twice: suche_index reads it from TreeViewEx2 into arid and the
    ''' description, then the same path is parsed again to select the matching node in TreeViewEx1.
    ''' </summary>
    Sub anzeige_ds(ByVal s As Object)
        Dim i As Object = 1

        t_index.Text = s
        suche_index()
        ' suche_index left its levels in L1 to L10. Only the six levels parsed here are reset,
        ' which is enough because only L1 to L6 are read below.
        L1 = -1
        L2 = -1
        L3 = -1
        L4 = -1
        L5 = -1
        L6 = -1

        On Error Resume Next
        i = InStr(s, "/", CompareMethod.Text)


        If i > 0 Then L1 = Mid(s, 1, i - 1)
        ' When no slash is found, Mid(s, 1) returns s unchanged, so every later search also finds
        ' none and those levels stay -1.
        s = Mid(s, i + 1)
        i = InStr(s, "/", CompareMethod.Text)
        If i > 0 Then L2 = Mid(s, 1, i - 1)
        s = Mid(s, i + 1)
        i = InStr(s, "/", CompareMethod.Text)
        If i > 0 Then L3 = Mid(s, 1, i - 1)
        s = Mid(s, i + 1)
        i = InStr(s, "/", CompareMethod.Text)
        If i > 0 Then L4 = Mid(s, 1, i - 1)
        s = Mid(s, i + 1)
        i = InStr(s, "/", CompareMethod.Text)
        If i > 0 Then L5 = Mid(s, 1, i - 1)
        s = Mid(s, i + 1)
        i = InStr(s, "/", CompareMethod.Text)
        If i > 0 Then L6 = Mid(s, 1, i - 1)
        s = Mid(s, i + 1)
        ' In a single-line If, the statements after the colon belong to the If, so Exit Sub runs
        ' only when that level is set. Paths deeper than six levels select their sixth-level node.
        If L6 > -1 Then TreeViewEx1.SelectedNode = TreeViewEx1.Nodes(L1).Nodes(L2).Nodes(L3).Nodes(L4).Nodes(L5).Nodes(L6) : Exit Sub
        If L5 > -1 Then TreeViewEx1.SelectedNode = TreeViewEx1.Nodes(L1).Nodes(L2).Nodes(L3).Nodes(L4).Nodes(L5) : Exit Sub
        If L4 > -1 Then TreeViewEx1.SelectedNode = TreeViewEx1.Nodes(L1).Nodes(L2).Nodes(L3).Nodes(L4) : Exit Sub
        If L3 > -1 Then TreeViewEx1.SelectedNode = TreeViewEx1.Nodes(L1).Nodes(L2).Nodes(L3) : Exit Sub
        If L2 > -1 Then TreeViewEx1.SelectedNode = TreeViewEx1.Nodes(L1).Nodes(L2) : Exit Sub
        If L1 > -1 Then TreeViewEx1.SelectedNode = TreeViewEx1.Nodes(L1) : Exit Sub
    End Sub

    Private Sub suche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles suche.Click
        ' An empty search box turns the flag off, so pressing suche with no text also ends an
        ' earlier search.
        If suchtext.Text <> "" Then
            stat_suche = 1
        Else
            stat_suche = 0
        End If
        ' The tree is repainted with the new flag before every node is expanded.
        TreeViewEx1.Refresh()
        TreeViewEx1.ExpandAll()

    End Sub

    ''' <summary>
    ''' Shows the group that akt_g, akt_ug, akt_ug1 and akt_ug2 name, as AR_Activated does, with the
    ''' tree search switched on for the text in suchtext.
    ''' </summary>
    Sub setz_suche()
        ' Unlike AR_Activated, no select_gewerk call runs here. The group lists are only refilled
        ' when the change of gewerk.SelectedIndex raises gewerk_SelectedIndexChanged.
        gewerk1.SelectedItem = akt_g
        gewerk.SelectedIndex = gewerk1.SelectedIndex
        gruppe1.SelectedItem = akt_ug
        gruppe.SelectedIndex = gruppe1.SelectedIndex
        untergruppe1.SelectedItem = akt_ug1
        untergruppe.SelectedIndex = untergruppe1.SelectedIndex
        untergruppe3.SelectedItem = akt_ug2
        untergruppe2.SelectedIndex = untergruppe3.SelectedIndex
        ' The flag is set without the Refresh that suche_Click does; only ExpandAll follows.
        stat_suche = 1
        TreeViewEx1.ExpandAll()
    End Sub


End Class
