Option Compare Text

Imports Microsoft.VisualBasic.FileIO
Imports System.Data.SqlClient

Public Class Dialog2

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim countDB As Object
        Dim xcmd_mdb As Object
        Dim xrdr_mdb As Object

        Dim tmpdatei, excelvorlage, xlsDatei As Object
        Dim neu As Object

        Cursor = Cursors.WaitCursor

        If exportbereich = "Hochbau" Then
            tmpdatei = "braravo1.txt"
            excelvorlage = "BELLADEX_HOCHBAU.xls"
        End If
        If exportbereich = "Fliesen" Then
            tmpdatei = "braravo2.txt"
            excelvorlage = "BELLADEX_FLIESEN.xls"
        End If
        If exportbereich = "Holzbau" Then
            tmpdatei = "braravo3.txt"
            excelvorlage = "BELLADEX_HOLZBAU.xls"
        End If
        If exportbereich = "Trockenbau" Then
            tmpdatei = "braravo4.txt"
            excelvorlage = "BELLADEX_TROCKENBAU.xls"
        End If
        If exportbereich = "Ausbau" Then
            tmpdatei = "braravo5.txt"
            excelvorlage = "BELLADEX_AUSBAU.xls"
        End If

        path = Application.StartupPath
        neu = Dir(path & "\" & tmpdatei)
        ' FileCopy overwrites the workbook, so every export starts from the unchanged template and
        ' discards the previous export.
        FileCopy(path & "\" & tmpdatei, path & "\" & excelvorlage)
        xlsDatei = path & "\" & excelvorlage

        promdb = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source='" & path & "\PROJDATA.mdb'"
        pro_mdb = New OleDb.OleDbConnection(promdb)
        pro_mdb.Open()

        path = Application.StartupPath
        tmpmdb = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source='" & path & "\BELLADEX_PROGEDIT.mdb'"
        tmp_mdb = New OleDb.OleDbConnection(tmpmdb)
        tmp_mdb.Open()

        Dim app As New Microsoft.Office.Interop.Excel.ApplicationClass
        Dim wbk As Microsoft.Office.Interop.Excel.Workbook

        wbk = app.Workbooks.Open(xlsDatei)

        app.Visible = False

        countDB = 0
        sqlstr = "SELECT count(*) FROM Arbeitszeit_Richtwerte_Kunde where typ = ?"
        cmd_mdb = New OleDb.OleDbCommand(sqlstr, pro_mdb)
        ' A Nothing aktbereich is sent as an empty string rather than a null parameter.
        cmd_mdb.Parameters.AddWithValue("?", If(aktbereich, ""))
        rdr_mdb = cmd_mdb.ExecuteReader()

        If rdr_mdb.Read() Then

            countDB = rdr_mdb(0)

        End If
        rdr_mdb.Close()

        ' With no matching rows the count is 0; raising it to 1 keeps the progress bar's Maximum
        ' at or above its Minimum of 1.
        If countDB = 0 Then
            countDB = 1
        End If

        status.Visible = True
        status.Minimum = 1
        status.Maximum = countDB
        status.Value = 1
        status.Step = 1


        sqlstr = "SELECT * FROM Arbeitszeit_Richtwerte_Kunde where typ = ?"
        cmd_mdb = New OleDb.OleDbCommand(sqlstr, pro_mdb)
        cmd_mdb.Parameters.AddWithValue("?", If(aktbereich, ""))
        rdr_mdb = cmd_mdb.ExecuteReader()
        ' Row 1 carries the headers for the two filled columns, 15 and 16.
        wbk.Sheets(1).Cells(1, 15) = "Wert1"
        wbk.Sheets(1).Cells(1, 16) = "Einheit1"
        While rdr_mdb.Read()

            ' Only the first tmp_suche row for the arid is used; its rf value is the worksheet row
            ' that receives the value.
            sqlstr = "SELECT * FROM tmp_suche where arid = " & rdr_mdb.Item("arid")
            xcmd_mdb = New OleDb.OleDbCommand(sqlstr, tmp_mdb)
            xrdr_mdb = xcmd_mdb.ExecuteReader()

            If xrdr_mdb.read() Then
                wbk.Sheets(1).Cells(xrdr_mdb("rf"), 15) = rdr_mdb.Item("wert")
                ' Column 16 repeats the unit already in column 14 of the same row.
                wbk.Sheets(1).Cells(xrdr_mdb("rf"), 16) = wbk.Sheets(1).Cells(xrdr_mdb("rf"), 14).value
            End If
            xrdr_mdb.Close()
            status.PerformStep()

        End While
        rdr_mdb.Close()

        ' The workbook is saved and closed before Excel quits, and each COM reference is then
        ' released so the Excel process can end.
        wbk.Save()
        wbk.Close()
        NAR(wbk)
        wbk = Nothing

        app.Application.Quit()
        app.Quit()

        NAR(app)
        app = Nothing

        MsgBox("Die Datei " & xlsDatei & " wurde erstellt")

        Cursor = Cursors.Default

    End Sub

    Private Sub NAR(ByVal o As Object)
        Try
            ' ReleaseComObject returns the remaining reference count, so the loop repeats until it
            ' reaches 0; any exception is swallowed.
            While (System.Runtime.InteropServices.Marshal.ReleaseComObject(o) > 0)
            End While
        Catch
        Finally
            o = Nothing
        End Try
    End Sub

End Class
