' Lets the user pick reference work-time entries in three cascading levels (Gewerk, gruppe,
' untergruppe) from arbeitszeit_richtwerte in con_mdb, and shows and extends the open project's
' list in pro_mdb. Each level pairs a visible combo box of descriptions with a hidden combo box of
' arid values filled in the same order, so the hidden box's Text after an index copy is the id the
' next query needs. The levels must therefore be chosen top-down, and choosing a Gewerk also
' refills the grid ListAuswahl through projektliste_lesen. übernehmen_Click copies the entry in
' arid.Text into the project table and rebuilds the grid the same way. All methods share the
' fields sqlstr, cmd_mdb, rdr_mdb and ds_mdb, and lesen is 1 only while the grid is being rebuilt.
Option Compare Text

Partial Public Class AR
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Empties the search text, sets stat_suche back to 0 and forces TreeViewEx1 to repaint.
    ''' </summary>
    Private Sub nsuche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nsuche.Click
        suchtext.Text = ""
        stat_suche = 0
        TreeViewEx1.Refresh()

    End Sub

    Sub select_gewerk()

        ' gewerk1 holds the id for each entry of gewerk at the same index, so copying the index
        ' makes gewerk1.Text the gewerkid bound below.
        gewerk1.SelectedIndex = gewerk.SelectedIndex()
        ' Everything below the Gewerk level is cleared, so no group or subgroup of the previous
        ' Gewerk stays selectable.
        TreeViewEx1.Nodes.Clear()
        TreeViewEx2.Nodes.Clear()
        gruppe.Items.Clear()
        untergruppe.Items.Clear()
        gruppe1.Items.Clear()
        untergruppe1.Items.Clear()
        gruppe.Text = ""
        gruppe1.Text = ""
        untergruppe.Text = ""
        untergruppe1.Text = ""
        untergruppe2.Text = ""
        untergruppe3.Text = ""

        ' Only top-level entries are read: no parent (vor_arid is null), lkz = 0, in pos order.
        sqlstr = "select * from arbeitszeit_richtwerte where gewerkid = ? and lkz = 0 and vor_arid is null order by pos"
        cmd_mdb = New OleDb.OleDbCommand(sqlstr, con_mdb)
        cmd_mdb.Parameters.AddWithValue("?", gewerk1.Text)
        rdr_mdb = cmd_mdb.ExecuteReader

        While rdr_mdb.Read

            Dim wup
            ' Bold tags are stripped for display only; the paired box gets the raw arid, keeping
            ' both lists index-aligned.
            wup = Replace(rdr_mdb("beschreibung"), "<b>", "")
            wup = Replace(wup, "</b>", "")
            gruppe.Items.Add(wup)
            gruppe1.Items.Add(rdr_mdb("arid"))

        End While
        rdr_mdb.Close()

        ' The grid is filtered by gewerk.Text, so it has to be reloaded whenever the Gewerk
        ' changes.
        projektliste_lesen()
    End Sub

    ''' <summary>
    ''' Fills the grid with the open project's entries of the chosen Gewerk.
    ''' </summary>
    Sub projektliste_lesen()
        ' lesen stays 1 for the whole rebuild and returns to 0 at the end.
        lesen = 1
        ListAuswahl.Rows.Clear()

        Dim i
        For i = 1 To ListAuswahl.Rows.Count

            ListAuswahl.Rows.Remove(i)

        Next


        ' Filters by the project id in eingang.projekte1 and by the Gewerk name as displayed, not
        ' by its id.
        sqlstr = "SELECT * FROM [Projekt Arbeitszeit_Richtwerte] where projektid = ? and gewerk = ? ORDER BY Gewerk, beschreibung"
        cmd_mdb = New OleDb.OleDbCommand(sqlstr, pro_mdb)
        cmd_mdb.Parameters.AddWithValue("?", eingang.projekte1.Text)
        cmd_mdb.Parameters.AddWithValue("?", gewerk.Text)
        rdr_mdb = cmd_mdb.ExecuteReader()

        Dim einh
        While rdr_mdb.Read

            ' For each project row a second reader on con_mdb looks up the unit name; when no unit
            ' matches, einh stays Nothing and the cell is left empty.
            sqlstr = "SELECT * FROM einheiten where eid = " & rdr_mdb("einheit")
            cmd_mdb = New OleDb.OleDbCommand(sqlstr, con_mdb)
            ds_mdb = cmd_mdb.ExecuteReader()
            einh = Nothing
            If ds_mdb.Read Then
                einh = ds_mdb("einheit")
            End If
            ds_mdb.Close()
            Dim np
            Dim gew
            Dim be
            gew = rdr_mdb("gewerk")
            be = rdr_mdb("beschreibung")

            ' Splits the description after its second backslash: for "A \ B \ C" the backslashes
            ' sit at 3 and 7, so be = "A \ B \" and un = " C". With fewer than two backslashes np
            ' ends as 0, be becomes "", and the whole text moves into be.
            np = InStr(be, "\")
            np = InStr(np + 1, be, "\")
            be = Mid$(rdr_mdb("beschreibung"), 1, np)
            Dim un = Mid$(rdr_mdb("beschreibung"), np + 1)
            If be = "" Then
                be = un
                un = ""

            End If
            ' Column order: parid, Gewerk, description head, description rest, wert, unit name,
            ' menge, soll.
            ListAuswahl.Rows.Add(rdr_mdb("parid"), gew, be, _
            un, rdr_mdb("wert"), einh, rdr_mdb("menge"), rdr_mdb("soll"))

        End While
        rdr_mdb.Close()
        For i = 0 To ListAuswahl.Rows.Count - 1

            With ListAuswahl.Rows(i)
                .Height = 50

            End With

        Next

        lesen = 0
    End Sub

    ''' <summary>
    ''' Second level: reads the children whose vor_arid is the arid selected in gruppe. It clears
    ''' only the subgroup levels and leaves the grid unchanged.
    ''' </summary>
    Sub select_gruppe()

        ' gruppe1.Text becomes the selected group's arid, which is used as the parent id below.
        gruppe1.SelectedIndex = gruppe.SelectedIndex()
        TreeViewEx1.Nodes.Clear()
        TreeViewEx2.Nodes.Clear()
        untergruppe.Items.Clear()
        untergruppe1.Items.Clear()

        untergruppe.Text = ""
        untergruppe1.Text = ""
        untergruppe2.Text = ""
        untergruppe3.Text = ""

        sqlstr = "select * from arbeitszeit_richtwerte where vor_arid = ? and lkz = 0 order by pos"
        cmd_mdb = New OleDb.OleDbCommand(sqlstr, con_mdb)
        cmd_mdb.Parameters.AddWithValue("?", gruppe1.Text)
        rdr_mdb = cmd_mdb.ExecuteReader

        While rdr_mdb.Read

            Dim wup
            wup = Replace(rdr_mdb("beschreibung"), "<b>", "")
            wup = Replace(wup, "</b>", "")
            untergruppe.Items.Add(wup)
            untergruppe1.Items.Add(rdr_mdb("arid"))

        End While
        rdr_mdb.Close()

    End Sub
    ''' <summary>
    ''' Third level: lists the children of the selected untergruppe in untergruppe2, with their arid
    ''' values index-aligned in untergruppe3.
    ''' </summary>
    Sub select_untergruppe()

        untergruppe1.SelectedIndex = untergruppe.SelectedIndex()
        TreeViewEx1.Nodes.Clear()
        TreeViewEx2.Nodes.Clear()
        untergruppe2.Items.Clear()
        untergruppe3.Items.Clear()

        untergruppe2.Text = ""
        untergruppe3.Text = ""

        sqlstr = "select * from arbeitszeit_richtwerte where vor_arid = ? and lkz = 0 order by pos"
        cmd_mdb = New OleDb.OleDbCommand(sqlstr, con_mdb)
        cmd_mdb.Parameters.AddWithValue("?", untergruppe1.Text)
        rdr_mdb = cmd_mdb.ExecuteReader

        While rdr_mdb.Read

            Dim wup
            wup = Replace(rdr_mdb("beschreibung"), "<b>", "")
            wup = Replace(wup, "</b>", "")
            untergruppe2.Items.Add(wup)
            untergruppe3.Items.Add(rdr_mdb("arid"))

        End While
        rdr_mdb.Close()


    End Sub


    Private Sub TreeViewEx1_AfterCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)


    End Sub

    Private Sub ListAuswahl_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)


        loeschen.Enabled = True


    End Sub

    Private Sub HochbauToolStripMenuItem_AvailableChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HochbauToolStripMenuItem.AvailableChanged

    End Sub

    Private Sub HochbauToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HochbauToolStripMenuItem.Click

    End Sub

    Private Sub HochbauToolStripMenuItem_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HochbauToolStripMenuItem.DoubleClick


    End Sub

    ''' <summary>
    ''' Adds the reference entry named in arid.Text to the open project, with its description, unit
    ''' and value, then reloads the grid.
    ''' </summary>
    Private Sub übernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles übernehmen.Click

        Dim cmd As New OleDb.OleDbCommand(sqlstr, pro_mdb)
        Dim eh
        If arid.Text = "" Then Exit Sub

        ' From here on, a runtime error skips only the statement that raised it and execution
        ' continues, so later steps can run on values that were never set.
        On Error Resume Next
        Dim langtext

        ' The tree path with double spaces removed is the fallback text; a matching tmp_suche row
        ' replaces it.
        langtext = TreeViewEx1.SelectedNode.FullPath()
        langtext = Replace(TreeViewEx1.SelectedNode.FullPath, "  ", "")
        sqlstr = "select * from tmp_suche where arid = ?"
        cmd_mdb = New OleDb.OleDbCommand(sqlstr, con_mdb)
        cmd_mdb.Parameters.AddWithValue("?", arid.Text)
        rdr_mdb = cmd_mdb.ExecuteReader()
        If rdr_mdb.Read() Then

            ' The columns text3 to text10 are joined with backslashes, so empty columns leave runs
            ' of separators that the Replace calls below collapse.
            langtext = rdr_mdb("text3") & " \ " & rdr_mdb("text4") & " \ " & rdr_mdb("text5") & " \ " & rdr_mdb("text6") & " \" & _
                   rdr_mdb("text7") & " \" & rdr_mdb("text8") & " \" & rdr_mdb("text9") & " \" & rdr_mdb("text10")

        End If
        Dim enr
        langtext = Replace(langtext, "\ \", "\")
        langtext = Replace(langtext, "\\", "")
        langtext = Replace(langtext, "\ \", "")
        langtext = Replace(langtext, "<b>", "")
        langtext = Replace(langtext, "</b>", "")

            sqlstr = "select *  from [Projekt Arbeitszeit_Richtwerte] where arid = ? and projektid = ?"
            cmd_mdb = New OleDb.OleDbCommand(sqlstr, pro_mdb)
            cmd_mdb.Parameters.AddWithValue("?", arid.Text)
            cmd_mdb.Parameters.AddWithValue("?", eingang.projekte1.Text)
            rdr_mdb = cmd_mdb.ExecuteReader()
            ' If the arid is already in this project, Yes carries on to the insert and No leaves
            ' without changes.
            If rdr_mdb.Read() Then
                Dim a = MsgBox("Dieser Eintrag existiert bereits! Soll der Eintrag nochmal übernommen werden?", MsgBoxStyle.YesNo)
                If a = vbYes Then
                    GoTo no
                Else
                    Exit Sub
                End If
            End If
no:

        Dim ein = 0
        Dim w2
        sqlstr = "select * from arbeitszeit_richtwerte where arid = ?"
        cmd_mdb = New OleDb.OleDbCommand(sqlstr, con_mdb)
        cmd_mdb.Parameters.AddWithValue("?", arid.Text)
        rdr_mdb = cmd_mdb.ExecuteReader()
        If rdr_mdb.Read() Then

            ein = rdr_mdb("einheit")
            w2 = rdr_mdb("wert")

        End If
        ' Entries without a reference row, or with unit 0, cannot be taken over.
        If ein = 0 Then
            MsgBox("Dieser Eintrag kann nicht übernommen werden!")
            Exit Sub
        End If
        ' Reads einheit from the reader opened above, which is still on the reference row.
        sqlstr = "SELECT * FROM einheiten where eid = " & rdr_mdb("einheit")
        cmd_mdb = New OleDb.OleDbCommand(sqlstr, con_mdb)
        ds_mdb = cmd_mdb.ExecuteReader()

        If ds_mdb.Read Then
            eh = ds_mdb("einheit")
        End If
        ' Cuts the text just before the value and unit, for example "1.50 m2" when w2 is 1.5 and
        ' the unit is m2; a hit at 21 keeps chars 1 to 20. If nothing is found, stri is 0, Mid
        ' gets length -1 and raises an error, which is skipped, so langtext stays whole.
        Dim stri = InStr(langtext, Trim(Format(w2, "###0.00")) & " " & Trim(eh))
        langtext = Mid$(langtext, 1, stri - 1)
        ' New rows get typ 'I'; einheit and wert are filled by the updates further down.
        sqlstr = "insert into [Projekt Arbeitszeit_Richtwerte] (projektid,arid,gewerk,beschreibung,typ) values (" & _
                 "?,?,?,?,'I')"
        cmd = New OleDb.OleDbCommand(sqlstr, pro_mdb)
        cmd.Parameters.AddWithValue("?", eingang.projekte1.Text)
        cmd.Parameters.AddWithValue("?", arid.Text)
        cmd.Parameters.AddWithValue("?", gewerk.Text)
        cmd.Parameters.AddWithValue("?", langtext & " ")
        ' A failed insert ends here, so no existing row is taken for the new one below.
        If cmd.ExecuteNonQuery() <> 1 Then MsgBox("Dieser Eintrag kann nicht übernommen werden!") : Exit Sub


        ' The new row is taken to be the one with the highest parid in the whole table.
        sqlstr = "select max(parid) as nr from [Projekt Arbeitszeit_Richtwerte]  "
        cmd_mdb = New OleDb.OleDbCommand(sqlstr, pro_mdb)
        rdr_mdb = cmd_mdb.ExecuteReader()
        If rdr_mdb.Read() Then
            enr = rdr_mdb("nr")
        End If


        sqlstr = "select * from arbeitszeit_richtwerte where arid = ?"
        cmd_mdb = New OleDb.OleDbCommand(sqlstr, con_mdb)
        cmd_mdb.Parameters.AddWithValue("?", arid.Text)
        rdr_mdb = cmd_mdb.ExecuteReader()
        If rdr_mdb.Read() Then

            ein = rdr_mdb("einheit")
            w2 = rdr_mdb("wert")

        End If
        ' Unit and value are written in two separate updates keyed by that parid; wert is sent as
        ' a string.
        sqlstr = "update [Projekt Arbeitszeit_Richtwerte] set einheit = " & ein & " where parid = " & enr
        cmd = New OleDb.OleDbCommand(sqlstr, pro_mdb)
        cmd.ExecuteNonQuery()
        sqlstr = "update [Projekt Arbeitszeit_Richtwerte] set wert = ? where parid = " & enr
        cmd = New OleDb.OleDbCommand(sqlstr, pro_mdb)
        cmd.Parameters.AddWithValue("?", w2 & "")
        cmd.ExecuteNonQuery()

        ' Rebuilds the grid the same way projektliste_lesen does, including its row height of 50.
        lesen = 1
        ListAuswahl.Rows.Clear()

        Dim i
        For i = 1 To ListAuswahl.Rows.Count

            ListAuswahl.Rows.Remove(i)

        Next


        sqlstr = "SELECT * FROM [Projekt Arbeitszeit_Richtwerte] where projektid = ? and gewerk = ? ORDER BY Gewerk, beschreibung"
        cmd_mdb = New OleDb.OleDbCommand(sqlstr, pro_mdb)
        cmd_mdb.Parameters.AddWithValue("?", eingang.projekte1.Text)
        cmd_mdb.Parameters.AddWithValue("?", gewerk.Text)
        rdr_mdb = cmd_mdb.ExecuteReader()

        While rdr_mdb.Read

            sqlstr = "SELECT * FROM einheiten where eid = " & rdr_mdb("einheit")
            cmd_mdb = New OleDb.OleDbCommand(sqlstr, con_mdb)
            ds_mdb = cmd_mdb.ExecuteReader()
            eh = Nothing
            If ds_mdb.Read Then
                eh = ds_mdb("einheit")
            End If
            ds_mdb.Close()
            Dim np
            Dim gew
            Dim be
            gew = rdr_mdb("gewerk")
            be = rdr_mdb("beschreibung")

            np = InStr(be, "\")
            np = InStr(np + 1, be, "\")
            be = Mid$(rdr_mdb("beschreibung"), 1, np)
            Dim un = Mid$(rdr_mdb("beschreibung"), np + 1)
            If be = "" Then
                be = un
                un = ""

            End If
            ListAuswahl.Rows.Add(rdr_mdb("parid"), gew, be, _
            un, rdr_mdb("wert"), eh, rdr_mdb("menge"), rdr_mdb("soll"))

        End While
        rdr_mdb.Close()

        For i = 0 To ListAuswahl.Rows.Count - 1

            With ListAuswahl.Rows(i)
                .Height = 50

            End With

        Next

        lesen = 0


    End Sub

    ''' <summary>
    ''' Each new selection in the tree runs suche_index and then repaints the tree.
    ''' </summary>
    Private Sub TreeViewEx1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewEx1.AfterSelect


        suche_index()
        TreeViewEx1.Refresh()

    End Sub


    Private Sub ende_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ende.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Any click on a grid cell enables loeschen.
    ''' </summary>
    Private Sub ListAuswahl_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ListAuswahl.CellClick

        loeschen.Enabled = True

    End Sub

    Private Sub ListAuswahl_CellLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ListAuswahl.CellLeave
        Dim i = 1

    End Sub

End Class
