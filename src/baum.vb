' Builds two trees from the rows of one work group. AR.TreeViewEx1 gets labels with a bold range,
' padding and values, and AR.TreeViewEx2 gets each row's column-0 ID at the same position. The
' method turns zero values into NULL and exits if no group is chosen; otherwise it passes the
' first column of the group's first row to erstell_baum and then reads the joined TMP_BAUM rows in
' RF and pos order. The first row becomes the root, and each later row is placed by its depth: the
' module tables L_index1 to L_index6 turn its chain of parent IDs into child positions, so a
' parent must be read before its children. Option Compare Text makes string comparisons in this
' file case-insensitive.
Option Compare Text

Partial Module baum
    Public Sub baum_lesen()
        Dim i
        Dim pos
        Dim text
        Dim vtext
        Dim sizeline
        Dim zbreite
        Dim stelle As Integer
        Dim anfang
        Dim laenge
        Dim stufe_auslesen

        Dim objBaumneu As Object
        Dim objTreeNeu As Object
        Dim index2
        Dim index3
        Dim index4
        Dim index5
        Dim index6
        Dim baum_cmd As OleDb.OleDbCommand
        Dim baum_ds

        Dim such_textz1
        Dim such_textz2

        ' The wait cursor stays until one of the three exits, and each of them sets it back to
        ' Default.
        AR.Cursor = Cursors.WaitCursor

        aend_typ = "A"

        ' From here on a failing statement is skipped and the next one runs, so a failed
        ' assignment leaves its target holding its previous value; objRootTreeNodeEx, for example,
        ' then keeps the node chosen for an earlier row.
        On Error Resume Next
        ' m_ctlTreeViewEx is the display tree for the whole build, and objForegroundBrush starts
        ' black, which is also the brush in place when the root row is added.
        m_ctlTreeViewEx = AR.TreeViewEx1
        objForegroundBrush = Brushes.Black

        ' Only column 0, the ID column, is cleared in each table. Slots are filled from 0 upward
        ' during this run and lookups search column 0, so an unused slot, holding 0, matches only
        ' a parent ID of 0.
        For i = 0 To 9999
            L_index1(i, 0) = 0
            L_index2(i, 0) = 0
            L_index3(i, 0) = 0
            L_index4(i, 0) = 0
            L_index5(i, 0) = 0
            L_index6(i, 0) = 0
        Next i

        ' These locals are the next free slot in L_index1 to L_index6. Each table is appended to
        ' in row order, so the order of a table's entries follows the order in which their nodes
        ' were added.
        Dim m_rfindex
        Dim m_fnindex
        Dim m_unindex
        Dim m_usunindex
        Dim m_ususunindex
        Dim m_usususunindex

        m_rfindex = 0
        m_fnindex = 0
        m_unindex = 0
        m_usunindex = 0
        m_ususunindex = 0
        m_usususunindex = 0

        ' objTreeNeu is the second tree, which gets each row's ID at the same path as its label in
        ' the display tree.
        objTreeNeu = AR.TreeViewEx2

        baum_cmd = New OleDb.OleDbCommand(sqlstr, con_mdb)
        ' Zero values become NULL across the whole table before the group check, so this update
        ' runs even when no group is chosen and the method exits next.
        sqlstr = "update arbeitszeit_richtwerte set wert = null where wert = 0"
        baum_cmd = New OleDb.OleDbCommand(sqlstr, con_mdb)
        baum_cmd.ExecuteNonQuery()


        If AR.untergruppe3.Text = "" Then
            AR.Cursor = Cursors.Default
            Exit Sub
        End If

        con_mdb.Close()
        ' The shared connection is replaced by a new one opened from datamdb, and the group query
        ' below runs on it.
        con_mdb = New OleDb.OleDbConnection(datamdb)
        con_mdb.Open()

        sqlstr = "select * from arbeitszeit_richtwerte where gewerkid = ? and lkz = 0  and arid = ? order by vor_arid,pos"
        ' OleDb binds parameters by position, not by name, so the two AddWithValue calls must stay
        ' in the order of the ? marks. CInt turns the gewerk and group text boxes into integers.
        cmd_mdb = New OleDb.OleDbCommand(sqlstr, con_mdb)
        cmd_mdb.Parameters.AddWithValue("@gewerkid", CInt(AR.gewerk1.Text))
        cmd_mdb.Parameters.AddWithValue("@arid", CInt(AR.untergruppe3.Text))
        baum_mdb = cmd_mdb.ExecuteReader()

        ' Only the first row of the group is used, and its first column goes to erstell_baum. With
        ' no row, or when the query fails (which resumes in the first branch), the tree is shown
        ' as it is and the build ends.
        If baum_mdb.Read = False Then
            AR.TreeViewEx1.Visible = True
            AR.Cursor = Cursors.Default
            Exit Sub
        Else
            erstell_baum(baum_mdb(0))
        End If
        baum_mdb.Close()

        ' Fields are read by ordinal from select *, so the column order of TMP_BAUM,
        ' arbeitszeit_richtwerte and Einheiten fixes what each index returns. The code uses 0 as
        ' the ID, 3 as the depth, 6 as the label, 7 as the parent ID, 8 as the value and 15 as the
        ' unit text. This reader runs on tmp_mdb.
        sqlstr = "select *  FROM TMP_BAUM INNER JOIN (arbeitszeit_richtwerte LEFT JOIN Einheiten ON arbeitszeit_richtwerte.Einheit = Einheiten.EID) ON TMP_BAUM.ID_ALT = arbeitszeit_richtwerte.ARID where lkz = 0  and vor_arid is not null ORDER BY TMP_BAUM.RF, arbeitszeit_richtwerte.pos"

        cmd_mdb = New OleDb.OleDbCommand(sqlstr, tmp_mdb)
        baum_ds = cmd_mdb.ExecuteReader()
        m_rfindex = 0
        m_fnindex = 0
        m_unindex = 0
        m_usunindex = 0
        m_ususunindex = 0
        m_usususunindex = 0


        ' The first row becomes the root of both trees and is not recorded in any table. With no
        ' rows at all, neither tree gets a root and the loop below does not run.
        If baum_ds.Read() = True Then

            anfang = -1
            laenge = 0
            text = baum_ds(6)
            ' InStr is 1-based. anfang becomes the 0-based start of the bold part and laenge its
            ' length once the tags are removed. Example: "ab<b>cd</b>ef" gives "<b>" at 3, so
            ' anfang = 2, and "</b>" at 8, so laenge = 8 - 2 - 4 = 2 for "cd". Only the first tag
            ' pair is measured, but Replace removes every tag. Without "</b>", laenge stays 0.
            stelle = InStr(text, "<b>", CompareMethod.Text) 'Tag <b>
            If stelle > 0 Then
                anfang = stelle - 1
            End If

            stelle = InStr(baum_ds(6), "</b>", CompareMethod.Text) 'Tag </b>
            If stelle > 0 Then
                laenge = stelle - anfang - 4
            End If

            If anfang >= 0 Then

                text = Replace(baum_ds(6), "<b>", "", , , CompareMethod.Text)
                text = Replace(text, "</b>", "", , , CompareMethod.Text)

            End If

            ' objRootTreeNodeEx is the node that new labels are added under, and it stays on this
            ' root until a row deeper than 1 points it elsewhere.
            objRootTreeNodeEx = AddNodeToTreeView(m_ctlTreeViewEx.Nodes, text, anfang, laenge, 0)

            ' The ID tree gets column 0 with no bold range (-1, 0), so both trees have a node at
            ' the same position.
            objBaumneu = AddNodeToTreeView(objTreeNeu.Nodes, baum_ds(0), -1, 0, 0)

        End If


        ' daten auslesen 

        Do While baum_ds.Read = True

            With m_ctlTreeViewEx

                ' Rows deeper than 1 go under an existing node found through the tables. Every
                ' other row takes the Else branch, is drawn with the blue brush and is recorded in
                ' L_index1.
                If baum_ds(3) > 1 Then

                    ' Each Case looks up the row's parent ID and then walks up one table per level
                    ' to L_index1, turning each ancestor ID into its position among its siblings.
                    ' Those positions form the path from Nodes(0) down to the parent, and the same
                    ' path is applied to both trees. A depth above 7 matches no Case, so both
                    ' targets keep the nodes used for the previous row.
                    Select Case baum_ds(3)


                        ' At depth 2 the parent is a level-1 row, and its slot in L_index1 is also
                        ' its child position under the root. When the loop ends without Exit For,
                        ' i is 10000, which marks the parent as not found.
                        Case 2
                            For i = 0 To 9999
                                If L_index1(i, 0) = baum_ds(7) Then
                                    Exit For
                                End If
                            Next

                            If i = 10000 Then
                                GoTo weiter
                            End If

                            ' This relies on the i-th entry of L_index1 being the i-th child of
                            ' the first root node.
                            objRootTreeNodeEx = m_ctlTreeViewEx.Nodes.Item(0).Nodes.Item(i)

                            objBaumneu = objTreeNeu.Nodes(0).Nodes(i)

                            ' The row is recorded only after its parent was found. A skipped row
                            ' is therefore never in the table, so its children can't find it and
                            ' are skipped as well.
                            L_index2(m_fnindex, 0) = baum_ds(0) 'arid-wert
                            L_index2(m_fnindex, 1) = baum_ds(7) 'vorgänger-arid
                            m_fnindex = m_fnindex + 1

                        ' At depth 3, pos is the parent's slot in L_index2, and L_index2(pos, 1)
                        ' is the grandparent's ID.
                        Case 3

                            For i = 0 To 9999
                                If L_index2(i, 0) = baum_ds(7) Then
                                    Exit For
                                End If
                            Next

                            index2 = -1
                            pos = i

                            If i = 10000 Then
                                GoTo weiter
                            End If

                            ' index2 counts the entries sharing the grandparent ID, up to and
                            ' including the parent, which gives the parent's position among its
                            ' siblings. Counting stops at the parent's own slot, so only entries
                            ' written earlier in this run are counted. Example: slots (20,10),
                            ' (21,10), (30,11), (22,10) with parent 22 give pos = 3 and index2 =
                            ' 2, the third child of node 10.
                            For i = 0 To 9999
                                If L_index2(i, 1) = L_index2(pos, 1) Then
                                    index2 = index2 + 1
                                    If L_index2(i, 0) = baum_ds(7) Then
                                        Exit For
                                    End If
                                End If
                            Next

                            If index2 = -1 Then
                                GoTo weiter
                            End If

                            ' der inhalt von L_index2(pos, 1) muss auf den Index-Wert von L_index1(i, 0) passen
                            ' dieser entspricht dem HauptTreeNode!!!

                            For i = 0 To 9999
                                ' The grandparent ID is looked up in L_index1 to get its child
                                ' position under the root, as at depth 2.
                                If L_index1(i, 0) = L_index2(pos, 1) Then
                                    Exit For
                                End If
                            Next

                            If i = 10000 Then
                                GoTo weiter
                            End If

                            L_index3(m_unindex, 0) = baum_ds(0) 'arid-wert
                            L_index3(m_unindex, 1) = baum_ds(7) 'vorgänger-arid
                            m_unindex = m_unindex + 1

                            ' The path runs from the root to the grandparent at i and then to the
                            ' parent at index2.
                            objRootTreeNodeEx = m_ctlTreeViewEx.Nodes.Item(0).Nodes.Item(i).nodes(index2)

                            objBaumneu = objTreeNeu.Nodes(0).Nodes(i).nodes(index2)

                        ' Depth 4 repeats the depth-3 steps one table higher. It takes index3 from
                        ' L_index3, then index2 from L_index2 using the parent's own parent, then
                        ' i from L_index1.
                        Case 4

                            For i = 0 To 9999
                                If L_index3(i, 0) = baum_ds(7) Then
                                    Exit For
                                End If
                            Next

                            index3 = -1
                            pos = i

                            If i = 10000 Then
                                GoTo weiter
                            End If

                            For i = 0 To 9999
                                If L_index3(i, 1) = L_index3(pos, 1) Then
                                    index3 = index3 + 1
                                    If L_index3(i, 0) = baum_ds(7) Then
                                        Exit For
                                    End If
                                End If
                            Next

                            If index3 = -1 Then
                                GoTo weiter
                            End If

                            ' stufe_auslesen carries the ancestor ID one level up, which the next
                            ' search looks for in the next table down the chain.
                            stufe_auslesen = L_index3(pos, 1)

                            For i = 0 To 9999
                                If L_index2(i, 0) = stufe_auslesen Then
                                    Exit For
                                End If
                            Next

                            index2 = -1
                            pos = i

                            If i = 10000 Then
                                GoTo weiter
                            End If

                            For i = 0 To 9999
                                If L_index2(i, 1) = L_index2(pos, 1) Then
                                    index2 = index2 + 1
                                    If L_index2(i, 0) = stufe_auslesen Then
                                        Exit For
                                    End If
                                End If
                            Next

                            If index2 = -1 Then
                                GoTo weiter
                            End If

                            ' HauptTreeNode
                            For i = 0 To 9999
                                If L_index1(i, 0) = L_index2(pos, 1) Then
                                    Exit For
                                End If
                            Next

                            If i = 10000 Then
                                GoTo weiter
                            End If

                            L_index4(m_usunindex, 0) = baum_ds(0) 'arid-wert
                            L_index4(m_usunindex, 1) = baum_ds(7) 'vorgänger-arid
                            m_usunindex = m_usunindex + 1

                            ' The path runs from the root through i, index2 and index3.
                            objRootTreeNodeEx = m_ctlTreeViewEx.Nodes.Item(0).Nodes.Item(i).nodes(index2).nodes(index3)

                            objBaumneu = objTreeNeu.Nodes(0).Nodes(i).nodes(index2).nodes(index3)

                        ' Depth 5 first goes through L_index4 to get index4, then walks the same
                        ' chain through L_index3, L_index2 and L_index1.
                        Case 5

                            For i = 0 To 9999
                                If L_index4(i, 0) = baum_ds(7) Then
                                    Exit For
                                End If
                            Next

                            index4 = -1
                            pos = i

                            If i = 10000 Then
                                GoTo weiter
                            End If

                            For i = 0 To 9999
                                If L_index4(i, 1) = L_index4(pos, 1) Then
                                    index4 = index4 + 1
                                    If L_index4(i, 0) = baum_ds(7) Then
                                        Exit For
                                    End If
                                End If
                            Next

                            If index4 = -1 Then
                                GoTo weiter
                            End If

                            stufe_auslesen = L_index4(pos, 1)

                            ' So wird der Index3 geprüft
                            For i = 0 To 9999
                                If L_index3(i, 0) = stufe_auslesen Then
                                    Exit For
                                End If
                            Next

                            index3 = -1
                            pos = i

                            If i = 10000 Then
                                GoTo weiter
                            End If

                            For i = 0 To 9999
                                If L_index3(i, 1) = L_index3(pos, 1) Then
                                    index3 = index3 + 1
                                    If L_index3(i, 0) = stufe_auslesen Then
                                        Exit For
                                    End If
                                End If
                            Next

                            If index3 = -1 Then
                                GoTo weiter
                            End If

                            stufe_auslesen = L_index3(pos, 1)

                            ' So wird der Index2 geprüft
                            For i = 0 To 9999
                                If L_index2(i, 0) = stufe_auslesen Then
                                    Exit For
                                End If
                            Next

                            index2 = -1
                            pos = i

                            If i = 10000 Then
                                GoTo weiter
                            End If

                            For i = 0 To 9999
                                If L_index2(i, 1) = L_index2(pos, 1) Then
                                    index2 = index2 + 1
                                    If L_index2(i, 0) = stufe_auslesen Then
                                        Exit For
                                    End If
                                End If
                            Next

                            If index2 = -1 Then
                                GoTo weiter
                            End If

                            For i = 0 To 9999
                                If L_index1(i, 0) = L_index2(pos, 1) Then
                                    Exit For
                                End If
                            Next

                            If i = 10000 Then
                                GoTo weiter
                            End If

                            L_index5(m_ususunindex, 0) = baum_ds(0) 'arid-wert
                            L_index5(m_ususunindex, 1) = baum_ds(7) 'vorgänger-arid
                            m_ususunindex = m_ususunindex + 1

                            objRootTreeNodeEx = m_ctlTreeViewEx.Nodes.Item(0).Nodes.Item(i).nodes(index2).nodes(index3).nodes(index4)

                            objBaumneu = objTreeNeu.Nodes(0).Nodes(i).nodes(index2).nodes(index3).nodes(index4)

                        ' Depth 6 starts in L_index5 for index5 and walks the same chain down to
                        ' L_index1.
                        Case 6

                            For i = 0 To 9999
                                If L_index5(i, 0) = baum_ds(7) Then
                                    Exit For
                                End If
                            Next

                            index5 = -1
                            pos = i

                            If i = 10000 Then
                                GoTo weiter
                            End If

                            For i = 0 To 9999
                                If L_index5(i, 1) = L_index5(pos, 1) Then
                                    index5 = index5 + 1
                                    If L_index5(i, 0) = baum_ds(7) Then
                                        Exit For
                                    End If
                                End If
                            Next

                            If index5 = -1 Then
                                GoTo weiter
                            End If

                            stufe_auslesen = L_index5(pos, 1)

                            ' So wird der Index4 geprüft
                            For i = 0 To 9999
                                If L_index4(i, 0) = stufe_auslesen Then
                                    Exit For
                                End If
                            Next

                            index4 = -1
                            pos = i

                            If i = 10000 Then
                                GoTo weiter
                            End If

                            For i = 0 To 9999
                                If L_index4(i, 1) = L_index4(pos, 1) Then
                                    index4 = index4 + 1
                                    If L_index4(i, 0) = stufe_auslesen Then
                                        Exit For
                                    End If
                                End If
                            Next

                            If index4 = -1 Then
                                GoTo weiter
                            End If

                            stufe_auslesen = L_index4(pos, 1)

                            ' So wird der Index3 geprüft
                            For i = 0 To 9999
                                If L_index3(i, 0) = stufe_auslesen Then
                                    Exit For
                                End If
                            Next

                            index3 = -1
                            pos = i

                            If i = 10000 Then
                                GoTo weiter
                            End If

                            For i = 0 To 9999
                                If L_index3(i, 1) = L_index3(pos, 1) Then
                                    index3 = index3 + 1
                                    If L_index3(i, 0) = stufe_auslesen Then
                                        Exit For
                                    End If
                                End If
                            Next

                            If index3 = -1 Then
                                GoTo weiter
                            End If

                            stufe_auslesen = L_index3(pos, 1)

                            ' So wird der Index2 geprüft
                            For i = 0 To 9999
                                If L_index2(i, 0) = stufe_auslesen Then
                                    Exit For
                                End If
                            Next

                            index2 = -1
                            pos = i

                            If i = 10000 Then
                                GoTo weiter
                            End If

                            For i = 0 To 9999
                                If L_index2(i, 1) = L_index2(pos, 1) Then
                                    index2 = index2 + 1
                                    If L_index2(i, 0) = stufe_auslesen Then
                                        Exit For
                                    End If
                                End If
                            Next

                            If index2 = -1 Then
                                GoTo weiter
                            End If

                            For i = 0 To 9999
                                If L_index1(i, 0) = L_index2(pos, 1) Then
                                    Exit For
                                End If
                            Next

                            If i = 10000 Then
                                GoTo weiter
                            End If

                            ' Depth-6 rows are appended to L_index6, which depth-7 rows also use.
                            L_index6(m_usususunindex, 0) = baum_ds(0) 'arid-wert
                            L_index6(m_usususunindex, 1) = baum_ds(7) 'vorgänger-arid
                            m_usususunindex = m_usususunindex + 1

                            objRootTreeNodeEx = m_ctlTreeViewEx.Nodes.Item(0).Nodes.Item(i).nodes(index2).nodes(index3).nodes(index4).nodes(index5)

                            objBaumneu = objTreeNeu.Nodes(0).Nodes(i).nodes(index2).nodes(index3).nodes(index4).nodes(index5)

                        ' Depth 7 starts in L_index6, which holds both depth-6 and depth-7 rows,
                        ' so the parent search runs over both kinds. Sibling counting still counts
                        ' only the entries with the same parent ID.
                        Case 7

                            For i = 0 To 9999
                                If L_index6(i, 0) = baum_ds(7) Then
                                    Exit For
                                End If
                            Next

                            index6 = -1
                            pos = i

                            If i = 10000 Then
                                GoTo weiter
                            End If

                            For i = 0 To 9999
                                If L_index6(i, 1) = L_index6(pos, 1) Then
                                    index6 = index6 + 1
                                    If L_index6(i, 0) = baum_ds(7) Then
                                        Exit For
                                    End If
                                End If
                            Next

                            If index6 = -1 Then
                                GoTo weiter
                            End If

                            stufe_auslesen = L_index6(pos, 1)

                            ' So wird der Index5 geprüft
                            For i = 0 To 9999
                                If L_index5(i, 0) = stufe_auslesen Then
                                    Exit For
                                End If
                            Next

                            index5 = -1
                            pos = i

                            If i = 10000 Then
                                GoTo weiter
                            End If

                            For i = 0 To 9999
                                If L_index5(i, 1) = L_index5(pos, 1) Then
                                    index5 = index5 + 1
                                    If L_index5(i, 0) = stufe_auslesen Then
                                        Exit For
                                    End If
                                End If
                            Next

                            If index5 = -1 Then
                                GoTo weiter
                            End If

                            stufe_auslesen = L_index5(pos, 1)

                            ' So wird der Index4 geprüft
                            For i = 0 To 9999
                                If L_index4(i, 0) = stufe_auslesen Then
                                    Exit For
                                End If
                            Next

                            index4 = -1
                            pos = i

                            If i = 10000 Then
                                GoTo weiter
                            End If

                            For i = 0 To 9999
                                If L_index4(i, 1) = L_index4(pos, 1) Then
                                    index4 = index4 + 1
                                    If L_index4(i, 0) = stufe_auslesen Then
                                        Exit For
                                    End If
                                End If
                            Next

                            If index4 = -1 Then
                                GoTo weiter
                            End If

                            stufe_auslesen = L_index4(pos, 1)

                            ' So wird der Index3 geprüft
                            For i = 0 To 9999
                                If L_index3(i, 0) = stufe_auslesen Then
                                    Exit For
                                End If
                            Next

                            index3 = -1
                            pos = i

                            If i = 10000 Then
                                GoTo weiter
                            End If

                            For i = 0 To 9999
                                If L_index3(i, 1) = L_index3(pos, 1) Then
                                    index3 = index3 + 1
                                    If L_index3(i, 0) = stufe_auslesen Then
                                        Exit For
                                    End If
                                End If
                            Next

                            If index3 = -1 Then
                                GoTo weiter
                            End If

                            stufe_auslesen = L_index3(pos, 1)

                            ' So wird der Index2 geprüft
                            For i = 0 To 9999
                                If L_index2(i, 0) = stufe_auslesen Then
                                    Exit For
                                End If
                            Next

                            index2 = -1
                            pos = i

                            If i = 10000 Then
                                GoTo weiter
                            End If

                            For i = 0 To 9999
                                If L_index2(i, 1) = L_index2(pos, 1) Then
                                    index2 = index2 + 1
                                    If L_index2(i, 0) = stufe_auslesen Then
                                        Exit For
                                    End If
                                End If
                            Next

                            If index2 = -1 Then
                                GoTo weiter
                            End If

                            For i = 0 To 9999
                                If L_index1(i, 0) = L_index2(pos, 1) Then
                                    Exit For
                                End If
                            Next

                            If i = 10000 Then
                                GoTo weiter
                            End If

                            ' Depth-7 rows share the depth-6 counter, so they are interleaved with
                            ' depth-6 entries in row order.
                            L_index6(m_usususunindex, 0) = baum_ds(0) 'arid-wert
                            L_index6(m_usususunindex, 1) = baum_ds(7) 'vorgänger-arid
                            m_usususunindex = m_usususunindex + 1

                            ' The path runs six steps below the root: i, index2, index3, index4,
                            ' index5 and index6.
                            objRootTreeNodeEx = m_ctlTreeViewEx.Nodes.Item(0).Nodes.Item(i).nodes(index2).nodes(index3).nodes(index4).nodes(index5).nodes(index6)

                            objBaumneu = objTreeNeu.Nodes(0).Nodes(i).nodes(index2).nodes(index3).nodes(index4).nodes(index5).nodes(index6)

                    End Select

                    stufe_auslesen = 70

                    Select Case baum_ds(3)
                        Case 1
                            stufe_auslesen = 92
                        Case 2
                            stufe_auslesen = 91
                        Case 3
                            stufe_auslesen = 88
                        Case 4
                            stufe_auslesen = 86
                        Case 5
                            stufe_auslesen = 84
                        Case 6
                            stufe_auslesen = 78
                        Case 7
                            stufe_auslesen = 70
                        Case 8
                            stufe_auslesen = 65
                        Case 9
                            stufe_auslesen = 60
                        Case 10
                            stufe_auslesen = 55
                    End Select

                    If AR.TreeViewEx1.Width < 970 Then
                        stufe_auslesen = stufe_auslesen - 10
                    End If

                    ' vtext starts as the raw label. Replace runs only when a <b> was found, so a
                    ' label with only "</b>", such as "abc</b>", keeps the tag and gets laenge = 4
                    ' - (-1) - 4 = 1.
                    vtext = baum_ds(6)


                    anfang = -1
                    laenge = 0
                    stelle = InStr(vtext, "<b>", CompareMethod.Text) 'Tag <b>
                    If stelle > 0 Then
                        anfang = stelle - 1
                    End If

                    stelle = InStr(vtext, "</b>", CompareMethod.Text) 'Tag </b>
                    If stelle > 0 Then
                        laenge = stelle - anfang - 4
                    End If

                    If anfang >= 0 Then

                        text = Replace(vtext, "<b>", "", , , CompareMethod.Text)
                        text = Replace(text, "</b>", "", , , CompareMethod.Text)
                        vtext = text

                    End If

                    ' breite Text in TAB bestimmen und nach maxbreite eintellen

                    sizeline = TextRenderer.MeasureText("A", AR.TreeViewEx1.Font)
                    ' Indent is set to the width of "A" in the tree font for every row, and
                    ' zbreite is that width times the depth. Spaces are then added until the label
                    ' width plus zbreite reaches 750 pixels, so the values start near the same
                    ' point at every depth. Example: with "A" 8 pixels wide at depth 3, zbreite is
                    ' 24 and a 500-pixel label is padded to at least 726. A label already that
                    ' wide gets no padding.
                    AR.TreeViewEx1.Indent = sizeline.width
                    sizeline = TextRenderer.MeasureText(vtext, AR.TreeViewEx1.Font)

                    zbreite = AR.TreeViewEx1.Indent * baum_ds(3)
                    While sizeline.width + zbreite < 750
                        vtext = vtext & " "
                        sizeline = TextRenderer.MeasureText(vtext, AR.TreeViewEx1.Font)
                    End While


                    ' objForegroundBrush is black for rows deeper than 1 and blue for level-1
                    ' rows, and it is set before each node is added.
                    objForegroundBrush = Brushes.Black
                    ' A customer value for the same ID is read on pro_mdb, keyed by arid and by
                    ' aktbereich as typ; aktbereich & "" passes an empty string when aktbereich is
                    ' Nothing. The parameters are bound by position.
                    sqlstr = "select * from arbeitszeit_richtwerte_kunde where  lkz = 0  and arid = ? and  typ = ?"

                    kd_mdb = New OleDb.OleDbCommand(sqlstr, pro_mdb)
                    kd_mdb.Parameters.AddWithValue("@arid", baum_ds(0))
                    kd_mdb.Parameters.AddWithValue("@typ", aktbereich & "")
                    ds_mdb = kd_mdb.ExecuteReader()

                    such_textz1 = ""
                    such_textz2 = ""
                    ' The row's value from column 8 is formatted with at least one integer digit
                    ' and two decimals, so 2.5 gives "2.50" and 1234.5 gives "1234.50".
                    such_textz1 = Format(baum_ds(8), "###0.00")

                    ' With a customer row, the label shows the row's value and unit, then two
                    ' tabs, then the customer value from column 1 with the same unit. Without one,
                    ' it shows only the row's value and unit. These rows pass 0 as the last
                    ' argument, and level-1 rows pass 1.
                    If ds_mdb.Read = True Then

                        such_textz2 = Format(ds_mdb(1), "###0.00")

                        AddNodeToTreeView(objRootTreeNodeEx.Nodes, vtext & such_textz1 & " " & baum_ds(15) & ControlChars.Tab & ControlChars.Tab & such_textz2 & " " & baum_ds(15), anfang, laenge, 0)
                    Else

                        AddNodeToTreeView(objRootTreeNodeEx.Nodes, vtext & such_textz1 & " " & baum_ds(15), anfang, laenge, 0)
                    End If
                    ' The customer reader is closed for each row before the next row opens a new
                    ' one.
                    ds_mdb.Close()

                    ' The ID tree gets its child under objBaumneu, which the Select moved in step
                    ' with objRootTreeNodeEx.
                    AddNodeToTreeView(objBaumneu.Nodes, baum_ds(0), -1, 0, 0)

                Else

                    ' Rows at depth 1 or less get the same bold-range handling and padding as
                    ' above, but the text stays in text. The node goes under objRootTreeNodeEx
                    ' wherever the previous rows left it.
                    anfang = -1
                    laenge = 0

                    text = baum_ds(6)


                    stelle = InStr(text, "<b>", CompareMethod.Text) 'Tag <b>
                    If stelle > 0 Then
                        anfang = stelle - 1
                    End If

                    stelle = InStr(text, "</b>", CompareMethod.Text) 'Tag </b>
                    If stelle > 0 Then
                        laenge = stelle - anfang - 4
                    End If

                    If anfang >= 0 Then

                        text = Replace(text, "<b>", "", , , CompareMethod.Text)
                        text = Replace(text, "</b>", "", , , CompareMethod.Text)

                    End If

                    objForegroundBrush = Brushes.Blue

                    ' breite Text in TAB bestimmen und nach maxbreite eintellen

                    sizeline = TextRenderer.MeasureText("A", AR.TreeViewEx1.Font)
                    AR.TreeViewEx1.Indent = sizeline.width
                    sizeline = TextRenderer.MeasureText(text, AR.TreeViewEx1.Font)

                    zbreite = AR.TreeViewEx1.Indent * baum_ds(3)
                    While sizeline.width + zbreite < 750
                        text = text & " "
                        sizeline = TextRenderer.MeasureText(text, AR.TreeViewEx1.Font)
                    End While


                    sqlstr = "select * from arbeitszeit_richtwerte_kunde where  lkz = 0  and arid = ? and  typ = ?"

                    kd_mdb = New OleDb.OleDbCommand(sqlstr, pro_mdb)
                    kd_mdb.Parameters.AddWithValue("@arid", baum_ds(0))
                    kd_mdb.Parameters.AddWithValue("@typ", aktbereich & "")
                    ds_mdb = kd_mdb.ExecuteReader()

                    such_textz1 = ""
                    such_textz2 = ""
                    such_textz1 = Format(baum_ds(8), "###0.00")

                    If ds_mdb.Read = True Then
                        such_textz2 = Format(ds_mdb(1), "###0.00")
                        ' Level-1 labels put one tab between the two values, where deeper rows use
                        ' two.
                        AddNodeToTreeView(objRootTreeNodeEx.Nodes, text & such_textz1 & " " & baum_ds(15) & ControlChars.Tab & such_textz2 & " " & baum_ds(15), anfang, laenge, 1)
                    Else

                        AddNodeToTreeView(objRootTreeNodeEx.Nodes, text & such_textz1 & " " & baum_ds(15), anfang, laenge, 1)
                    End If
                    ds_mdb.Close()

                    ' die kleine Ausnahme

                    AddNodeToTreeView(objBaumneu.Nodes, baum_ds(0), -1, 0, 0)


                    ' The ID goes into the next free slot of L_index1, so its slot equals its
                    ' order among level-1 rows, which is the child position that depth-2 rows use
                    ' under the root.
                    L_index1(m_rfindex, 0) = baum_ds(0)
                    L_index1(m_rfindex, 1) = baum_ds(7)
                    m_rfindex = m_rfindex + 1

                End If

' weiter is the target of every GoTo above. A row whose parent chain is not found gets no node in
' either tree and no table entry, and the loop reads the next row.
weiter:
            End With

        Loop

        m_rfindex = -1
        m_fnindex = -1
        m_unindex = -1
        m_usunindex = -1
        m_ususunindex = -1
        m_usususunindex = -1

        ' L_index1 to L_index6 keep their entries after the reader closes, until the next call
        ' clears column 0.
        baum_ds.Close()

        ' classe ebene 1 expand Ebene 2

        m_ctlTreeViewEx.CollapseAll()
        ' The display tree ends collapsed, while the ID tree is fully expanded.
        objTreeNeu.ExpandAll()

        AR.Cursor = Cursors.Default

    End Sub

End Module
