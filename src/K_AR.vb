Option Compare Text

''' <summary>
''' The user's own structure below an external 2. Untergruppe (the one chosen in AR): its tree, and
''' entries added below the selected one or removed.
''' </summary>
Public Class K_AR

    Private Sub K_AR_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' PaintTreeNode writes the selected node's path to this form while aktformname is not "AR".
        aktformname = "K_AR"
        aktform = "kar"
    End Sub

    Private Sub K_AR_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' AR, from which this form was opened, is active again; Mono raises no Activated for it.
        aktformname = "AR"
        aktform = "ar"
    End Sub

    Private Sub K_AR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Eigene Struktur    " & AR.untergruppe2.Text
        ' einheit gets the unit names and einheit1 the EIDs in the same order.
        sqlstr = "select * from einheiten order by einheit"
        cmd_mdb = New OleDbCommand(sqlstr, con_mdb)
        rdr_mdb = cmd_mdb.ExecuteReader()
        While rdr_mdb.Read()
            einheit.Items.Add(rdr_mdb("einheit"))
            einheit1.Items.Add(rdr_mdb("eid"))
        End While
        baum_neu()
    End Sub

    Sub baum_neu()
        arid.Text = ""
        TreeViewEx1.Nodes.Clear()
        TreeViewEx2.Nodes.Clear()
        baum.k_baum_lesen()
        TreeViewEx1.ExpandAll()
    End Sub

    ''' <summary>
    ''' t_index holds the selected node's index path, e.g. "0/2/1/"; the node at that path in
    ''' TreeViewEx2 holds the entry's id.
    ''' </summary>
    Sub suche_index()
        Dim knoten As TreeNodeCollection = TreeViewEx2.Nodes
        Dim k As TreeNode = Nothing
        For Each teil In t_index.Text.Split(New Char() {"/"c}, StringSplitOptions.RemoveEmptyEntries)
            k = knoten(CInt(teil))
            knoten = k.Nodes
        Next
        If k IsNot Nothing Then
            arid.Text = k.Text
        End If
    End Sub

    Private Sub einheit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles einheit.SelectedIndexChanged
        einheit1.SelectedIndex = einheit.SelectedIndex
    End Sub

    ''' <summary>Adds the entry typed in below the selected one, after its last sibling.</summary>
    Private Sub hinzufuegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hinzufuegen.Click
        Dim pos As Object = 0
        If arid.Text = "" Or Trim(beschreibung.Text) = "" Then
            MsgBox("Bitte wählen Sie einen Eintrag und geben Sie eine Beschreibung ein!")
            Exit Sub
        End If
        If Not IsNumeric(wert.Text) Or einheit1.Text = "" Then
            MsgBox("Der Wert ist nicht zulässig")
            Exit Sub
        End If

        sqlstr = "select max(pos) as nr from arbeitszeit_richtwerte where vor_arid = ?"
        cmd_mdb = New OleDbCommand(sqlstr, pro_mdb)
        cmd_mdb.Parameters.AddWithValue("?", arid.Text)
        rdr_mdb = cmd_mdb.ExecuteReader()
        If rdr_mdb.Read() AndAlso Not IsDBNull(rdr_mdb("nr")) Then
            pos = rdr_mdb("nr")
        End If

        sqlstr = "insert into arbeitszeit_richtwerte (gewerkid,beschreibung,vor_arid,wert,einheit,pos,typ) values (?,?,?,?,?,?,?)"
        cmd_mdb = New OleDbCommand(sqlstr, pro_mdb)
        cmd_mdb.Parameters.AddWithValue("?", AR.gewerk1.Text)
        cmd_mdb.Parameters.AddWithValue("?", beschreibung.Text)
        cmd_mdb.Parameters.AddWithValue("?", arid.Text)
        cmd_mdb.Parameters.AddWithValue("?", CDbl(wert.Text))
        cmd_mdb.Parameters.AddWithValue("?", einheit1.Text)
        cmd_mdb.Parameters.AddWithValue("?", pos + 1)
        cmd_mdb.Parameters.AddWithValue("?", aktbereich & "")
        cmd_mdb.ExecuteNonQuery()
        beschreibung.Text = ""
        wert.Text = ""
        baum_neu()
    End Sub

    ''' <summary>Marks the selected entry deleted (LKZ), after asking.</summary>
    Private Sub entfernen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles entfernen.Click
        If arid.Text = "" Then
            Exit Sub
        End If
        If MsgBox("Möchten Sie diesen Eintrag wirklich löschen?", MsgBoxStyle.YesNo, "Eintrag löschen") = vbNo Then
            Exit Sub
        End If
        sqlstr = "update arbeitszeit_richtwerte set lkz = 1, lkz_datum = ? where arid = ?"
        cmd_mdb = New OleDbCommand(sqlstr, pro_mdb)
        cmd_mdb.Parameters.AddWithValue("?", Now)
        cmd_mdb.Parameters.AddWithValue("?", arid.Text)
        cmd_mdb.ExecuteNonQuery()
        baum_neu()
    End Sub

    ''' <summary>Back in AR, the group's tree is the own structure as it now stands.</summary>
    Private Sub ende_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ende.Click
        Me.Close()
        AR.selectuntergruppe2()
    End Sub

End Class
