Option Compare Text

Public Class eingang

    Private Sub eingang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The databases lie in the program folder.
        datapath = Application.StartupPath
        path = Application.StartupPath
        promdb = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source='" & path & "\PROJDATA.mdb'"
        pro_mdb = New OleDbConnection(promdb)
        pro_mdb.Open()
        ' AR scales its heights by dpix / 100.
        dpix = Me.CreateGraphics().DpiX / 96 * 100
        ' BRARAVO's Load has chosen the Hochbau database.
        aktbereich = "Hochbau"
        projekte_lesen()
    End Sub

    ''' <summary>
    ''' projekte gets the names and projekte1 the Interne_Nr in the same order, so an equal index
    ''' pairs a project name with its id.
    ''' </summary>
    Sub projekte_lesen()
        projekte.Items.Clear()
        projekte1.Items.Clear()
        sqlstr = "SELECT Projektname, Interne_Nr FROM Projekthead ORDER BY Projektname"
        cmd_mdb = New OleDbCommand(sqlstr, pro_mdb)
        rdr_mdb = cmd_mdb.ExecuteReader()
        While rdr_mdb.Read()
            projekte.Items.Add(rdr_mdb.Item(0))
            projekte1.Items.Add(rdr_mdb.Item(1))
        End While
    End Sub

    Private Sub projekte_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles projekte.SelectedIndexChanged
        projekte1.SelectedIndex = projekte.SelectedIndex
        projektname.Text = projekte.Text
    End Sub

    Private Sub neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles neu.Click
        Dim nr As Object
        If Trim(projektname.Text) = "" Then
            MsgBox("Bitte geben Sie einen Projektnamen ein!")
            Exit Sub
        End If
        sqlstr = "insert into Projekthead (Projektname) values (?)"
        cmd_mdb = New OleDbCommand(sqlstr, pro_mdb)
        cmd_mdb.Parameters.AddWithValue("?", projektname.Text)
        cmd_mdb.ExecuteNonQuery()

        sqlstr = "select max(Interne_Nr) as nr from Projekthead"
        cmd_mdb = New OleDbCommand(sqlstr, pro_mdb)
        rdr_mdb = cmd_mdb.ExecuteReader()
        If rdr_mdb.Read() Then
            nr = rdr_mdb("nr")
        End If
        projekte_lesen()
        projekte.SelectedIndex = projekte1.Items.IndexOf(nr)
    End Sub

    Private Sub oeffnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles oeffnen.Click
        If projekte1.Text = "" Then
            MsgBox("Bitte wählen Sie ein Projekt aus!")
            Exit Sub
        End If
        CreateLinkedJetTable()
        BRARAVO.LeistungsscheinDruckenToolStripMenuItem.Enabled = True
        ' eingang stays loaded: the other forms read projekte1 and projektname.
        Me.Hide()
        BRARAVO.goto_ar()
    End Sub

    ''' <summary>
    ''' lizenz is "voll" when the key file BRARAVO.liz names the current trade, else "demo".
    ''' </summary>
    Sub check_liz()
        Dim zeile As String
        lizenz = "demo"
        If Not IO.File.Exists(datapath & "\BRARAVO.liz") Then Exit Sub
        zeile = IO.File.ReadAllLines(datapath & "\BRARAVO.liz")(0)
        If EnCrypt(zeile) = aktbereich Then
            lizenz = "voll"
        End If
    End Sub

    ''' <summary>
    ''' (Re)links in BELLADEX_PROGEDIT.mdb the current trade's tables and the project's own
    ''' structures (as arbeitszeit_richtwerte1), which the tree queries join with TMP_BAUM.
    ''' </summary>
    Sub CreateLinkedJetTable()
        Dim ziel = datapath & "\BELLADEX_PROGEDIT.mdb"
        tabelle_verknuepfen(ziel, "arbeitszeit_richtwerte", datapath & "\" & aktuellemdb, "arbeitszeit_richtwerte")
        tabelle_verknuepfen(ziel, "Einheiten", datapath & "\" & aktuellemdb, "Einheiten")
        tabelle_verknuepfen(ziel, "tmp_suche", datapath & "\" & aktuellemdb, "tmp_suche")
        tabelle_verknuepfen(ziel, "arbeitszeit_richtwerte1", datapath & "\PROJDATA.mdb", "arbeitszeit_richtwerte")
    End Sub

    Private Sub tabelle_verknuepfen(ByVal ziel As String, ByVal name As String, ByVal quelle As String, ByVal tabelle As String)
        Dim cat As New ADOX.Catalog
        Dim tbl As New ADOX.Table
        cat.ActiveConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source='" & ziel & "'"
        ' An old link of that name is replaced; there is none the first time.
        Try
            cat.Tables.Delete(name)
        Catch
        End Try
        tbl.Name = name
        tbl.ParentCatalog = cat
        tbl.Properties("Jet OLEDB:Link Datasource").Value = quelle
        tbl.Properties("Jet OLEDB:Remote Table Name").Value = tabelle
        tbl.Properties("Jet OLEDB:Create Link").Value = True
        cat.Tables.Append(tbl)
    End Sub

    ''' <summary>
    ''' (Re)creates in PROJDATA.mdb the saved query Projektabfrage, from which the service sheet
    ''' reads a project's head and entries, with the columns of PROJDATADataSet's Projekte; the
    ''' unit texts come from the current trade's Einheiten, linked for it.
    ''' </summary>
    Sub CreateProjektabfrage()
        Dim con As OleDbConnection
        Dim cmd As OleDbCommand
        tabelle_verknuepfen(datapath & "\PROJDATA.mdb", "Einheiten", datapath & "\" & aktuellemdb, "Einheiten")
        con = New OleDbConnection(promdb)
        con.Open()
        ' An old query of that name is replaced; there is none the first time.
        Try
            cmd = New OleDbCommand("DROP VIEW Projektabfrage", con)
            cmd.ExecuteNonQuery()
        Catch
        End Try
        sqlstr = "CREATE VIEW Projektabfrage AS SELECT Projekthead.Projektname, Projekthead.Leistungsschein_Nr, " & _
            "Projekthead.Leistungsvereinbarung, Projekthead.Leistungsv_Datum, Projekthead.Leistungsgruppe, Projekthead.Baustelle, " & _
            "Projekthead.Interne_Nr, [Projekt Arbeitszeit_Richtwerte].PARID, [Projekt Arbeitszeit_Richtwerte].ARID, " & _
            "[Projekt Arbeitszeit_Richtwerte].Wert, [Projekt Arbeitszeit_Richtwerte].Menge, [Projekt Arbeitszeit_Richtwerte].Beschreibung, " & _
            "[Projekt Arbeitszeit_Richtwerte].Projektid, [Projekt Arbeitszeit_Richtwerte].Gewerk, " & _
            "[Projekt Arbeitszeit_Richtwerte].Einheit AS [Projekt Arbeitszeit_Richtwerte_Einheit], [Projekt Arbeitszeit_Richtwerte].soll, " & _
            "Einheiten.Einheit AS Einheiten_Einheit, Null AS FNAME " & _
            "FROM Projekthead INNER JOIN ([Projekt Arbeitszeit_Richtwerte] LEFT JOIN Einheiten ON [Projekt Arbeitszeit_Richtwerte].Einheit = Einheiten.EID) " & _
            "ON Projekthead.Interne_Nr = [Projekt Arbeitszeit_Richtwerte].Projektid"
        cmd = New OleDbCommand(sqlstr, con)
        cmd.ExecuteNonQuery()
        con.Close()
        ' pro_mdb is opened anew, so that it sees the link and the query.
        pro_mdb = New OleDbConnection(promdb)
        pro_mdb.Open()
    End Sub

End Class
