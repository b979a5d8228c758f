' Loads rows from the table arbeitszeit_richtwerte into two tree views on the K_AR form.
' TreeViewEx1 shows formatted text, and TreeViewEx2 gets a node holding the row's id at the same
' tree position. The method first sets zero wert values to null and reads one matching
' arbeitszeit_richtwerte row, whose first column goes to erstell_kbaum. It then walks the joined
' TMP_BAUM rows in RF and pos order: the first row becomes the root of both trees, and each later
' row is placed by its level in column 3 and its parent id in column 7. The arrays L_index1 to
' L_index6 record (id, parent id) pairs per level in the order the nodes were added, and a row's
' tree path is rebuilt from them. Option Compare Text makes plain string comparisons in this file
' ignore case.
Option Compare Text

Imports System.Data.OleDb

Partial Module baum
    Public Sub k_baum_lesen()

        ' The wait cursor is reset to the default on both ways out of the method, the early exit
        ' after the first query and the normal end.
        K_AR.Cursor = Cursors.WaitCursor

        ' aend_typ is set before the first query, so it holds even when the method leaves early.
        aend_typ = "A"
        ' From here on a failing statement is skipped and the next one runs, and the load carries
        ' on. A row whose parent is not found is passed over through weiter.
        On Error Resume Next
        Dim stufe_auslesen As Object
        ' m_ctlTreeViewEx and objForegroundBrush are shared with the rest of the module. Later
        ' lookups index m_ctlTreeViewEx.Nodes(0), so it must point at the display tree before any
        ' node is added.
        m_ctlTreeViewEx = K_AR.TreeViewEx1
        objForegroundBrush = Brushes.Black
        Dim i As Object
        ' Only column 0 (the id) is cleared, because every lookup by id matches on column 0, so
        ' ids left from an earlier call cannot be found. Column 1 is only read in sibling counts,
        ' and those scans stop at an entry written during this call.
        For i = 0 To 9999
            L_index1(i, 0) = 0
            L_index2(i, 0) = 0
            L_index3(i, 0) = 0
            L_index4(i, 0) = 0
            L_index5(i, 0) = 0
            L_index6(i, 0) = 0
        Next
        ' Each counter is the next free slot of one array: m_rfindex for L_index1, m_fnindex for
        ' L_index2, m_unindex for L_index3, m_usunindex for L_index4, m_ususunindex for L_index5
        ' and m_usususunindex for L_index6. Because entries are appended in the order nodes are
        ' added, an entry's position among entries with the same parent id equals that node's
        ' child index in the tree.
        Dim m_rfindex, m_fnindex, m_unindex, m_usunindex, m_ususunindex, m_usususunindex As Object
        m_rfindex = 0
        m_fnindex = 0
        m_unindex = 0
        m_usunindex = 0
        m_ususunindex = 0
        m_usususunindex = 0
        Dim b1, b2, b3, b4, b5, b11, b22, b33, b44, b55 As Object


        Dim objBaumneu As Object
        Dim objTreeNeu As Object
        ' objTreeNeu is the id tree. objBaumneu always follows the same path in it that
        ' objRootTreeNodeEx follows in the display tree, so both trees keep the same shape.
        objTreeNeu = K_AR.TreeViewEx2
        Dim baum_cmd As OleDbCommand
        baum_cmd = New OleDbCommand(sqlstr, con_mdb)

        sqlstr = "update arbeitszeit_richtwerte set wert = null where wert = 0"

        baum_cmd = New OleDbCommand(sqlstr, pro_mdb)
        ' The update runs on pro_mdb, and the connection is then closed and reopened from promdb.
        ' The reopened connection stays open for the lookup below and for every per-row customer
        ' query.
        baum_cmd.ExecuteNonQuery()
        pro_mdb.Close()
        pro_mdb = New OleDbConnection(promdb)
        pro_mdb.Open()
        Dim stelle As Integer
        Dim text, laenge, neu, textgroesse As Object
        sqlstr = "select * from arbeitszeit_richtwerte where gewerkid = ? and lkz = 0  and izb_arid = ? and typ = ? order by vor_arid,pos"

        cmd_mdb = New OleDbCommand(sqlstr, pro_mdb)
        ' OleDb binds ? placeholders by position, not by name, so the AddWithValue calls must stay
        ' in the same order as gewerkid, izb_arid and typ in the SQL.
        cmd_mdb.Parameters.AddWithValue("@gewerkid", AR.gewerk1.Text)
        cmd_mdb.Parameters.AddWithValue("@izb_arid", AR.untergruppe3.Text)
        ' Concatenating with "" passes an empty string instead of Nothing when aktbereich is
        ' unset.
        cmd_mdb.Parameters.AddWithValue("@typ", aktbereich & "")

        baum_mdb = cmd_mdb.ExecuteReader
        ' Only the first matching row is used. With none, or when the query fails (which resumes
        ' in the first branch), the tree is made visible and the method ends before either tree
        ' is filled.
        If baum_mdb.Read = False Then
            K_AR.TreeViewEx1.Visible = True
            K_AR.Cursor = Cursors.Default
            Exit Sub
        Else
            ' Column 0 of the first row, in vor_arid and pos order, is the only value taken from
            ' this query.
            erstell_kbaum(baum_mdb(0))
        End If
        baum_mdb.Close()


        ' The loop below can place a row only if its parent's row came earlier in this RF, pos
        ' order. Otherwise the parent id is not yet in the index arrays and the row is skipped.
        sqlstr = "select *  " & _
        "FROM TMP_BAUM INNER JOIN (arbeitszeit_richtwerte1 LEFT JOIN Einheiten ON arbeitszeit_richtwerte1.Einheit = Einheiten.EID) ON TMP_BAUM.ID_ALT = arbeitszeit_richtwerte1.ARID " & _
        "where lkz = 0 " & _
        "ORDER BY TMP_BAUM.RF, arbeitszeit_richtwerte1.pos"
        cmd_mdb = New OleDbCommand(sqlstr, tmp_mdb)
        Dim baum_ds
        baum_ds = cmd_mdb.ExecuteReader
        m_rfindex = 0
        m_fnindex = 0
        m_unindex = 0
        m_usunindex = 0
        m_ususunindex = 0
        m_usususunindex = 0

        Dim breite, anfang
        ' The first row becomes the single top node of both trees. Every later lookup starts from
        ' Nodes(0), so this row has to come first in the order.
        If baum_ds.Read() = True Then
            anfang = -1
            laenge = 0

            ' Column 6 holds the display text, column 0 the id, column 3 the level, column 7 the
            ' parent id and column 8 the value that is formatted after the text.
            text = baum_ds(6)
            ' Bold markup: anfang is the zero-based offset of the first "<b>", and laenge is the
            ' length of the text between it and "</b>". Example: "ab<b>cd</b>e" gives anfang 2
            ' and laenge 8 - 2 - 4 = 2, which is "cd" in the stripped text "abcde".
            stelle = InStr(text, "<b>", CompareMethod.Text)
            If stelle > 0 Then
                anfang = stelle - 1
            End If
            stelle = InStr(baum_ds(6), "</b>", CompareMethod.Text)
            If stelle > 0 Then
                laenge = stelle - anfang - 4
            End If
            If anfang >= 0 Then
                text = Replace(baum_ds(6), "<b>", "", 1, -1, CompareMethod.Text)
                text = Replace(text, "</b>", "", 1, -1, CompareMethod.Text)
            End If


            ' The text has its markup removed, and the bold range is passed along as anfang and
            ' laenge. An anfang of -1 means the text has no "<b>".
            objRootTreeNodeEx = AddNodeToTreeView(m_ctlTreeViewEx.Nodes, text, anfang, laenge, 0)

            objBaumneu = AddNodeToTreeView(objTreeNeu.Nodes, baum_ds(0), -1, 0, 0)



        End If
        ' The first row was already used by the Read above, so this loop starts with the second
        ' row.
        Do While baum_ds.Read() = True
            With m_ctlTreeViewEx

                ' Rows with a level above 1 are placed by an inner Select on that level. Rows with
                ' level 1 or lower, and non-numeric values, fall to Case Else.
                Select Case baum_ds(3)
                    Case Is > 1
                        Select Case baum_ds(3)
                            Case 2    ' Gruppe 1

                                For i = 0 To 9999
                                    ' Scans the level-1 entries for the parent id. Where both
                                    ' values are strings, Option Compare Text makes this match
                                    ' ignore case.
                                    If L_index1(i, 0) = baum_ds(7) Then
                                        Exit For
                                    End If

                                Next
                                If i = 10000 Then
                                    GoTo weiter
                                End If
                                ' Position i in L_index1 is used as the child index under the
                                ' root, in both trees. A level-2 row's node then goes under that
                                ' level-1 node.
                                objRootTreeNodeEx = m_ctlTreeViewEx.Nodes(0).Nodes.Item(i)
                                objBaumneu = objTreeNeu.Nodes(0).Nodes(i)

                                ' The entry is written after the parent is found, so a row that is
                                ' skipped leaves no entry, and its own children are skipped later
                                ' as well.
                                L_index2(m_fnindex, 0) = baum_ds(0)
                                L_index2(m_fnindex, 1) = baum_ds(7)

                                m_fnindex = m_fnindex + 1
                            Case 3 ' Gruppe 2
                                For i = 0 To 9999
                                    If L_index2(i, 0) = baum_ds(7) Then
                                        Exit For
                                    End If

                                Next
                                b1 = -1
                                b11 = i
                                ' A For loop that runs through without Exit For leaves i at
                                ' 10000, so this means the parent id was not found.
                                If i = 10000 Then
                                    GoTo weiter
                                End If
                                ' Counts L_index2 entries that share the parent's level-1 parent,
                                ' up to and including the parent itself, which gives the parent's
                                ' zero-based child index. Example: level-1 ids A and B at
                                ' positions 0 and 1, with level-2 entries (X,A), (Y,B), (Z,B). A
                                ' row whose parent is Z gets b11 = 2, then Y counts 0 and Z counts
                                ' 1, so b1 = 1.
                                For i = 0 To 9999
                                    If L_index2(i, 1) = L_index2(b11, 1) Then
                                        b1 = b1 + 1
                                        If L_index2(i, 0) = baum_ds(7) Then
                                            Exit For
                                        End If
                                    End If
                                Next

                                If b1 = -1 Then
                                    GoTo weiter
                                End If

                                ' Finds the level-1 ancestor. In the example, B is found at i = 1,
                                ' so the path below is Nodes(0).Nodes(1).nodes(1).
                                For i = 0 To 9999
                                    If L_index1(i, 0) = L_index2(b11, 1) Then
                                        Exit For
                                    End If

                                Next
                                If i = 10000 Then
                                    GoTo weiter
                                End If
                                L_index3(m_unindex, 0) = baum_ds(0)
                                L_index3(m_unindex, 1) = baum_ds(7)
                                m_unindex = m_unindex + 1

                                objRootTreeNodeEx = m_ctlTreeViewEx.Nodes(0).Nodes.Item(i).nodes(b1)

                                objBaumneu = objTreeNeu.Nodes(0).Nodes(i).nodes(b1)

                            Case 4
                                ' Level 4 starts from L_index3 the same way level 3 started from
                                ' L_index2: b11 is the parent's entry and b1 its child index.
                                For i = 0 To 9999

                                    If L_index3(i, 0) = baum_ds(7) Then
                                        Exit For
                                    End If
                                Next

                                b1 = -1
                                b11 = i

                                If i = 10000 Then
                                    GoTo weiter
                                End If

                                For i = 0 To 9999

                                    If L_index3(i, 1) = L_index3(b11, 1) Then
                                        b1 = b1 + 1
                                        If L_index3(i, 0) = baum_ds(7) Then
                                            Exit For
                                        End If
                                    End If
                                Next

                                If b1 = -1 Then
                                    GoTo weiter
                                End If

                                ' Level 4 and deeper repeat the same step once per level: find the
                                ' ancestor, count its position among its siblings, and move up
                                ' until the level-1 ancestor gives i.
                                stufe_auslesen = L_index3(b11, 1)
                                ' Second step up: b22 is the grandparent's entry in L_index2 and
                                ' b2 its child index under its level-1 node.
                                For i = 0 To 9999
                                    If L_index2(i, 0) = stufe_auslesen Then

                                        Exit For
                                    End If

                                Next
                                b2 = -1
                                b22 = i

                                If i = 10000 Then
                                    GoTo weiter
                                End If
                                For i = 0 To 9999
                                    If L_index2(i, 1) = L_index2(b22, 1) Then
                                        b2 = b2 + 1
                                        If L_index2(i, 0) = stufe_auslesen Then
                                            Exit For
                                        End If

                                    End If

                                Next
                                If b2 = -1 Then
                                    GoTo weiter
                                End If
                                For i = 0 To 9999
                                    If L_index1(i, 0) = L_index2(b22, 1) Then

                                        Exit For
                                    End If

                                Next
                                If i = 10000 Then
                                    GoTo weiter
                                End If
                                ' Level-4 entries go into L_index4. They are found there only when
                                ' a later level-5 row names this id as its parent.
                                L_index4(m_usunindex, 0) = baum_ds(0)
                                L_index4(m_usunindex, 1) = baum_ds(7)
                                m_usunindex = m_usunindex + 1


                                ' The path is built from the top: i picks the level-1 node, b2 the
                                ' level-2 child and b1 the level-3 child. The new row's node is
                                ' then added under this node.
                                objRootTreeNodeEx = m_ctlTreeViewEx.Nodes(0).Nodes.Item(i).nodes(b2).nodes(b1)

                                objBaumneu = objTreeNeu.Nodes(0).Nodes(i).nodes(b2).nodes(b1)

                            Case 5
                                ' Level 5 adds one more step up than level 4, from L_index4
                                ' through L_index3 and L_index2 to L_index1.
                                For i = 0 To 9999
                                    If L_index4(i, 0) = baum_ds(7) Then
                                        Exit For
                                    End If

                                Next
                                b1 = -1
                                b11 = i
                                If i = 10000 Then
                                    GoTo weiter
                                End If
                                For i = 0 To 9999
                                    If L_index4(i, 1) = L_index4(b11, 1) Then
                                        b1 = b1 + 1

                                        If L_index4(i, 0) = baum_ds(7) Then
                                            Exit For
                                        End If
                                    End If
                                Next

                                If b1 = -1 Then
                                    GoTo weiter
                                End If
                                ' stufe_auslesen carries the id of the ancestor one level higher
                                ' into the next lookup.
                                stufe_auslesen = L_index4(b11, 1)
                                For i = 0 To 9999

                                    If L_index3(i, 0) = stufe_auslesen Then

                                        Exit For
                                    End If
                                Next
                                b2 = -1
                                b22 = i
                                If i = 10000 Then
                                    GoTo weiter
                                End If
                                For i = 0 To 9999
                                    If L_index3(i, 1) = L_index3(b22, 1) Then
                                        b2 = b2 + 1
                                        If L_index3(i, 0) = stufe_auslesen Then
                                            Exit For
                                        End If
                                    End If

                                Next

                                If b2 = -1 Then
                                    GoTo weiter
                                End If
                                stufe_auslesen = L_index3(b22, 1)
                                For i = 0 To 9999

                                    If L_index2(i, 0) = stufe_auslesen Then

                                        Exit For
                                    End If
                                Next
                                b3 = -1
                                b33 = i
                                If i = 10000 Then
                                    GoTo weiter
                                End If
                                For i = 0 To 9999
                                    If L_index2(i, 1) = L_index2(b33, 1) Then
                                        b3 = b3 + 1

                                        If L_index2(i, 0) = stufe_auslesen Then
                                            Exit For
                                        End If


                                    End If

                                Next
                                If b3 = -1 Then
                                    GoTo weiter
                                End If

                                For i = 0 To 9999

                                    If L_index1(i, 0) = L_index2(b33, 1) Then

                                        Exit For
                                    End If
                                Next
                                If i = 10000 Then
                                    GoTo weiter
                                End If

                                ' Any error that leaves one of the counters past 9999 is skipped
                                ' by On Error Resume Next, so that entry is not recorded, and rows
                                ' that name it as parent are skipped in turn.
                                L_index5(m_ususunindex, 0) = baum_ds(0)
                                L_index5(m_ususunindex, 1) = baum_ds(7)
                                m_ususunindex = m_ususunindex + 1


                                ' Each bN is a child index at one level, with b3 the highest and
                                ' b1 the lowest. An index past the end raises an error, which is
                                ' skipped, so the previous node stays current.
                                objRootTreeNodeEx = m_ctlTreeViewEx.Nodes(0).Nodes.Item(i).nodes(b3).nodes(b2).nodes(b1)

                                objBaumneu = objTreeNeu.Nodes(0).Nodes(i).nodes(b3).nodes(b2).nodes(b1)

                            Case 6
                                ' Level 6 walks from L_index5 up through L_index4, L_index3 and
                                ' L_index2 to L_index1, using four counted child indexes.
                                For i = 0 To 9999
                                    If L_index5(i, 0) = baum_ds(7) Then
                                        Exit For
                                    End If

                                Next
                                b1 = -1
                                b11 = i
                                If i = 10000 Then
                                    GoTo weiter
                                End If
                                For i = 0 To 9999
                                    If L_index5(i, 1) = L_index5(b11, 1) Then
                                        b1 = b1 + 1

                                        If L_index5(i, 0) = baum_ds(7) Then
                                            Exit For
                                        End If
                                    End If
                                Next

                                If b1 = -1 Then
                                    GoTo weiter
                                End If
                                stufe_auslesen = L_index5(b11, 1)
                                For i = 0 To 9999

                                    If L_index4(i, 0) = stufe_auslesen Then

                                        Exit For
                                    End If
                                Next
                                b2 = -1
                                b22 = i
                                If i = 10000 Then
                                    GoTo weiter
                                End If
                                For i = 0 To 9999
                                    If L_index4(i, 1) = L_index4(b22, 1) Then
                                        b2 = b2 + 1

                                        If L_index4(i, 0) = stufe_auslesen Then
                                            Exit For
                                        End If

                                    End If
                                Next

                                If b2 = -1 Then
                                    GoTo weiter
                                End If
                                stufe_auslesen = L_index4(b22, 1)
                                For i = 0 To 9999

                                    If L_index3(i, 0) = stufe_auslesen Then

                                        Exit For
                                    End If
                                Next
                                b3 = -1
                                b33 = i
                                If i = 10000 Then
                                    GoTo weiter
                                End If
                                For i = 0 To 9999
                                    If L_index3(i, 1) = L_index3(b33, 1) Then
                                        b3 = b3 + 1
                                        If L_index3(i, 0) = stufe_auslesen Then
                                            Exit For
                                        End If
                                    End If

                                Next
                                If b3 = -1 Then
                                    GoTo weiter
                                End If

                                stufe_auslesen = L_index3(b33, 1)
                                For i = 0 To 9999

                                    If L_index2(i, 0) = stufe_auslesen Then

                                        Exit For
                                    End If

                                Next
                                b4 = -1
                                b44 = i
                                If i = 10000 Then
                                    GoTo weiter
                                End If
                                For i = 0 To 9999
                                    If L_index2(i, 1) = L_index2(b44, 1) Then
                                        b4 = b4 + 1

                                        If L_index2(i, 0) = stufe_auslesen Then
                                            Exit For
                                        End If
                                    End If

                                Next

                                If b4 = -1 Then
                                    GoTo weiter
                                End If

                                For i = 0 To 9999

                                    If L_index1(i, 0) = L_index2(b44, 1) Then

                                        Exit For
                                    End If
                                Next
                                If i = 10000 Then
                                    GoTo weiter
                                End If

                                ' Level-6 entries go into L_index6.
                                L_index6(m_usususunindex, 0) = baum_ds(0)
                                L_index6(m_usususunindex, 1) = baum_ds(7)
                                m_usususunindex = m_usususunindex + 1


                                objRootTreeNodeEx = m_ctlTreeViewEx.Nodes(0).Nodes.Item(i).nodes(b4).nodes(b3).nodes(b2).nodes(b1)

                                objBaumneu = objTreeNeu.Nodes(0).Nodes(i).nodes(b4).nodes(b3).nodes(b2).nodes(b1)

                            Case 7
                                ' Level 7 starts its lookup in L_index6 and climbs five levels, so
                                ' its path has five counted child indexes below the level-1 node.
                                For i = 0 To 9999
                                    If L_index6(i, 0) = baum_ds(7) Then
                                        Exit For
                                    End If

                                Next
                                b1 = -1
                                b11 = i
                                If i = 10000 Then
                                    GoTo weiter
                                End If
                                For i = 0 To 9999
                                    If L_index6(i, 1) = L_index6(b11, 1) Then
                                        b1 = b1 + 1

                                        If L_index6(i, 0) = baum_ds(7) Then
                                            Exit For
                                        End If
                                    End If
                                Next

                                If b1 = -1 Then
                                    GoTo weiter
                                End If
                                stufe_auslesen = L_index6(b11, 1)
                                For i = 0 To 9999

                                    If L_index5(i, 0) = stufe_auslesen Then

                                        Exit For
                                    End If
                                Next
                                b2 = -1
                                b22 = i
                                If i = 10000 Then
                                    GoTo weiter
                                End If
                                For i = 0 To 9999
                                    If L_index5(i, 1) = L_index5(b22, 1) Then
                                        b2 = b2 + 1

                                        If L_index5(i, 0) = stufe_auslesen Then
                                            Exit For
                                        End If

                                    End If
                                Next

                                If b2 = -1 Then
                                    GoTo weiter
                                End If
                                stufe_auslesen = L_index5(b22, 1)
                                For i = 0 To 9999

                                    If L_index4(i, 0) = stufe_auslesen Then

                                        Exit For
                                    End If
                                Next
                                b3 = -1
                                b33 = i
                                If i = 10000 Then
                                    GoTo weiter
                                End If
                                For i = 0 To 9999
                                    If L_index4(i, 1) = L_index4(b33, 1) Then
                                        b3 = b3 + 1

                                        If L_index4(i, 0) = stufe_auslesen Then
                                            Exit For
                                        End If

                                    End If
                                Next

                                If b3 = -1 Then
                                    GoTo weiter
                                End If
                                stufe_auslesen = L_index4(b33, 1)
                                For i = 0 To 9999

                                    If L_index3(i, 0) = stufe_auslesen Then

                                        Exit For
                                    End If
                                Next
                                b4 = -1
                                b44 = i
                                If i = 10000 Then
                                    GoTo weiter
                                End If
                                For i = 0 To 9999
                                    If L_index3(i, 1) = L_index3(b44, 1) Then
                                        b4 = b4 + 1
                                        If L_index3(i, 0) = stufe_auslesen Then
                                            Exit For
                                        End If
                                    End If

                                Next
                                If b4 = -1 Then
                                    GoTo weiter
                                End If

                                stufe_auslesen = L_index3(b44, 1)
                                For i = 0 To 9999

                                    If L_index2(i, 0) = stufe_auslesen Then

                                        Exit For
                                    End If

                                Next
                                b5 = -1
                                b55 = i
                                If i = 10000 Then
                                    GoTo weiter
                                End If
                                For i = 0 To 9999
                                    If L_index2(i, 1) = L_index2(b55, 1) Then
                                        b5 = b5 + 1

                                        If L_index2(i, 0) = stufe_auslesen Then
                                            Exit For
                                        End If
                                    End If

                                Next

                                If b5 = -1 Then
                                    GoTo weiter
                                End If

                                For i = 0 To 9999

                                    If L_index1(i, 0) = L_index2(b55, 1) Then

                                        Exit For
                                    End If
                                Next
                                If i = 10000 Then
                                    GoTo weiter
                                End If

                                ' Level-7 entries also go into L_index6, using the same counter as
                                ' level 6, so both levels share that list.
                                L_index6(m_usususunindex, 0) = baum_ds(0)
                                L_index6(m_usususunindex, 1) = baum_ds(7)
                                m_usususunindex = m_usususunindex + 1


                                objRootTreeNodeEx = m_ctlTreeViewEx.Nodes(0).Nodes.Item(i).nodes(b5).nodes(b4).nodes(b3).nodes(b2).nodes(b1)

                                objBaumneu = objTreeNeu.Nodes(0).Nodes(i).nodes(b5).nodes(b4).nodes(b3).nodes(b2).nodes(b1)

                        End Select
                        breite = 70
                        Select Case baum_ds(3)
                            Case 1
                                breite = 92
                            Case 2
                                breite = 91
                            Case 3
                                breite = 88
                            Case 4
                                breite = 86
                            Case 5
                                breite = 84
                            Case 6
                                breite = 78
                            Case 7
                                breite = 70
                            Case 8
                                breite = 65
                            Case 9
                                breite = 60
                            Case 10
                                breite = 55
                        End Select
                        If K_AR.TreeViewEx1.Width < 970 Then
                            breite = breite - 10
                        End If
                        text = baum_ds(6)
                        anfang = -1
                        laenge = 0
                        stelle = InStr(text, "<b>", CompareMethod.Text)
                        If stelle > 0 Then
                            anfang = stelle - 1
                        End If
                        stelle = InStr(text, "</b>", CompareMethod.Text)
                        If stelle > 0 Then
                            laenge = stelle - anfang - 4
                        End If


                        If anfang >= 0 Then
                            neu = Replace(text, "<b>", "", 1, -1, CompareMethod.Text)
                            neu = Replace(neu, "</b>", "", 1, -1, CompareMethod.Text)
                            text = neu
                        End If
                        ' The indent is set to the width of one "A" in the tree's font, and this
                        ' is redone for every row.
                        textgroesse = TextRenderer.MeasureText("A", K_AR.TreeViewEx1.Font)
                        K_AR.TreeViewEx1.Indent = textgroesse.width

                        textgroesse = TextRenderer.MeasureText(text, K_AR.TreeViewEx1.Font)

                        Dim zbreite
                        ' zbreite estimates how far the row's node is indented, one indent per
                        ' level.
                        zbreite = K_AR.TreeViewEx1.Indent * baum_ds(3)

                        ' Pads with spaces until the measured text plus the indent reaches 750
                        ' pixels, so the value appended below starts near the same column at every
                        ' depth. Example: indent 8 at level 3 gives zbreite 24, so spaces are
                        ' added until the text is at least 726 pixels wide. Text already that wide
                        ' is left as it is.
                        Do While textgroesse.width + zbreite < 750
                            text = text & " "
                            textgroesse = TextRenderer.MeasureText(text, K_AR.TreeViewEx1.Font)

                        Loop

                        objForegroundBrush = Brushes.Black
                        Dim such_textz1 As Object
                        such_textz1 = ""
                        ' Looks up a row for this id and aktbereich in
                        ' arbeitszeit_richtwerte_kunde, binding the parameters by position again.
                        ' A new reader is opened on pro_mdb for each row, which is why it is
                        ' closed after the node is added.
                        sqlstr = "select * from arbeitszeit_richtwerte_kunde where  lkz = 0  and arid = ? and  typ = ?"
                        kd_mdb = New OleDbCommand(sqlstr, pro_mdb)
                        kd_mdb.Parameters.AddWithValue("@arid", baum_ds(0))
                        kd_mdb.Parameters.AddWithValue("@typ", aktbereich & "")
                        ds_mdb = kd_mdb.ExecuteReader
                        ' Formats column 8 with two decimals and no group separator. For example,
                        ' 1234.5 becomes "1234.50", using the current culture's decimal separator.
                        such_textz1 = Format(baum_ds(8), "###0.00")
                        ' When a customer row exists, its second column follows the standard value
                        ' after two tabs, and column 17 is repeated after it. Otherwise only the
                        ' standard value and column 17 are shown.
                        If ds_mdb.Read Then


                            AddNodeToTreeView(objRootTreeNodeEx.Nodes, text & such_textz1 & " " & baum_ds(17) & ControlChars.Tab & ControlChars.Tab & ds_mdb(1) & " " & baum_ds(17), anfang, laenge, 0)
                        Else


                            AddNodeToTreeView(objRootTreeNodeEx.Nodes, text & such_textz1 & " " & baum_ds(17), anfang, laenge, 0)
                        End If
                        ds_mdb.Close()


                        ' The id tree gets the row's id at the same position as the display node.
                        AddNodeToTreeView(objBaumneu.Nodes, baum_ds(0), -1, 0, 0)

                    Case Else

                        anfang = -1
                        laenge = 0
                        text = baum_ds(6)
                        stelle = InStr(text, "<b>", CompareMethod.Text)
                        If stelle > 0 Then
                            anfang = stelle - 1
                        End If
                        stelle = InStr(text, "</b>", CompareMethod.Text)
                        If stelle > 0 Then
                            laenge = stelle - anfang - 4
                        End If


                        If anfang >= 0 Then
                            text = Replace(text, "<b>", "", 1, -1, CompareMethod.Text)
                            text = Replace(text, "</b>", "", 1, -1, CompareMethod.Text)
                        End If
                        ' The shared brush is blue for these rows. The deeper branch sets it back
                        ' to black before adding its nodes.
                        objForegroundBrush = Brushes.Blue
                        breite = 92
                        ' Pads by character count to 92 characters, not by measured width.
                        ' Example: a 30-character text gets 62 spaces. Text of 92 characters or
                        ' more gets no spaces, because the loop then runs zero times.
                        breite = breite - Len(text)

                        For i = 1 To breite
                            text = text & " "

                        Next
                        Dim such_textz1 As Object
                        such_textz1 = ""
                        sqlstr = "select * from arbeitszeit_richtwerte_kunde where  lkz = 0  and arid = ? and  typ = ?"
                        kd_mdb = New OleDbCommand(sqlstr, pro_mdb)
                        kd_mdb.Parameters.AddWithValue("@arid", baum_ds(0))
                        kd_mdb.Parameters.AddWithValue("@typ", aktbereich & "")
                        ds_mdb = kd_mdb.ExecuteReader
                        such_textz1 = Format(baum_ds(8), "###0.00")


                        If ds_mdb.Read Then

                            ' This branch passes 1 as the last argument instead of 0, and puts a
                            ' single tab before the customer value.
                            AddNodeToTreeView(objRootTreeNodeEx.Nodes, text & such_textz1 & " " & baum_ds(17) & ControlChars.Tab & ds_mdb(1) & " " & baum_ds(17), anfang, laenge, 1)
                        Else

                            AddNodeToTreeView(objRootTreeNodeEx.Nodes, text & such_textz1 & " " & baum_ds(17), anfang, laenge, 1)

                        End If
                        ds_mdb.Close()

                        AddNodeToTreeView(objBaumneu.Nodes, baum_ds(0), -1, 0, 0)


                        ' Position m_rfindex is later used as the child index under Nodes(0). That
                        ' holds only as long as the level-1 nodes are added directly under the
                        ' root.
                        L_index1(m_rfindex, 0) = baum_ds(0)

                        L_index1(m_rfindex, 1) = baum_ds(7)

                        m_rfindex = m_rfindex + 1


                End Select
' A skipped row adds no node to either tree and records no entry, so the loop goes straight on
' with the next row.
weiter:
            End With
        Loop


        m_rfindex = -1
        m_fnindex = -1
        m_unindex = -1
        m_usunindex = -1
        m_ususunindex = -1
        m_usususunindex = -1

        ' The reader on tmp_mdb is closed once every row has been read.
        baum_ds.Close()

        ' The display tree starts collapsed, while the id tree is fully expanded.
        m_ctlTreeViewEx.CollapseAll()
        objTreeNeu.ExpandAll()


        ' The cursor is reset only here and at the early exit.
        K_AR.Cursor = Cursors.Default
    End Sub

End Module
