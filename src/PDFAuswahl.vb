Option Compare Text
''' <summary>
''' Dialog that opens a chosen PDF. The visible list PDF is mirrored by index into PDF1, whose text
''' is the id looked up in the PDF_zu_ar table. A double-click on PDF or a press of Button1 reads
''' that row's folder and file name, rebuilds the path under the prefix held in path, and passes it
''' to Process.Start. Cancel closes the dialog with DialogResult.Cancel.
''' </summary>
Public Class PDFAuswahl

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub PDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDF.Click
        ' Keeping both lists at the same index is what makes PDF1.Text the id of the entry shown
        ' in PDF.
        PDF1.SelectedIndex = PDF.SelectedIndex
    End Sub


    Private Sub PDF_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDF.DoubleClick

        Dim rueckpos, moeglpos As Object
        Dim pfad As Object
        Dim name As Object
        sqlstr = "select * from PDF_zu_ar where pdfid = ?"
        cmd_mdb = New System.Data.OleDb.OleDbCommand(sqlstr, con_mdb)
        ' OleDb binds ? placeholders by position, so the parameter name here is only a label.
        cmd_mdb.Parameters.AddWithValue("@pdfid", PDF1.Text)

        rdr_mdb = cmd_mdb.ExecuteReader
        If rdr_mdb.Read Then
            name = rdr_mdb.Item("pdf_name")
            pfad = rdr_mdb.Item("pfad")
            ' Dropping the final character lets the loop below find the separator before the last
            ' folder. For example, "C:\docs\ar\" trims to "C:\docs\ar", its last "\" is at
            ' position 8, and Mid of the untrimmed value from 8 gives "\ar\".
            pfad = Mid(pfad, 1, Len(pfad) - 1)
            moeglpos = InStr(pfad, "\", vbTextCompare)
            rueckpos = moeglpos
            Do While moeglpos > 0
                moeglpos = InStr(moeglpos + 1, pfad, "\", vbTextCompare)
                If moeglpos > 0 Then
                    rueckpos = moeglpos
                End If
            Loop
            ' The untrimmed value is read again so the last folder keeps its final character
            ' before the file name is appended.
            pfad = rdr_mdb.Item("pfad")
            Call Process.Start(path & Mid(pfad, rueckpos) & Trim(name))
        End If
        ' Closing the shared reader here lets the next lookup reuse rdr_mdb.
        rdr_mdb.Close()
    End Sub

    Private Sub PDF_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDF.SelectedIndexChanged
        ' The keys move the selection too, not only a click.
        PDF1.SelectedIndex = PDF.SelectedIndex
    End Sub

    ''' <summary>
    ''' Runs the same lookup and open as a double-click, for the entry currently mirrored in PDF1.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim rueckpos, moeglpos As Object
        Dim pfad As Object
        Dim name As Object
        sqlstr = "select * from PDF_zu_ar where pdfid = ?"
        cmd_mdb = New System.Data.OleDb.OleDbCommand(sqlstr, con_mdb)
        cmd_mdb.Parameters.AddWithValue("@pdfid", PDF1.Text)

        rdr_mdb = cmd_mdb.ExecuteReader
        If rdr_mdb.Read Then
            name = rdr_mdb.Item("pdf_name")
            pfad = rdr_mdb.Item("pfad")
            pfad = Mid(pfad, 1, Len(pfad) - 1)
            moeglpos = InStr(pfad, "\", vbTextCompare)
            rueckpos = moeglpos
            Do While moeglpos > 0
                moeglpos = InStr(moeglpos + 1, pfad, "\", vbTextCompare)
                If moeglpos > 0 Then
                    rueckpos = moeglpos
                End If
            Loop
            pfad = rdr_mdb.Item("pfad")
            Call Process.Start(path & Mid(pfad, rueckpos) & Trim(name))
        End If
        rdr_mdb.Close()
    End Sub
End Class
