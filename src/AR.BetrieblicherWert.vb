' Takes the selected entry of the AR form into the current project as a row of [Projekt
' Arbeitszeit_Richtwerte], then reloads the ListAuswahl grid for the current gewerk. Button3_Click
' works in a fixed order: it checks for an existing row, reads a unit and a value, cuts the
' description, inserts the row, and then writes einheit and wert onto the row with the highest
' parid in two updates. The connections, commands, readers and sqlstr are declared outside this
' method and reused at each step, so every new query replaces the previous reader. Option Compare
' Text makes the plain = comparisons and InStr calls without a compare argument case-insensitive.
Option Compare Text

Imports System.Data.OleDb

Partial Public Class AR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing when arid is empty. The branch depends on übernehmen.Enabled. When it is
    ''' enabled, the row is stored with typ 'I' and its description is built from tmp_suche.
    ''' Otherwise the row is stored with typ 'E' and the description is the tree path. Both branches
    ''' keep the same order of steps.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim langtext, tmp, einheit, wert, enr, einheitstr, gew, beschr As Object
        Dim cmd As OleDb.OleDbCommand
        Dim i As Object

        If arid.Text = "" Then Exit Sub

        ' From here on, any runtime error moves on to the next statement instead of ending the
        ' method. A failed read therefore leaves variables at their earlier values, and the Mid
        ' cuts further down rely on this.
        On Error Resume Next

        ' In the else branch this tree path is the stored description. If no node is selected, the
        ' error is skipped and langtext stays unset.
        langtext = TreeViewEx1.SelectedNode.FullPath
        ' Double spaces in the path are removed entirely, not reduced to one space.
        langtext = Replace(langtext, "  ", "", , , CompareMethod.Text)

        If übernehmen.Enabled = True Then
            sqlstr = "select * from tmp_suche where arid = ?"
            cmd_mdb = New OleDbCommand(sqlstr, con_mdb)
            cmd_mdb.Parameters.AddWithValue("@arid", arid.Text)
            rdr_mdb = cmd_mdb.ExecuteReader()
            If rdr_mdb.Read = True Then
                ' Joins text3 to text10 into one path. The separators after text6 lack the
                ' trailing space that the earlier ones have.
                langtext = rdr_mdb("text3") & " \ " & rdr_mdb("text4") & " \ " & rdr_mdb("text5") & " \ " & rdr_mdb("text6") & " \" & rdr_mdb("text7") & " \" & rdr_mdb("text8") & " \" & rdr_mdb("text9") & " \" & rdr_mdb("text10")


            End If
            langtext = Replace(langtext, "\\", "\", , , CompareMethod.Text)
            langtext = Replace(langtext, "<b>", "", , , CompareMethod.Text)
            langtext = Replace(langtext, "</b>", "", , , CompareMethod.Text)


            ' The duplicate check is limited to the current project (eingang.projekte1.Text) and
            ' to typ 'I'.
            sqlstr = "select *  from [Projekt Arbeitszeit_Richtwerte] where arid = ? and projektid = ? and typ = 'I'"
            cmd_mdb = New OleDbCommand(sqlstr, pro_mdb)
            cmd_mdb.Parameters.AddWithValue("@arid", arid.Text)
            cmd_mdb.Parameters.AddWithValue("@projektid", eingang.projekte1.Text)
            rdr_mdb = cmd_mdb.ExecuteReader()
            If rdr_mdb.Read = True Then
                tmp = MsgBox("Dieser Eintrag existiert bereits! Soll der Eintrag nochmal übernommen werden?", MsgBoxStyle.YesNo)
                ' Yes continues at weiter. Any other answer leaves without writing anything.
                If tmp = vbYes Then
                    GoTo weiter
                End If
                Exit Sub
            End If

weiter:
            ' einheit starts at 0, so a missing arbeitszeit_richtwerte row on con_mdb ends the
            ' method at the check below. The wert read here is replaced before it is used.
            einheit = 0
            sqlstr = "select * from arbeitszeit_richtwerte where arid = ?"
            cmd_mdb = New OleDbCommand(sqlstr, con_mdb)
            cmd_mdb.Parameters.AddWithValue("@arid", arid.Text)
            rdr_mdb = cmd_mdb.ExecuteReader()
            If rdr_mdb.Read = True Then
                einheit = rdr_mdb("einheit")
                wert = rdr_mdb("wert")
            End If

            If einheit = 0 Then
                MsgBox("Dieser Eintrag kann nicht übernommen werden!", MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' wert is reset so that only the customer value counts. With no row for this arid and
            ' aktbereich where lkz = 0, wert stays 0 and the method ends. Appending "" turns a
            ' Nothing aktbereich into an empty string.
            wert = 0

            sqlstr = "select * from arbeitszeit_richtwerte_kunde where  lkz = 0  and arid = ? and  typ = ?"
            kd_mdb = New OleDbCommand(sqlstr, pro_mdb)
            kd_mdb.Parameters.AddWithValue("@arid", arid.Text)
            kd_mdb.Parameters.AddWithValue("@typ", aktbereich & "")
            ds_mdb = kd_mdb.ExecuteReader()
            If ds_mdb.Read = True Then
                wert = ds_mdb("wert")

            End If

            If wert = 0 Then
                MsgBox("Dieser Eintrag kann nicht übernommen werden!", MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' rdr_mdb still holds the arbeitszeit_richtwerte row read above, so its einheit id
            ' selects the unit name. If no einheiten row matches, einheitstr keeps its earlier
            ' value.
            sqlstr = "SELECT * FROM einheiten where eid = " & rdr_mdb("einheit")
            cmd_mdb = New OleDbCommand(sqlstr, con_mdb)
            ds_mdb = cmd_mdb.ExecuteReader()
            If ds_mdb.Read = True Then
                einheitstr = ds_mdb("einheit")

            End If

            ' The catalogue text that follows the description is cut off, so only the path before
            ' the value and unit is stored. For example, wert 12.5 with unit "Std" gives the
            ' search text "12.50 Std", using the current culture's decimal separator. If that text
            ' is not found, i is 0 and Mid raises an error, which is skipped, so langtext stays
            ' whole.
            i = InStr(langtext, Trim(Format(wert, "###0.00")) & " " & Trim(einheitstr), CompareMethod.Text)
            langtext = Mid(langtext, 1, i - 1)


            sqlstr = "insert into [Projekt Arbeitszeit_Richtwerte] " & _
            "(projektid,arid,gewerk,beschreibung,typ) " & _
            "values (?,?,?,?,'I')"

            cmd = New OleDbCommand(sqlstr, pro_mdb)
            cmd.Parameters.AddWithValue("@projektid", eingang.projekte1.Text)
            cmd.Parameters.AddWithValue("@arid", arid.Text)
            cmd.Parameters.AddWithValue("@gewerk", gewerk.Text)
            ' A space is appended to the stored description.
            cmd.Parameters.AddWithValue("@beschreibung", langtext & " ")
            ' A failed insert ends here, so no existing row is taken for the new one below.
            If cmd.ExecuteNonQuery() <> 1 Then MsgBox("Dieser Eintrag kann nicht übernommen werden!", MsgBoxStyle.OkOnly) : Exit Sub
            ' The highest parid in the whole table, not filtered by project, is taken as the id of
            ' the row just inserted.
            sqlstr = "select max(parid) as nr from [Projekt Arbeitszeit_Richtwerte]  "
            cmd_mdb = New OleDbCommand(sqlstr, pro_mdb)
            rdr_mdb = cmd_mdb.ExecuteReader()
            If rdr_mdb.Read = True Then
                enr = rdr_mdb("nr")
            End If

            ' einheit and wert are read again with the same two queries as before the insert. The
            ' later one, from the customer table, decides wert whenever it finds a row.
            sqlstr = "select * from arbeitszeit_richtwerte where arid = ?"
            cmd_mdb = New OleDbCommand(sqlstr, con_mdb)
            cmd_mdb.Parameters.AddWithValue("@arid", arid.Text)
            rdr_mdb = cmd_mdb.ExecuteReader()
            If rdr_mdb.Read = True Then
                einheit = rdr_mdb("einheit")
                wert = rdr_mdb("wert")
            End If

            sqlstr = "select * from arbeitszeit_richtwerte_kunde where  lkz = 0  and arid = ? and  typ = ?"
            kd_mdb = New OleDbCommand(sqlstr, pro_mdb)
            kd_mdb.Parameters.AddWithValue("@arid", arid.Text)
            kd_mdb.Parameters.AddWithValue("@typ", aktbereich & "")
            ds_mdb = kd_mdb.ExecuteReader()
            If ds_mdb.Read = True Then
                wert = ds_mdb("wert")
            End If

            ' einheit and wert are written in two separate updates keyed by enr. wert goes in
            ' quoted, in its default string form for the current culture.
            sqlstr = "update [Projekt Arbeitszeit_Richtwerte] " & _
                    "set einheit = " & einheit & _
                    " where parid = " & enr
            cmd = New OleDbCommand(sqlstr, pro_mdb)

            cmd.ExecuteNonQuery()

            sqlstr = "update [Projekt Arbeitszeit_Richtwerte] " & _
            "set wert = '" & wert & "'" & _
            " where parid = " & enr
            cmd = New OleDbCommand(sqlstr, pro_mdb)

            cmd.ExecuteNonQuery()


            ' lesen is 1 while the grid is rebuilt and set back to 0 once the rows and heights are
            ' done.
            lesen = 1
            ListAuswahl.Rows.Clear()
            For i = 1 To ListAuswahl.Rows.Count
                ListAuswahl.Rows.Remove(i)
            Next

            ' Reloads the rows of the current project and gewerk, of both typ values, sorted by
            ' beschreibung.
            sqlstr = "SELECT * FROM [Projekt Arbeitszeit_Richtwerte] where projektid = ? and gewerk = ? ORDER BY Gewerk, beschreibung"

            cmd_mdb = New OleDbCommand(sqlstr, pro_mdb)
            cmd_mdb.Parameters.AddWithValue("@projektid", eingang.projekte1.Text)
            cmd_mdb.Parameters.AddWithValue("@gewerk", gewerk.Text)
            rdr_mdb = cmd_mdb.ExecuteReader()

            While rdr_mdb.Read = True

                ' Looks up the unit name for each row on con_mdb while rdr_mdb stays open on
                ' pro_mdb. If there is no match, the grid shows the unit name from the previous
                ' row.
                sqlstr = "SELECT * FROM einheiten where eid = " & rdr_mdb("einheit")
                cmd_mdb = New OleDbCommand(sqlstr, con_mdb)
                ds_mdb = cmd_mdb.ExecuteReader()
                If ds_mdb.Read = True Then
                    einheitstr = ds_mdb("einheit")
                End If

                gew = rdr_mdb("gewerk")
                beschr = rdr_mdb("beschreibung")
                ' Splits after the second backslash. For "A \ B \ C", i becomes 3 and then 7, so
                ' beschr is "A \ B \" and tmp is " C". With one backslash or none, the second
                ' InStr gives 0, beschr becomes "" and the whole text moves into beschr.
                i = InStr(beschr, "\")
                i = InStr(i + 1, beschr, "\")
                beschr = Mid(rdr_mdb("beschreibung"), 1, i)
                tmp = Mid(rdr_mdb("beschreibung"), i + 1)
                If beschr = "" Then
                    beschr = tmp
                    tmp = ""
                End If

                ' Grid columns in order: parid, gewerk, path part, remainder, wert, unit name,
                ' menge, soll.
                ListAuswahl.Rows.Add(rdr_mdb("parid"), gew, beschr, tmp, rdr_mdb("wert"), einheitstr, rdr_mdb("menge"), rdr_mdb("soll"))

            End While
            ' Each loaded row is set to a height of 50.
            For i = 0 To ListAuswahl.Rows.Count - 1
                ListAuswahl.Rows(i).Height = 50

            Next
            lesen = 0

        Else
            ' Unlike the internal branch, this check does not filter by project. It finds typ 'E'
            ' rows for arid in any project.
            sqlstr = "select *  from [Projekt Arbeitszeit_Richtwerte] where arid = ? and typ = 'E'"
            cmd_mdb = New OleDbCommand(sqlstr, pro_mdb)
            cmd_mdb.Parameters.AddWithValue("@arid", arid.Text)
            rdr_mdb = cmd_mdb.ExecuteReader()
            If rdr_mdb.Read = True Then
                tmp = MsgBox("Dieser Eintrag existiert bereits! Soll der Eintrag nochmal übernommen werden?", MsgBoxStyle.YesNo)
                If tmp = vbYes Then
                    GoTo weiter1
                End If
                Exit Sub
            End If

weiter1:
            einheit = 0
            ' Here the unit and value come from arbeitszeit_richtwerte on pro_mdb, filtered by typ
            ' = aktbereich, rather than from con_mdb.
            sqlstr = "select * from arbeitszeit_richtwerte where arid = ? and typ = ?"
            cmd_mdb = New OleDbCommand(sqlstr, pro_mdb)
            cmd_mdb.Parameters.AddWithValue("@arid", arid.Text)
            cmd_mdb.Parameters.AddWithValue("@typ", aktbereich & "")
            rdr_mdb = cmd_mdb.ExecuteReader()
            If rdr_mdb.Read = True Then
                einheit = rdr_mdb("einheit")
                wert = rdr_mdb("wert")
            End If

            If einheit = 0 Then
                MsgBox("Dieser Eintrag kann nicht übernommen werden!", MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            wert = 0
            ' The value check reads the same table again with lkz = 0 added, not a customer table.
            ' No match leaves wert at 0 and ends the method.
            sqlstr = "select * from arbeitszeit_richtwerte where  lkz = 0  and arid = ? and typ = ?"
            kd_mdb = New OleDbCommand(sqlstr, pro_mdb)
            kd_mdb.Parameters.AddWithValue("@arid", arid.Text)
            kd_mdb.Parameters.AddWithValue("@typ", aktbereich & "")
            ds_mdb = kd_mdb.ExecuteReader()
            If ds_mdb.Read = True Then
                wert = ds_mdb("wert")
            End If

            If wert = 0 Then
                MsgBox("Dieser Eintrag kann nicht übernommen werden!", MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' rdr_mdb is still the reader from the einheit query above, so its unit id is used
            ' here.
            sqlstr = "SELECT * FROM einheiten where eid = " & rdr_mdb("einheit")
            cmd_mdb = New OleDbCommand(sqlstr, con_mdb)
            ds_mdb = cmd_mdb.ExecuteReader()
            If ds_mdb.Read = True Then
                einheitstr = ds_mdb("einheit")

            End If

            ' Cuts langtext in the same way as the internal branch. Without a match, the error is
            ' skipped and langtext stays whole.
            i = InStr(langtext, Trim(Format(wert, "###0.00")) & " " & Trim(einheitstr), CompareMethod.Text)
            langtext = Mid(langtext, 1, i - 1)

            sqlstr = "insert into [Projekt Arbeitszeit_Richtwerte] " & _
            "(projektid,arid,gewerk,beschreibung,typ) " & _
            "values (?,?,?,?,'E')"

            cmd = New OleDbCommand(sqlstr, pro_mdb)
            cmd.Parameters.AddWithValue("@projektid", eingang.projekte1.Text)
            cmd.Parameters.AddWithValue("@arid", arid.Text)
            cmd.Parameters.AddWithValue("@gewerk", gewerk.Text)
            cmd.Parameters.AddWithValue("@beschreibung", langtext & " ")
            ' A failed insert ends here, so no existing row is taken for the new one below.
            If cmd.ExecuteNonQuery() <> 1 Then MsgBox("Dieser Eintrag kann nicht übernommen werden!", MsgBoxStyle.OkOnly) : Exit Sub

            ' As in the internal branch, the highest parid over all projects is treated as the new
            ' row.
            sqlstr = "select max(parid) as nr from [Projekt Arbeitszeit_Richtwerte]  "
            cmd_mdb = New OleDbCommand(sqlstr, pro_mdb)
            rdr_mdb = cmd_mdb.ExecuteReader()
            If rdr_mdb.Read = True Then
                enr = rdr_mdb("nr")
            End If

            ' The repeated reads pick up the same einheit and wert that passed the checks, unless
            ' the table changed between the queries.
            sqlstr = "select * from arbeitszeit_richtwerte where arid = ? and typ = ?"
            cmd_mdb = New OleDbCommand(sqlstr, pro_mdb)
            cmd_mdb.Parameters.AddWithValue("@arid", arid.Text)
            cmd_mdb.Parameters.AddWithValue("@typ", aktbereich & "")
            rdr_mdb = cmd_mdb.ExecuteReader()
            If rdr_mdb.Read = True Then
                einheit = rdr_mdb("einheit")
                wert = rdr_mdb("wert")
            End If

            sqlstr = "select * from arbeitszeit_richtwerte where  lkz = 0  and arid = ? and typ = ?"
            kd_mdb = New OleDbCommand(sqlstr, pro_mdb)
            kd_mdb.Parameters.AddWithValue("@arid", arid.Text)
            kd_mdb.Parameters.AddWithValue("@typ", aktbereich & "")
            ds_mdb = kd_mdb.ExecuteReader()
            If ds_mdb.Read = True Then
                wert = ds_mdb("wert")
            End If
            ' Writes einheit and then wert onto row enr in the same way as the internal branch.
            sqlstr = "update [Projekt Arbeitszeit_Richtwerte] " & _
                    "set einheit = " & einheit & _
                    " where parid = " & enr

            cmd = New OleDbCommand(sqlstr, pro_mdb)

            cmd.ExecuteNonQuery()


            sqlstr = "update [Projekt Arbeitszeit_Richtwerte] " & _
            "set wert = '" & wert & "'" & _
            " where parid = " & enr
            cmd = New OleDbCommand(sqlstr, pro_mdb)
            cmd.ExecuteNonQuery()


            lesen = 1
            ListAuswahl.Rows.Clear()
            For i = 1 To ListAuswahl.Rows.Count
                ListAuswahl.Rows.Remove(i)
            Next


            ' The reload shows both typ values for the project and gewerk, so entries of the
            ' internal branch appear here as well.
            sqlstr = "SELECT * FROM [Projekt Arbeitszeit_Richtwerte] where projektid = ? and gewerk = ? ORDER BY Gewerk, beschreibung"

            cmd_mdb = New OleDbCommand(sqlstr, pro_mdb)
            cmd_mdb.Parameters.AddWithValue("@projektid", eingang.projekte1.Text)
            cmd_mdb.Parameters.AddWithValue("@gewerk", gewerk.Text)
            rdr_mdb = cmd_mdb.ExecuteReader()

            While rdr_mdb.Read = True

                sqlstr = "SELECT * FROM einheiten where eid = " & rdr_mdb("einheit")
                cmd_mdb = New OleDbCommand(sqlstr, con_mdb)
                ds_mdb = cmd_mdb.ExecuteReader()
                If ds_mdb.Read = True Then
                    einheitstr = ds_mdb("einheit")
                End If

                gew = rdr_mdb("gewerk")
                beschr = rdr_mdb("beschreibung")
                ' The same split as in the internal branch: text up to the second backslash, then
                ' the rest, or the whole text when there are fewer than two backslashes.
                i = InStr(beschr, "\")
                i = InStr(i + 1, beschr, "\")
                beschr = Mid(rdr_mdb("beschreibung"), 1, i)
                tmp = Mid(rdr_mdb("beschreibung"), i + 1)
                If beschr = "" Then
                    beschr = tmp
                    tmp = ""
                End If

                ListAuswahl.Rows.Add(rdr_mdb("parid"), gew, beschr, tmp, rdr_mdb("wert"), einheitstr, rdr_mdb("menge"), rdr_mdb("soll"))

            End While
            For i = 0 To ListAuswahl.Rows.Count - 1
                ListAuswahl.Rows(i).Height = 50

            Next

            lesen = 0

        End If


    End Sub

    Private Sub MenuStrip1_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)

    End Sub

    ''' <summary>
    ''' Each click on the tree calls suche_index and then repaints the tree.
    ''' </summary>
    Private Sub TreeViewEx1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TreeViewEx1.Click
        suche_index()
        TreeViewEx1.Refresh()

    End Sub
    ''' <summary>
    ''' eingang.CreateProjektabfrage runs to completion before bericht opens as a modal dialog, and
    ''' the handler returns only when that dialog closes.
    ''' </summary>
    Private Sub LeistungsscheinDruckenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        eingang.CreateProjektabfrage() 'Projektabfrage starten
        bericht.ShowDialog()

    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


End Class
