' Handles edits and button clicks on a form of labour-time guide values. Editing the quantity in
' ListAuswahl multiplies it by the row's guide value and writes both the quantity and the result
' ("soll") to the project database, then reloads the grid for the current project and trade. The
' shared flag lesen mutes that handler while the grid is refilled. The wert button asks for a
' company value and deletes, updates or inserts the matching customer record, then rebuilds both
' tree views. The font selector resizes the tree font and moves two labels to fit it.
Option Compare Text
Imports System.Data.OleDb
Partial Public Class AR
    Inherits System.Windows.Forms.Form

    Private Sub ListAuswahl_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ListAuswahl.CellValueChanged

        'Menge / Soll
        If lesen = 1 Then Exit Sub
        If nach_der_eingabe(ListAuswahl, e, AddressOf ListAuswahl_CellValueChanged) Then Exit Sub
        ' From here any failing statement is skipped and the next one runs, so a failed update
        ' still reaches the reload and lesen is still reset to 0 at the end.
        On Error Resume Next

        Dim un
        Dim besch
        Dim best_mdb As OleDbCommand
        Dim einh As Object


        Dim end_bistr As Object = ListAuswahl.CurrentCell.RowIndex
        Select Case end_bistr
            Case 0
            Case Nothing
                Exit Sub
        End Select
        With ListAuswahl.Rows.Item(end_bistr)
            ' The columns follow the order the reload below adds them: 0 parid, 4 wert, 6 menge, 7
            ' soll.
            Dim std = .Cells(4).Value
            Dim menge = .Cells(6).Value


            Dim parid = .Cells(0).Value
            ' Mono hands an edited cell back as a number, which cannot be compared with "". An
            ' emptied cell counts as 0, before the product is formed.
            If CStr(menge) = "" Then menge = 0
            ' Only a number is stored; other input leaves the entry as it was.
            If Not IsNumeric(menge) Then MsgBox("Der Wert ist nicht zulässig") : GoTo neu_lesen
            ' For example, wert 1.5 and quantity 4 give soll 6.
            Dim m_s = std * menge
            ' The two updates are keyed only on parid. soll is written before menge, and both go
            ' in as strings formed by CStr under the current culture.
            sqlstr = "update [Projekt Arbeitszeit_Richtwerte] set soll = ? where parid = ?"

            best_mdb = New OleDbCommand(sqlstr, pro_mdb)
            best_mdb.Parameters.AddWithValue("?", CStr(m_s))
            best_mdb.Parameters.AddWithValue("?", parid)
            best_mdb.ExecuteNonQuery()

            sqlstr = "update [Projekt Arbeitszeit_Richtwerte] set menge = ? where parid = ?"

            best_mdb = New OleDbCommand(sqlstr, pro_mdb)
            best_mdb.Parameters.AddWithValue("?", CStr(menge))
            best_mdb.Parameters.AddWithValue("?", parid)
            best_mdb.ExecuteNonQuery()

