Option Compare Text

Partial Module baum

    ''' <summary>The visible tree being filled, and the node that the next rows are added under.</summary>
    Public m_ctlTreeViewEx As TreeViewEx
    Public objRootTreeNodeEx As TreeNodeEx

    ''' <summary>
    ''' Adds a node with its bold range (start -1 for none) to the collection and returns it. Every
    ''' node of a TreeViewEx is a TreeNodeEx, as its painting expects. ebene is 1 for level-1 rows.
    ''' </summary>
    Public Function AddNodeToTreeView(ByVal nodes As TreeNodeCollection, ByVal text As Object, ByVal anfang As Integer, ByVal laenge As Integer, ByVal ebene As Object) As TreeNodeEx
        Dim knoten As New TreeNodeEx(CStr(text), anfang, laenge)
        nodes.Add(knoten)
        Return knoten
    End Function

    ''' <summary>Fills TMP_BAUM with the catalogue entry arid and every entry below it.</summary>
    Public Sub erstell_baum(ByVal arid As Object)
        tmp_baum_fuellen(arid, "arbeitszeit_richtwerte")
    End Sub

    ''' <summary>Fills TMP_BAUM with the own entry arid and every entry below it.</summary>
    Public Sub erstell_kbaum(ByVal arid As Object)
        tmp_baum_fuellen(arid, "arbeitszeit_richtwerte1")
    End Sub

    ''' <summary>
    ''' TMP_BAUM gets arid with EBENE 0 and then the entries below it level by level, EBENE being
    ''' the depth and VOR_ID the parent. RF numbers the rows so that all rows of one level come
    ''' before the next level and siblings keep the order of pos, as the tree loaders need.
    ''' </summary>
    Private Sub tmp_baum_fuellen(ByVal arid As Object, ByVal tabelle As String)
        Dim cmd As OleDbCommand
        Dim rdr As OleDbDataReader
        Dim rf As Integer = 1
        Dim ebene As Integer = 0
        Dim stufe As New List(Of Object)
        Dim naechste As List(Of Object)

        cmd = New OleDbCommand("delete * from TMP_BAUM", tmp_mdb)
        cmd.ExecuteNonQuery()
        cmd = New OleDbCommand("insert into TMP_BAUM (ID_ALT, RF, VOR_ID, EBENE) values (?,?,?,?)", tmp_mdb)
        cmd.Parameters.AddWithValue("?", arid)
        cmd.Parameters.AddWithValue("?", rf)
        cmd.Parameters.AddWithValue("?", 0)
        cmd.Parameters.AddWithValue("?", ebene)
        cmd.ExecuteNonQuery()
        stufe.Add(arid)

        While stufe.Count > 0
            ebene = ebene + 1
            naechste = New List(Of Object)
            For Each vor_id In stufe
                cmd = New OleDbCommand("select arid from " & tabelle & " where vor_arid = ? order by pos", tmp_mdb)
                cmd.Parameters.AddWithValue("?", vor_id)
                rdr = cmd.ExecuteReader()
                While rdr.Read()
                    rf = rf + 1
                    cmd = New OleDbCommand("insert into TMP_BAUM (ID_ALT, RF, VOR_ID, EBENE) values (?,?,?,?)", tmp_mdb)
                    cmd.Parameters.AddWithValue("?", rdr(0))
                    cmd.Parameters.AddWithValue("?", rf)
                    cmd.Parameters.AddWithValue("?", vor_id)
                    cmd.Parameters.AddWithValue("?", ebene)
                    cmd.ExecuteNonQuery()
                    naechste.Add(rdr(0))
                End While
            Next
            stufe = naechste
        End While
    End Sub

End Module
