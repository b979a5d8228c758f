' Lets the user view, change the quantity of, and delete the work-time guideline entries of the
' project whose id is in eingang.projekte1. The entries are shown in the grid ListAuswahl and
' filtered by the trade chosen in gewerk. Load, a trade selection, an edited quantity and a
' deletion each clear the grid and refill it from the table on pro_mdb, take the unit name from
' einheiten on con_mdb, and end with a blank row and a "Summe " row holding the total of soll. The
' shared flag lesen is 1 while rows are being written, so that ListAuswahl_CellValueChanged
' ignores those changes and writes back only user edits; each fill ends by setting it to 0. The
' shared sqlstr, cmd_mdb, rdr_mdb and ds_mdb are reused by each step in turn, and Option Compare
' Text makes comparisons such as gewerk.Text = "Alle" ignore case.
Option Compare Text

Public Class projekt

    Private Sub projekt_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Records in the shared aktform that this form is now the one in front; projekt_FormClosed
        ' hands that back to AR.
        aktform = "projekt"
    End Sub

    Private Sub projekt_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' AR, from which this form was opened, is the front form again; Mono raises no Activated for it.
        AR.AR_Activated(sender, e)
    End Sub

    Private Sub projekt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim a As Object
        Dim b As Object
        Dim c As Object
        Dim part2 As Object
        Dim d As Object
        Dim eh As Object
        ' Kept at 1 for the whole load, so that filling the grid causes no write-back in
        ' ListAuswahl_CellValueChanged.
        lesen = 1

        Me.Text = "Projektbearbeitung    Projekt: " & eingang.projektname.Text
        loeschen.Enabled = False

        ' "Alle" comes first so that index 0 means all trades. The trade names that follow are
        ' taken from every row of the table, not only from the current project, in sorted order.
        gewerk.Items.Clear()
        gewerk.Items.Add("Alle")
        sqlstr = "SELECT distinct gewerk from [Projekt Arbeitszeit_Richtwerte] ORDER BY Gewerk;"
        cmd_mdb = New OleDb.OleDbCommand(sqlstr, pro_mdb)
        rdr_mdb = cmd_mdb.ExecuteReader


        While rdr_mdb.Read
            gewerk.Items.Add(rdr_mdb(0))
        End While
        rdr_mdb.Close()
        gewerk.SelectedIndex = 0
        ' gewerk_SelectedIndexChanged has set lesen back to 0; the rows added below must not be
        ' written back.
        lesen = 1

        ListAuswahl.rows.clear()

        For d = 1 To ListAuswahl.rows.count()
            ListAuswahl.Rows.Remove(d)
        Next

        ' Loads all entries of the project without a trade filter, because gewerk shows "Alle" at
        ' this point. Sorting by trade and then description keeps the entries of one trade
        ' together.
        sqlstr = "SELECT * FROM [Projekt Arbeitszeit_Richtwerte] where projektid = ? ORDER BY Gewerk, beschreibung"
        cmd_mdb = New OleDb.OleDbCommand(sqlstr, pro_mdb)
        cmd_mdb.Parameters.AddWithValue("?", CInt(eingang.projekte1.Text))
        rdr_mdb = cmd_mdb.ExecuteReader

        While rdr_mdb.Read

            ' Units are read from the database behind con_mdb, while the entries come from
            ' pro_mdb. If no unit row matches, the entry shows none.
            sqlstr = "SELECT * FROM einheiten where eid = ?"
            cmd_mdb = New OleDb.OleDbCommand(sqlstr, con_mdb)
            cmd_mdb.Parameters.AddWithValue("?", rdr_mdb("einheit"))
            ds_mdb = cmd_mdb.ExecuteReader
            eh = Nothing
            If ds_mdb.Read Then

                eh = ds_mdb("einheit")

            End If
            ds_mdb.Close()

            c = rdr_mdb("gewerk")
            a = rdr_mdb("beschreibung")


            ' Splits the description after its second backslash. For "Mauer\Innen\Putz" the first
            ' InStr gives 6 and the second gives 12, so column 2 gets "Mauer\Innen\" and column 3
            ' gets "Putz". With fewer than two backslashes the second InStr returns 0,
            ' Mid(...,1,0) is empty, and the branch below moves the whole text to column 2.
            d = InStr(a, "\", vbTextCompare)
            d = InStr(d + 1, a, "\", vbTextCompare)
            a = Mid(rdr_mdb("beschreibung"), 1, d)

            part2 = Mid(rdr_mdb("beschreibung"), d + 1)

            If a = "" Then
                a = part2
                part2 = ""
            End If

            ' Column order used by every fill and by the handlers that read cells: 0 parid, 1
            ' trade, 2 and 3 the description parts, 4 wert, 5 unit name, 6 menge, 7 soll.
            ListAuswahl.Rows.Add(rdr_mdb("parid"), c, a, part2, rdr_mdb("wert"), eh, rdr_mdb("menge"), rdr_mdb("soll"))

        End While
        rdr_mdb.Close()

        ' The sum uses the same trade filter as the listed rows, so the total matches what the
        ' grid shows.
        If gewerk.Text = "Alle" Then
            sqlstr = "SELECT sum(soll) as sumsoll FROM [Projekt Arbeitszeit_Richtwerte] where projektid = ?"
        Else
            sqlstr = "SELECT sum(soll) as sumsoll  FROM [Projekt Arbeitszeit_Richtwerte] where projektid = ?" & _
                    " and gewerk = ?"
        End If


        cmd_mdb = New OleDb.OleDbCommand(sqlstr, pro_mdb)
        cmd_mdb.Parameters.AddWithValue("?", CInt(eingang.projekte1.Text))
        If gewerk.Text <> "Alle" Then
            cmd_mdb.Parameters.AddWithValue("?", gewerk.Text)
        End If
        rdr_mdb = cmd_mdb.ExecuteReader

        ' The total goes in column 7 beside "Summe " in column 6, after one blank row. When no
        ' entry matches, the sum is null and the cell stays empty.
        If rdr_mdb.Read Then
            ListAuswahl.Rows.Add("", "", "", "", "", "", "", "")
            ListAuswahl.Rows.Add("", "", "", "", "", "", "Summe ", rdr_mdb("sumsoll"))
        Else

            ListAuswahl.Rows.Add("", "", "", "", "", "", "", "")
            ListAuswahl.Rows.Add("", "", "", "", "", "", "Summe ", "")
        End If
        rdr_mdb.Close()

        ' Each row, including the blank and sum rows, gets a height of 50.
        For d = 0 To ListAuswahl.Rows.Count - 1
            Dim row As DataGridViewRow = Me.ListAuswahl.Rows(d)
            row.Height = 50
        Next

        'sortieren nach parid um zu sehen welcher Datensatz eingefügt wurde
        sqlstr = "SELECT * FROM [Projekt Arbeitszeit_Richtwerte] where projektid = ? ORDER BY PARID desc"
        cmd_mdb = New OleDb.OleDbCommand(sqlstr, pro_mdb)
        cmd_mdb.Parameters.AddWithValue("?", CInt(eingang.projekte1.Text))
        rdr_mdb = cmd_mdb.ExecuteReader

        ' Only the newest entry of the project (highest parid) is used. Its arid is looked up in
        ' tmp_suche on con_mdb, and the ids found there go into the shared akt_g, akt_ug, akt_ug1
        ' and akt_ug2. If the project has no entry, or tmp_suche has no row for it, these keep
        ' their earlier values.
        If rdr_mdb.Read Then
            b = rdr_mdb("arid")

            'Sucharray 
            sqlstr = "select * from tmp_suche where arid = ?"
            cmd_mdb = New OleDb.OleDbCommand(sqlstr, con_mdb)
            cmd_mdb.Parameters.AddWithValue("?", b)
            rdr_mdb = cmd_mdb.ExecuteReader
            If rdr_mdb.Read Then


                akt_g = rdr_mdb("gewerkid")
                akt_ug = rdr_mdb("text1id")
                akt_ug1 = rdr_mdb("text2id")
                akt_ug2 = rdr_mdb("text3id")

            End If
        End If

        ' From here on, cell edits made by the user reach ListAuswahl_CellValueChanged and are
        ' stored.
        lesen = 0

    End Sub


    Private Sub projekt_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Dim b, i As Object

        ' The group box stays 150 pixels smaller than the form in each direction, with the grid
        ' inside it. The trade list is right-aligned to the group box, and its label sits 20
        ' pixels to its left.
        GroupBox1.Width = Me.Width - 150
        ListAuswahl.Width = GroupBox1.Width - 45
        GroupBox1.Height = Me.Height - 150
        ListAuswahl.Height = GroupBox1.Height - 40
        gewerk.Left = GroupBox1.Left + GroupBox1.Width - gewerk.Width
        Label1.Left = gewerk.Left - Label1.Width - 20

        ' Column widths are counted in twelfths of the grid width. For a grid 1200 wide, b is 100,
        ' so each column first gets 100, then columns 2 and 3 (the description parts) get 300 and
        ' column 1 (the trade) gets 150.
        b = ListAuswahl.Width / 12

        For i = 0 To ListAuswahl.Columns.Count - 1
            ListAuswahl.Columns.Item(i).Width = b

        Next i

        ListAuswahl.Columns.Item(2).Width = b * 3

        ListAuswahl.Columns.Item(3).Width = b * 3

        ListAuswahl.Columns.Item(1).Width = b * 1.5

        ' The delete button stays to the right of the group box, and the close button below its
        ' right edge.
        loeschen.Top = GroupBox1.Top + 15
        loeschen.Left = GroupBox1.Left + GroupBox1.Width + 15

        ende.Top = GroupBox1.Top + GroupBox1.Height + 15
        ende.Left = GroupBox1.Left + GroupBox1.Width - ende.Width

    End Sub

    Private Sub ListAuswahl_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ListAuswahl.CellClick
        ' The delete button is off after a load or trade change and is switched on once any cell
        ' is clicked.
        loeschen.Enabled = True
    End Sub

    Private Sub ListAuswahl_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ListAuswahl.CellContentClick
        loeschen.Enabled = True
    End Sub

    Private Sub ListAuswahl_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ListAuswahl.CellLeave
        Dim d As Object

        d = 1


    End Sub

    Private Sub ListAuswahl_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ListAuswahl.CellValueChanged
        Dim a, b, c, d, dd, eee, eh
        Dim cm As OleDb.OleDbCommand

        ' Changes made while a fill runs (lesen = 1) end here, so only user edits are stored.
        If lesen = 1 Then
            Return
        End If
        If nach_der_eingabe(ListAuswahl, e, AddressOf ListAuswahl_CellValueChanged) Then Exit Sub

        ' From here on, a failing step is skipped and the next one runs, so an error does not stop
        ' the grid from being refilled.
        On Error Resume Next

        ' The edited row is taken from the current cell. Column 4 holds wert, column 6 holds
        ' menge, and column 0 holds the parid that both updates are keyed on.
        c = ListAuswahl.CurrentCell.RowIndex()
        Dim row As DataGridViewRow = Me.ListAuswahl.Rows(c)

        b = row.Cells(4).Value
        d = row.Cells(6).Value
        dd = row.Cells(0).Value

        ' Mono hands an edited cell back as a number, which cannot be compared with "". An
        ' emptied cell counts as 0, before the product is formed.
        If CStr(d) = "" Then
            d = 0
        End If
        ' Only a number is stored; other input leaves the entry as it was.
        If Not IsNumeric(d) Then MsgBox("Der Wert ist nicht zulässig") : GoTo neu_lesen
        ' soll is stored as wert times menge; for example, wert 0.5 and menge 8 give soll 4. menge
        ' itself is written in a second update on the same parid.
        eee = b * d

        cm = New OleDb.OleDbCommand(sqlstr, pro_mdb)
        sqlstr = "update [Projekt Arbeitszeit_Richtwerte] set soll = ? where parid = ?"
        cm = New OleDb.OleDbCommand(sqlstr, pro_mdb)
        cm.Parameters.AddWithValue("?", eee)
        cm.Parameters.AddWithValue("?", dd)
        cm.ExecuteNonQuery()
        sqlstr = "update [Projekt Arbeitszeit_Richtwerte] set menge = ? where parid = ?"
        cm = New OleDb.OleDbCommand(sqlstr, pro_mdb)
        cm.Parameters.AddWithValue("?", d)
        cm.Parameters.AddWithValue("?", dd)
        cm.ExecuteNonQuery()


' The refill shows the stored values, the recomputed soll and a new sum. lesen stays 1 during it,
' so the rows added here are not stored again.
neu_lesen:
        lesen = 1

        ListAuswahl.Rows.Clear()

        For c = 1 To ListAuswahl.Rows.Count()
            ListAuswahl.Rows.Remove(c)
        Next

        ' Rows and sum follow the trade chosen in gewerk, the same filter that
        ' gewerk_SelectedIndexChanged applies.
        If gewerk.Text = "Alle" Then
            sqlstr = "SELECT * FROM [Projekt Arbeitszeit_Richtwerte] where projektid = ? ORDER BY Gewerk, beschreibung"
        Else
            sqlstr = "SELECT * FROM [Projekt Arbeitszeit_Richtwerte] where projektid = ? and gewerk = ? ORDER BY Gewerk, beschreibung"
        End If

        cmd_mdb = New OleDb.OleDbCommand(sqlstr, pro_mdb)
        cmd_mdb.Parameters.AddWithValue("?", CInt(eingang.projekte1.Text))
        If gewerk.Text <> "Alle" Then
            cmd_mdb.Parameters.AddWithValue("?", gewerk.Text)
        End If
        rdr_mdb = cmd_mdb.ExecuteReader

        While rdr_mdb.Read

            sqlstr = "SELECT * FROM einheiten where eid = ?"
            cmd_mdb = New OleDb.OleDbCommand(sqlstr, con_mdb)
            cmd_mdb.Parameters.AddWithValue("?", rdr_mdb("einheit"))
            ds_mdb = cmd_mdb.ExecuteReader
            ' Reset for each entry, so an entry without a matching unit row does not show the unit
            ' of the entry before it.
            eh = Nothing
            If ds_mdb.Read Then

                eh = ds_mdb("einheit")

            End If
            ds_mdb.Close()

            d = rdr_mdb("gewerk")
            a = rdr_mdb("beschreibung")


            ' Same split of the description after its second backslash as in projekt_Load.
            c = InStr(a, "\", vbTextCompare)
            c = InStr(c + 1, a, "\", vbTextCompare)
            a = Mid(rdr_mdb("beschreibung"), 1, c)
            b = Mid(rdr_mdb("beschreibung"), c + 1)

            If a = "" Then
                a = b
                b = ""
            End If

            ListAuswahl.Rows.Add(rdr_mdb("parid"), d, a, b, rdr_mdb("wert"), eh, rdr_mdb("menge"), rdr_mdb("soll"))


        End While
        rdr_mdb.Close()

        If gewerk.Text = "Alle" Then
            sqlstr = "SELECT sum(soll) as sumsoll FROM [Projekt Arbeitszeit_Richtwerte] where projektid = ?"
        Else
            sqlstr = "SELECT sum(soll) as sumsoll  FROM [Projekt Arbeitszeit_Richtwerte] where projektid = ? and gewerk = ?"
        End If


        cmd_mdb = New OleDb.OleDbCommand(sqlstr, pro_mdb)
        cmd_mdb.Parameters.AddWithValue("?", CInt(eingang.projekte1.Text))
        If gewerk.Text <> "Alle" Then
            cmd_mdb.Parameters.AddWithValue("?", gewerk.Text)
        End If
        rdr_mdb = cmd_mdb.ExecuteReader

        If rdr_mdb.Read Then
            ListAuswahl.Rows.Add("", "", "", "", "", "", "", "")
            ListAuswahl.Rows.Add("", "", "", "", "", "", "Summe ", rdr_mdb("sumsoll"))
        Else

            ListAuswahl.Rows.Add("", "", "", "", "", "", "", "")
            ListAuswahl.Rows.Add("", "", "", "", "", "", "Summe ", "")
        End If
        rdr_mdb.Close()


        For c = 0 To ListAuswahl.Rows.Count - 1
            row = Me.ListAuswahl.Rows(c)
            row.Height = 50
        Next

        lesen = 0

    End Sub

    Private Sub ende_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub gewerk_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gewerk.SelectedIndexChanged

        Dim a, b, c, d, eh
        ' Lesen is the same flag as lesen, since Visual Basic names ignore case. It is 1 while the
        ' grid is refilled.
        Lesen = 1
        ' A new selection drops the chosen row, so deleting needs a new cell click.
        loeschen.Enabled = False

        ListAuswahl.Rows.Clear()

        For d = 1 To ListAuswahl.Rows.Count()
            ListAuswahl.Rows.Remove(d)
        Next

        ' "Alle" lists every entry of the project. Any other item limits both the rows and the sum
        ' to that trade, which is passed as the second parameter.
        If gewerk.Text = "Alle" Then
            sqlstr = "SELECT * FROM [Projekt Arbeitszeit_Richtwerte] where projektid = ? ORDER BY Gewerk, beschreibung"
        Else
            sqlstr = "SELECT * FROM [Projekt Arbeitszeit_Richtwerte] where projektid = ? and gewerk = ? ORDER BY Gewerk, beschreibung"

        End If

        cmd_mdb = New OleDb.OleDbCommand(sqlstr, pro_mdb)
        cmd_mdb.Parameters.AddWithValue("?", CInt(eingang.projekte1.Text))
        If gewerk.Text <> "Alle" Then
            cmd_mdb.Parameters.AddWithValue("?", gewerk.Text)
        End If
        rdr_mdb = cmd_mdb.ExecuteReader

        While rdr_mdb.Read

            sqlstr = "SELECT * FROM einheiten where eid = ?"
            cmd_mdb = New OleDb.OleDbCommand(sqlstr, con_mdb)
            cmd_mdb.Parameters.AddWithValue("?", rdr_mdb("einheit"))
            ds_mdb = cmd_mdb.ExecuteReader
            ' Reset per entry, so a missing unit row leaves column 5 empty instead of repeating
            ' the previous unit.
            eh = Nothing
            If ds_mdb.Read Then

                eh = ds_mdb("einheit")

            End If
            ds_mdb.Close()

            c = rdr_mdb("gewerk")
            a = rdr_mdb("beschreibung")


            d = InStr(a, "\", vbTextCompare)
            d = InStr(d + 1, a, "\", vbTextCompare)
            a = Mid(rdr_mdb("beschreibung"), 1, d)
            b = Mid(rdr_mdb("beschreibung"), d + 1)

            If a = "" Then
                a = b
                b = ""
            End If

            ListAuswahl.Rows.Add(rdr_mdb("parid"), c, a, b, rdr_mdb("wert"), eh, rdr_mdb("menge"), rdr_mdb("soll"))
        End While
        rdr_mdb.Close()

        If gewerk.Text = "Alle" Then
            sqlstr = "SELECT sum(soll) as sumsoll FROM [Projekt Arbeitszeit_Richtwerte] where projektid = ?"
        Else
            sqlstr = "SELECT sum(soll) as sumsoll  FROM [Projekt Arbeitszeit_Richtwerte] where projektid = ? and gewerk = ?"
        End If


        cmd_mdb = New OleDb.OleDbCommand(sqlstr, pro_mdb)
        cmd_mdb.Parameters.AddWithValue("?", CInt(eingang.projekte1.Text))
        If gewerk.Text <> "Alle" Then
            cmd_mdb.Parameters.AddWithValue("?", gewerk.Text)
        End If
        rdr_mdb = cmd_mdb.ExecuteReader

        If rdr_mdb.Read Then
            ListAuswahl.Rows.Add("", "", "", "", "", "", "", "")
            ListAuswahl.Rows.Add("", "", "", "", "", "", "Summe ", rdr_mdb("sumsoll"))
        Else

            ListAuswahl.Rows.Add("", "", "", "", "", "", "", "")
            ListAuswahl.Rows.Add("", "", "", "", "", "", "Summe ", "")
        End If
        rdr_mdb.Close()


        For d = 0 To ListAuswahl.Rows.Count - 1
            Dim row As DataGridViewRow = Me.ListAuswahl.Rows(d)
            row.Height = 50
        Next

        ' This line is also reached during projekt_Load through gewerk.SelectedIndex = 0.
        Lesen = 0

    End Sub

    Private Sub loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles loeschen.Click
        Dim a, b, c, d, eh
        Dim cm As OleDb.OleDbCommand

        cm = New OleDb.OleDbCommand(sqlstr, con_mdb)

        On Error Resume Next

        ' The parid in column 0 of the current row identifies the entry to delete; c is then
        ' reused for the answer to the question.
        c = ListAuswahl.CurrentCell.RowIndex
        b = ListAuswahl.Item(0, c).Value()
        c = MsgBox("Möchten Sie diesen Eintrag wirklich löschen?", MsgBoxStyle.YesNo, "Eintrag löschen")

        ' The connection is replaced and opened before the answer is checked, so this happens even
        ' when the user says No; the one it replaces is closed.
        pro_mdb.Close()
        pro_mdb = New OleDb.OleDbConnection(promdb)
        pro_mdb.Open()

        ' Answering No ends here, with the grid unchanged and the new connection open.
        If c = vbNo Then
            Exit Sub
        End If

        ' The entry is deleted by parid alone, and the grid is then rebuilt with the current trade
        ' filter.
        sqlstr = "delete * from  [Projekt Arbeitszeit_Richtwerte]  where parid = ?"
        cm = New OleDb.OleDbCommand(sqlstr, pro_mdb)
        cm.Parameters.AddWithValue("?", b)
        cm.ExecuteNonQuery()

        ' The refill works as in gewerk_SelectedIndexChanged, with lesen at 1 so that the new rows
        ' are not stored.
        lesen = 1

        ListAuswahl.Rows.Clear()

        For d = 1 To ListAuswahl.Rows.Count()
            ListAuswahl.Rows.Remove(d)
        Next

        If gewerk.Text = "Alle" Then
            sqlstr = "SELECT * FROM [Projekt Arbeitszeit_Richtwerte] where projektid = ? ORDER BY Gewerk, beschreibung"
        Else
            sqlstr = "SELECT * FROM [Projekt Arbeitszeit_Richtwerte] where projektid = ? and gewerk = ? ORDER BY Gewerk, beschreibung"
        End If



        cmd_mdb = New OleDb.OleDbCommand(sqlstr, pro_mdb)
        cmd_mdb.Parameters.AddWithValue("?", CInt(eingang.projekte1.Text))
        If gewerk.Text <> "Alle" Then
            cmd_mdb.Parameters.AddWithValue("?", gewerk.Text)
        End If
        rdr_mdb = cmd_mdb.ExecuteReader

        While rdr_mdb.Read

            sqlstr = "SELECT * FROM einheiten where eid = ?"
            cmd_mdb = New OleDb.OleDbCommand(sqlstr, con_mdb)
            cmd_mdb.Parameters.AddWithValue("?", rdr_mdb("einheit"))
            ds_mdb = cmd_mdb.ExecuteReader
            ' Reset per entry, so a missing unit row leaves column 5 empty.
            eh = Nothing
            If ds_mdb.Read Then

                eh = ds_mdb("einheit")

            End If
            ds_mdb.Close()

            c = rdr_mdb("gewerk")
            a = rdr_mdb("beschreibung")


            ' Same split of the description after its second backslash as in projekt_Load.
            d = InStr(a, "\", vbTextCompare)
            d = InStr(d + 1, a, "\", vbTextCompare)
            a = Mid(rdr_mdb("beschreibung"), 1, d)
            b = Mid(rdr_mdb("beschreibung"), d + 1)

            If a = "" Then
                a = b
                b = ""
            End If
            ListAuswahl.Rows.Add(rdr_mdb("parid"), c, a, b, rdr_mdb("wert"), eh, rdr_mdb("menge"), rdr_mdb("soll"))
        End While
        rdr_mdb.Close()

        If gewerk.Text = "Alle" Then
            sqlstr = "SELECT sum(soll) as sumsoll FROM [Projekt Arbeitszeit_Richtwerte] where projektid = ?"
        Else
            sqlstr = "SELECT sum(soll) as sumsoll  FROM [Projekt Arbeitszeit_Richtwerte] where projektid = ? and gewerk = ?"
        End If


        cmd_mdb = New OleDb.OleDbCommand(sqlstr, pro_mdb)
        cmd_mdb.Parameters.AddWithValue("?", CInt(eingang.projekte1.Text))
        If gewerk.Text <> "Alle" Then
            cmd_mdb.Parameters.AddWithValue("?", gewerk.Text)
        End If
        rdr_mdb = cmd_mdb.ExecuteReader

        If rdr_mdb.Read Then
            ListAuswahl.Rows.Add("", "", "", "", "", "", "", "")
            ListAuswahl.Rows.Add("", "", "", "", "", "", "Summe ", rdr_mdb("sumsoll"))
        Else

            ListAuswahl.Rows.Add("", "", "", "", "", "", "", "")
            ListAuswahl.Rows.Add("", "", "", "", "", "", "Summe ", "")
        End If
        rdr_mdb.Close()

        For d = 0 To ListAuswahl.Rows.Count - 1
            Dim row As DataGridViewRow = Me.ListAuswahl.Rows(d)
            row.Height = 50
        Next

        lesen = 0

    End Sub

    ''' <summary>
    ''' Closing raises projekt_FormClosed, which makes AR the active form again.
    ''' </summary>
    Private Sub ende_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ende.Click
        Me.Close()
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub
End Class