' Both a saved value and rejected input land here, so the grid is always redrawn from the database
' and a rejected entry disappears.
neu_lesen:
            ' While lesen is 1 this handler returns at once, so cell changes raised during the
            ' refill are not treated as user edits.
            lesen = 1

            ListAuswahl.Rows.Clear()
            For end_bistr = 1 To ListAuswahl.Rows.Count
                ListAuswahl.Rows.Remove(end_bistr)
            Next
            ' Only rows of the open project (eingang.projekte1, read as a number) and of the
            ' selected trade are loaded.
            sqlstr = "SELECT * FROM [Projekt Arbeitszeit_Richtwerte] where projektid = ? and gewerk = ? ORDER BY Gewerk, beschreibung"
            cmd_mdb = New OleDbCommand(sqlstr, pro_mdb)
            cmd_mdb.Parameters.AddWithValue("?", CDbl(eingang.projekte1.Text))
            cmd_mdb.Parameters.AddWithValue("?", gewerk.Text)
            rdr_mdb = cmd_mdb.ExecuteReader
            Do While rdr_mdb.Read
                sqlstr = "SELECT * FROM einheiten where eid = ?"
                ' Unit names come from the table einheiten over con_mdb, a different connection
                ' from the guide values. There is one lookup per row, keyed by the row's einheit.
                cmd_mdb = New OleDbCommand(sqlstr, con_mdb)
                cmd_mdb.Parameters.AddWithValue("?", rdr_mdb("einheit"))
                ds_mdb = cmd_mdb.ExecuteReader
                ' einh is declared outside the loop, so it is emptied for each row: a row whose unit
                ' has no match shows none.
                einh = Nothing
                If ds_mdb.Read Then
                    einh = ds_mdb("einheit")
                End If
                ds_mdb.Close()
                Dim gew = rdr_mdb("gewerk")
                besch = rdr_mdb("beschreibung")
                ' The description is split after its second backslash: "A\B\C" gives "A\B\" for
                ' the text column and "C" for the column after it. With fewer than two
                ' backslashes the split point is 0, so the whole text goes to the text column and
                ' the column after it stays empty.
                end_bistr = InStr(besch, "\")
                end_bistr = InStr(end_bistr + 1, besch, "\")

                besch = Mid(rdr_mdb("beschreibung"), 1, end_bistr)

                un = Mid(rdr_mdb("beschreibung"), end_bistr + 1)
                If besch = "" Then
                    besch = un
                    un = ""
                End If
                ListAuswahl.Rows.Add(rdr_mdb("parid"), gew, besch, un, rdr_mdb("wert"), einh, rdr_mdb("menge"), rdr_mdb("soll"))

            Loop
            rdr_mdb.Close()
            For end_bistr = 0 To ListAuswahl.Rows.Count - 1
                With ListAuswahl.Rows(end_bistr)
                    .Height = 50
                End With
            Next end_bistr

            ' The handler reacts to user edits again.
            lesen = 0
        End With
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        BRARAVO.goto_projekt()
    End Sub

    Private Sub Schriftgröße_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Schriftgröße.Click

    End Sub

    ''' <summary>
    ''' schrift.Text is read as a point size. Label8 starts 720 right of Label6 when the tree is
    ''' narrower than 970, else 800, and gets 100, 170 or 220 more for sizes 11, 12 or 14. For
    ''' example, width 1000 and size 12 put Label8 at Label6.Left + 970 and Label9 at + 1090.
    ''' </summary>
    Private Sub schrift_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles schrift.SelectedIndexChanged
        Me.TreeViewEx1.Font = New System.Drawing.Font("Lucida Console", CSng(schrift.Text))
        Me.TreeViewEx1.Refresh()
        If Me.TreeViewEx1.Width < 970 Then
            Me.Label8.Left = Me.Label6.Left + 720
        Else
            Me.Label8.Left = Me.Label6.Left + 800
        End If

        Select Case schrift.Text
            Case "11"
                Me.Label8.Left = Me.Label8.Left + 100
            Case "12"
                Me.Label8.Left = Me.Label8.Left + 170
            Case "14"
                Me.Label8.Left = Me.Label8.Left + 220
        End Select
        Me.Label9.Left = Me.Label8.Left + 120
    End Sub

    Private Sub wert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wert.Click

        Dim best_mdb As OleDbCommand
        Dim akrw1
        ' The current t_index text is kept before the trees are cleared, so anzeige_ds can show
        ' the same entry again after the rebuild.
        akrw1 = t_index.Text

        ' The customer value is looked up by arid and the current area. A null aktbereich is
        ' matched as "".
        sqlstr = "select * from arbeitszeit_richtwerte_kunde where  lkz = 0  and arid = ? and  typ = ?"
        kd_mdb = New OleDbCommand(sqlstr, pro_mdb)
        kd_mdb.Parameters.AddWithValue("?", CDbl(arid.Text))
        kd_mdb.Parameters.AddWithValue("?", If(aktbereich, ""))
        ds_mdb = kd_mdb.ExecuteReader
        Dim EineMeldung As String = "Bitte geben Sie Ihren Betrieblichen Wert ein!"
        Dim EinTitel As String = "Betrieblichen Wert ändern"
        Dim EinDefault As String
        If ds_mdb.Read Then
            ' The stored value in the second column of the found record is offered as the default
            ' in the input box.
            EinDefault = ds_mdb(1)
        Else
            EinDefault = ""
        End If
        ds_mdb.Close()
        Dim vari As Object = InputBox(EineMeldung, EinTitel, EinDefault)
        ' An empty answer, which InputBox also returns on Cancel, removes the customer value. The
        ' delete filters only on arid and typ, not on lkz.
        If vari = "" Then
            sqlstr = "select * from arbeitszeit_richtwerte_kunde where  lkz = 0  and arid = ? and  typ = ?"
            kd_mdb = New OleDbCommand(sqlstr, pro_mdb)
            kd_mdb.Parameters.AddWithValue("?", CDbl(arid.Text))
            kd_mdb.Parameters.AddWithValue("?", If(aktbereich, ""))
            ds_mdb = kd_mdb.ExecuteReader
            If ds_mdb.Read Then
                sqlstr = "delete from  [arbeitszeit_richtwerte_kunde]  where arid = ? and  typ = ?"
                best_mdb = New OleDbCommand(sqlstr, pro_mdb)
                best_mdb.Parameters.AddWithValue("?", CDbl(arid.Text))
                best_mdb.Parameters.AddWithValue("?", If(aktbereich, ""))
                best_mdb.ExecuteNonQuery()
            End If
            ds_mdb.Close()
        Else
            If IsNumeric(vari) Then
                sqlstr = "select * from arbeitszeit_richtwerte_kunde where  lkz = 0  and arid = ? and  typ = ?"
                kd_mdb = New OleDbCommand(sqlstr, pro_mdb)
                kd_mdb.Parameters.AddWithValue("?", CDbl(arid.Text))
                kd_mdb.Parameters.AddWithValue("?", If(aktbereich, ""))
                ds_mdb = kd_mdb.ExecuteReader
                ' An existing record is updated in place. Otherwise a new one is inserted with
                ' only wert, arid and typ set.
                If ds_mdb.Read Then
                    sqlstr = "update [arbeitszeit_richtwerte_kunde] set wert = ? where arid = ? and  typ = ?"
                    best_mdb = New OleDbCommand(sqlstr, pro_mdb)
                    best_mdb.Parameters.AddWithValue("?", CStr(vari))
                    best_mdb.Parameters.AddWithValue("?", CDbl(arid.Text))
                    best_mdb.Parameters.AddWithValue("?", If(aktbereich, ""))
                    best_mdb.ExecuteNonQuery()

                Else
                    sqlstr = "insert into [arbeitszeit_richtwerte_kunde] (wert,arid,typ) values (?,?,?)"
                    best_mdb = New OleDbCommand(sqlstr, pro_mdb)
                    best_mdb.Parameters.AddWithValue("?", CStr(vari))
                    best_mdb.Parameters.AddWithValue("?", CDbl(arid.Text))
                    best_mdb.Parameters.AddWithValue("?", If(aktbereich, ""))
                    best_mdb.ExecuteNonQuery()
                End If
                ds_mdb.Close()

            Else
                ' Non-numeric input stores nothing, but the trees below are still rebuilt.
                MsgBox("Der Wert ist nicht zulässig")
            End If
        End If
        TreeViewEx1.Nodes.Clear()
        TreeViewEx2.Nodes.Clear()
        TreeViewEx1.Refresh()
        TreeViewEx2.Refresh()

        ' TreeViewEx1 is hidden while baum_lesen refills it and shown again before anzeige_ds
        ' restores the saved entry.
        Me.TreeViewEx1.Visible = False
        baum_lesen()
        Me.TreeViewEx1.Visible = True
        anzeige_ds(akrw1)

        Me.TreeViewEx1.Refresh()

    End Sub

End Class
