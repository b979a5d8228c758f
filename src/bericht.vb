Option Compare Text

''' <summary>
''' The service sheet ("Leistungsschein") of the open project. It stands in for the report
''' renderer, which cannot be had here: the plainest form that fills PROJDATADataSet's Projekte
''' from the saved query Projektabfrage and shows the head, the entries and the sum of Soll.
''' </summary>
Public Class bericht

    Private daten As New PROJDATADataSet

    ''' <summary>Each time the sheet is shown, it reads the open project anew.</summary>
    Private Sub bericht_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        Dim zeile As PROJDATADataSet.ProjekteRow
        If Not Me.Visible Then
            Exit Sub
        End If
        daten.Projekte.Clear()
        sqlstr = "select * from Projektabfrage where Projektid = ? order by Gewerk, Beschreibung"
        cmd_mdb = New OleDbCommand(sqlstr, pro_mdb)
        cmd_mdb.Parameters.AddWithValue("?", eingang.projekte1.Text)
        rdr_mdb = cmd_mdb.ExecuteReader()
        While rdr_mdb.Read()
            zeile = daten.Projekte.NewProjekteRow()
            For i = 0 To rdr_mdb.FieldCount - 1
                If Not IsDBNull(rdr_mdb(i)) Then
                    zeile(rdr_mdb.GetName(i)) = rdr_mdb(i)
                End If
            Next
            daten.Projekte.AddProjekteRow(zeile)
        End While
        ListAuswahl.DataSource = daten.Projekte

        kopf.Text = ""
        If daten.Projekte.Count > 0 Then
            zeile = daten.Projekte(0)
            kopf.Text = "Projekt: " & zeile("Projektname") & vbCrLf & _
                "Leistungsschein-Nr.: " & zeile("Leistungsschein_Nr") & vbCrLf & _
                "Leistungsvereinbarung: " & zeile("Leistungsvereinbarung") & vbCrLf & _
                "vom: " & Format(zeile("Leistungsv_Datum"), "dd.MM.yyyy") & vbCrLf & _
                "Leistungsgruppe: " & zeile("Leistungsgruppe") & vbCrLf & _
                "Baustelle: " & zeile("Baustelle")
        End If
        summe.Text = "Summe Soll: " & Format(daten.Projekte.Compute("Sum(soll)", ""), "###0.00")
    End Sub

    Private Sub ende_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ende.Click
        Me.Close()
    End Sub

End Class
