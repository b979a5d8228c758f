Option Compare Text

''' <summary>
''' The search in the current trade's catalogue: lists the entries whose texts contain the search
''' text, and shows the chosen one's group in AR with the matches marked.
''' </summary>
Public Class dialog1

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>treffer gets the hits' texts and treffer1 their arid at the same index.</summary>
    Private Sub suchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles suchen.Click
        Dim con As OleDbConnection
        Dim text As Object
        ' Both lists are cleared and filled together, so each hit's text in treffer and its arid
        ' in treffer1 share one index.
        treffer.Items.Clear()
        treffer1.Items.Clear()
        ' A blank or whitespace-only search stops here before any query runs, leaving both lists
        ' empty.
        If Trim(suchtext.Text) = "" Then
            MsgBox("Bitte geben Sie einen Suchbegriff ein!")
            Exit Sub
        End If

        ' Each search opens its own connection to the current database, which is closed again
        ' after the reader loop.
        con = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source='" & datapath & "\" & aktuellemdb & "'")
        con.Open()
        sqlstr = "select * from tmp_suche where text3 like ? or text4 like ? or text5 like ? or text6 like ? or text7 like ? or text8 like ? or text9 like ? or text10 like ? order by rf"
        cmd_mdb = New OleDbCommand(sqlstr, con)
        ' OleDb parameters are positional, so one value is added for each of the eight
        ' placeholders text3 to text10; the search "Putz" becomes "%Putz%" in each.
        For i = 3 To 10
            cmd_mdb.Parameters.AddWithValue("?", "%" & suchtext.Text & "%")
        Next
        rdr_mdb = cmd_mdb.ExecuteReader()
        While rdr_mdb.Read()
            ' text3 starts the line, and each non-null text4 to text10 is appended after " \ ", so
            ' text3 "Wand", text4 "Putz" and the rest null give "Wand \ Putz".
            text = rdr_mdb("text3")
            For i = 4 To 10
                If Not IsDBNull(rdr_mdb("text" & i)) Then
                    text = text & " \ " & rdr_mdb("text" & i)
                End If
            Next
            text = Replace(text, "<b>", "")
            text = Replace(text, "</b>", "")
            treffer.Items.Add(text)
            treffer1.Items.Add(rdr_mdb("arid"))
        End While
        con.Close()
    End Sub

    Private Sub treffer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles treffer.SelectedIndexChanged
        ' treffer1 follows treffer's index, so its Text gives the chosen hit's arid for
        ' OK_Button_Click.
        treffer1.SelectedIndex = treffer.SelectedIndex
    End Sub

    Private Sub treffer_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles treffer.DoubleClick
        OK_Button_Click(sender, e)
    End Sub

    ''' <summary>Shows the chosen hit's Gewerk, Gruppe, Untergruppe and 2. Untergruppe in AR.</summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim con As OleDbConnection
        ' When treffer1.Text is empty, nothing is looked up and the dialog stays open.
        If treffer1.Text = "" Then
            Exit Sub
        End If
        con = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source='" & datapath & "\" & aktuellemdb & "'")
        con.Open()
        sqlstr = "select * from tmp_suche where arid = ?"
        cmd_mdb = New OleDbCommand(sqlstr, con)
        cmd_mdb.Parameters.AddWithValue("?", treffer1.Text)
        rdr_mdb = cmd_mdb.ExecuteReader()
        ' When no row matches, akt_g to akt_ug2 keep their earlier values.
        If rdr_mdb.Read() Then
            akt_g = rdr_mdb("gewerkid")
            akt_ug = rdr_mdb("text1id")
            akt_ug1 = rdr_mdb("text2id")
            akt_ug2 = rdr_mdb("text3id")
        End If
        con.Close()
        AR.suchtext.Text = suchtext.Text
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' akt_g to akt_ug2 and AR.suchtext are set before goto_arsuche is called.
        BRARAVO.goto_arsuche()
    End Sub

End Class
