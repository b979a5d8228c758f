' Builds two tree views side by side from work-time guideline records. TreeViewEx1 gets the
' display text, with an optional bold span, padding and values, and TreeViewEx2 gets a node
' holding only each record's ARID at the same position. The method first turns zero values into
' nulls and reopens the project connection. It then checks that a record exists for the selected
' trade, subgroup and current area, and passes that record's first column to erstell_kbaum. The
' tree rows are then read from a TMP_BAUM join on tmp_mdb, ordered by RF and pos. Each row's
' parent is found through the shared arrays L_index1 to L_index6, and that lookup yields the
' child-index path into both trees. Option Compare Text makes InStr and string comparisons with =
' ignore case.
Option Compare Text

Partial Module baum

    ''' <summary>
    ''' The whole load runs in one pass over the result set, and the level arrays and their counters
    ''' are module state shared across the loop. The method relies on rows arriving parent before
    ''' child, because a row can only be placed under a parent that is already recorded in an array.
    ''' </summary>
    Public Sub kar_baum_lesen()
        ' Most locals are declared As Object, so comparisons, arithmetic and calls such as
        ' Nodes(...) on them are late-bound and resolved at run time.
        Dim i As Object
        Dim j As Object
        Dim baum_cmd As System.Data.OleDb.OleDbCommand
        Dim baum_ds As Object
        Dim m_rfindex As Object
        Dim objTreeNeu As Object
        Dim pos As Object
        Dim text As Object
        Dim maxflz_test As Object
        Dim zbreite As Object
        Dim stufe_auslesen As Object
        Dim m_unindex As Object
        Dim m_fnindex As Object
        Dim index2 As Object
        Dim index3 As Object
        Dim index4 As Object
        Dim m_usunindex As Object
        Dim m_ususunindex As Object
        Dim m_usususunindex As Object
        Dim laenge As Object
        Dim anfang As Object
        Dim textsize As Object
        Dim index5 As Object
        Dim stelle As Integer
        Dim index6 As Object
        Dim objBaumneu As Object
        Dim such_textz1 As Object

        ' The wait cursor is reset on the early exit below and at the end. Because errors resume
        ' at the next statement, an exception cannot skip those resets.
        AR.Cursor = Cursors.WaitCursor
        aend_typ = "A"
        ' From here on a statement that throws is skipped and the next statement runs. A failed
        ' first query ends the load below; a row whose parent is not found is passed over.
        On Error Resume Next
        ' objForegroundBrush is set before each AddNodeToTreeView call: black for the root and for
        ' rows below level 1, blue for level-1 rows.
        m_ctlTreeViewEx = AR.TreeViewEx1
        objForegroundBrush = System.Drawing.Brushes.Black
        ' Only column 0 (the ARID) of each of the 10000 rows is reset, and that is the column
        ' every parent search matches first. Each array therefore needs at least 10000 rows and
        ' two columns.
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
        ' and m_usususunindex for L_index6.
        m_rfindex = 0
        m_fnindex = 0
        m_unindex = 0
        m_usunindex = 0
        m_ususunindex = 0
        m_usususunindex = 0
        ' TreeViewEx2 mirrors TreeViewEx1 node for node but holds only ARIDs, so the same index
        ' path addresses a record in both trees.
        objTreeNeu = AR.TreeViewEx2
        baum_cmd = New System.Data.OleDb.OleDbCommand(sqlstr, con_mdb)

        ' Runs on the project database before the select below, so records whose value was 0 are
        ' read back with a null value.
        sqlstr = "update arbeitszeit_richtwerte set wert = null where wert = 0"
        baum_cmd = New System.Data.OleDb.OleDbCommand(sqlstr, pro_mdb)
        baum_cmd.ExecuteNonQuery()
        pro_mdb.Close()
        pro_mdb = New System.Data.OleDb.OleDbConnection(promdb)
        Call pro_mdb.Open()

        ' OleDb binds the ? placeholders by position, so the three AddWithValue calls must stay in
        ' the order gewerkid, izb_arid, typ.
        sqlstr = "select * from arbeitszeit_richtwerte where gewerkid = ? and lkz = 0  and izb_arid = ? and typ = ? order by vor_arid,pos"

        cmd_mdb = New System.Data.OleDb.OleDbCommand(sqlstr, pro_mdb)
        cmd_mdb.Parameters.AddWithValue("?", CInt(AR.gewerk1.Text))
        cmd_mdb.Parameters.AddWithValue("?", CInt(AR.untergruppe3.Text))
        cmd_mdb.Parameters.AddWithValue("?", aktbereich & "")
        baum_mdb = cmd_mdb.ExecuteReader

        If baum_mdb.Read = False Then
            ' With no matching record, or a failed query (an empty trade or subgroup field among
            ' them), which resumes here, nothing is added to either tree.
            AR.TreeViewEx1.Visible = True
            AR.Cursor = Cursors.Default
            Exit Sub
        Else
            ' Only the first matching record's first column is passed on. Any further rows of this
            ' reader are not read before it is closed.
            Call erstell_kbaum(baum_mdb.Item(0))

        End If
        baum_mdb.Close()
        ' Columns are read by position from select *: 0 ARID, 3 level, 6 text, 7 RefARID, 8 the
        ' value shown, and 17 a column appended after it. Changing the column order of TMP_BAUM,
        ' arbeitszeit_richtwerte1 or Einheiten shifts these positions. The ordering by RF then pos
        ' decides both sibling order and whether a parent is seen before its children.
        sqlstr = "select *  FROM TMP_BAUM INNER JOIN (arbeitszeit_richtwerte1 LEFT JOIN Einheiten ON arbeitszeit_richtwerte1.Einheit = Einheiten.EID) ON TMP_BAUM.ID_ALT = arbeitszeit_richtwerte1.ARID where lkz = 0 ORDER BY TMP_BAUM.RF, arbeitszeit_richtwerte1.pos"
        cmd_mdb = New System.Data.OleDb.OleDbCommand(sqlstr, tmp_mdb)
        baum_ds = cmd_mdb.ExecuteReader
        ' The counters are reset again, so the arrays fill from slot 0 for this result set.
        m_rfindex = 0
        m_fnindex = 0
        m_unindex = 0
        m_usunindex = 0
        m_ususunindex = 0
        m_usususunindex = 0
        ' The first row becomes the single root of both trees, whatever its level, and every later
        ' row is placed below Nodes(0). This row is not entered in any L_index array.
        If baum_ds.Read = True Then
            ' anfang is the 0-based start of the bold text and laenge is its length, for
            ' example "ab<b>cd</b>e" gives 2 and 2. Without "<b>", anfang stays -1 and the text
            ' is left as it is.
            anfang = -1
            laenge = 0
            text = baum_ds.Item(6)
            stelle = InStr(text, "<b>")
            If stelle > 0 Then anfang = stelle - 1
            stelle = InStr(baum_ds.Item(6), "</b>")
            If stelle > 0 Then laenge = stelle - anfang - 4
            If anfang >= 0 Then
                text = Replace(baum_ds.Item(6), "<b>", "")
                text = Replace(text, "</b>", "")
            End If
            ' The root receives the text with the tags removed, together with the bold start and
            ' length. The mirror root receives the row's ARID instead of text.
            objRootTreeNodeEx = AddNodeToTreeView(m_ctlTreeViewEx.Nodes, text,
                            anfang, laenge, Nothing)
            objBaumneu = AddNodeToTreeView(objTreeNeu.Nodes, baum_ds.Item(0), -1, 0, Nothing)
        End If
        Do While baum_ds.Read = True
            With m_ctlTreeViewEx

                ' Rows above level 1 first find their parent node. A level of 1 or lower goes to
                ' the Else branch and is added without any parent search.
                If baum_ds.Item(3) > 1 Then
                    ' A level above 7 matches no Case, so objRootTreeNodeEx and objBaumneu still
                    ' hold the parent used for the previous row, and the row is added there.
                    Select Case baum_ds.Item(3)   'abschnitt
                        Case 2
                            ' The parent of a level-2 row must be a level-1 row. Its slot j in
                            ' L_index1 equals its index among the root's children, because level-1
                            ' rows are appended under the root in the same order.
                            For j = 0 To 9999
                                If L_index1(j, 0) = baum_ds.Item(7) Then
                                    Exit For

                                End If
                            Next
                            ' When the For loop ends without Exit For, j is left at 10000, the
                            ' not-found marker used by every search. The row is then skipped.
                            If j = 10000 Then GoTo Weiter
                            objRootTreeNodeEx = m_ctlTreeViewEx.Nodes(0).Nodes.Item(j)

                            objBaumneu = objTreeNeu.Nodes(0).Nodes(j)
                            ' Recording the row here is what lets level-3 rows find it as a
                            ' parent. A row that is skipped never reaches this line, so its own
                            ' children are skipped as well.
                            L_index2(m_fnindex, 0) = baum_ds.Item(0) 'ARID
                            L_index2(m_fnindex, 1) = baum_ds.Item(7) 'RefARID
                            m_fnindex = m_fnindex + 1
                        Case 3
                            For j = 0 To 9999
                                If L_index2(j, 0) = baum_ds.Item(7) Then
                                    Exit For

                                End If
                            Next
                            index2 = -1
                            pos = j
                            If j = 10000 Then GoTo Weiter
                            ' This counts the entries sharing the parent's RefARID up to and
                            ' including the parent, which gives the parent's index among its
                            ' siblings. For example, with L_index2 rows (101,10), (102,11) and
                            ' (103,10), parent 103 gets index2 1.
                            For j = 0 To 9999
                                If L_index2(j, 1) = L_index2(pos, 1) Then
                                    index2 = index2 + 1
                                    If L_index2(j, 0) = baum_ds.Item(7) Then Exit For
                                End If

                            Next
                            If index2 = -1 Then GoTo Weiter
                            ' Looks up the grandparent, a level-1 row, in L_index1. Its slot gives
                            ' the first index of the path.
                            For j = 0 To 9999
                                If L_index1(j, 0) = L_index2(pos, 1) Then
                                    Exit For
                                End If
                            Next
                            If j = 10000 Then GoTo Weiter
                            L_index3(m_unindex, 0) = baum_ds.Item(0) 'ARID
                            L_index3(m_unindex, 1) = baum_ds.Item(7) 'RefARID
                            m_unindex = m_unindex + 1
                            ' For example, with L_index1 holding ARIDs 10 and 11, and L_index2
                            ' rows (101,10), (102,11) and (103,10), a level-3 row with RefARID 103
                            ' gets index2 1 and j 0. It is therefore placed under
                            ' Nodes(0).Nodes(0).Nodes(1).
                            objRootTreeNodeEx = m_ctlTreeViewEx.Nodes(0).Nodes.Item(j).nodes(index2)
                            objBaumneu = objTreeNeu.Nodes(0).Nodes(j).nodes(index2)


                        ' This uses the same pattern one level deeper: index3 is found among the
                        ' parent's siblings in L_index3, then index2 on the level above, then j in
                        ' L_index1.
                        Case 4
                            For j = 0 To 9999
                                If L_index3(j, 0) = baum_ds.Item(7) Then
                                    Exit For

                                End If
                            Next
                            index3 = -1
                            pos = j
                            If j = 10000 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index3(j, 1) = L_index3(pos, 1) Then
                                    index3 = index3 + 1
                                    If L_index3(j, 0) = baum_ds.Item(7) Then Exit For
                                End If

                            Next
                            If index3 = -1 Then GoTo Weiter
                            ' stufe_auslesen moves one level up, from the parent to the
                            ' grandparent's ARID. The same sibling count is then repeated on the
                            ' level above.
                            stufe_auslesen = L_index3(pos, 1)
                            For j = 0 To 9999
                                If L_index2(j, 0) = stufe_auslesen Then
                                    Exit For
                                End If
                            Next
                            index2 = -1
                            pos = j
                            If j = 10000 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index2(j, 1) = L_index2(pos, 1) Then
                                    index2 = index2 + 1
                                    If L_index2(j, 0) = stufe_auslesen Then Exit For
                                End If

                            Next
                            If index2 = -1 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index1(j, 0) = L_index2(pos, 1) Then
                                    Exit For
                                End If
                            Next
                            If j = 10000 Then GoTo Weiter
                            L_index4(m_usunindex, 0) = baum_ds.Item(0) 'ARID
                            L_index4(m_usunindex, 1) = baum_ds.Item(7) 'RefARID
                            m_usunindex = m_usunindex + 1
                            ' The path is read from the root downward: j, then index2, then
                            ' index3. It is the reverse of the order the indexes were computed in.
                            objRootTreeNodeEx = m_ctlTreeViewEx.Nodes(0).Nodes.Item(j).nodes(index2).nodes(index3)
                            objBaumneu = objTreeNeu.Nodes(0).Nodes(j).nodes(index2).nodes(index3)
                        ' Level 5 climbs three times, L_index4 to L_index3 to L_index2, before
                        ' reading j from L_index1. Any failed step skips the row.
                        Case 5
                            For j = 0 To 9999
                                If L_index4(j, 0) = baum_ds.Item(7) Then
                                    Exit For

                                End If
                            Next
                            index4 = -1
                            pos = j
                            If j = 10000 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index4(j, 1) = L_index4(pos, 1) Then
                                    index4 = index4 + 1
                                    If L_index4(j, 0) = baum_ds.Item(7) Then Exit For
                                End If
                            Next
                            If index4 = -1 Then GoTo Weiter
                            stufe_auslesen = L_index4(pos, 1)
                            For j = 0 To 9999
                                If L_index3(j, 0) = stufe_auslesen Then
                                    Exit For
                                End If
                            Next
                            index3 = -1
                            pos = j
                            If j = 10000 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index3(j, 1) = L_index3(pos, 1) Then
                                    index3 = index3 + 1
                                    If L_index3(j, 0) = stufe_auslesen Then Exit For
                                End If
                            Next
                            If index3 = -1 Then GoTo Weiter
                            stufe_auslesen = L_index3(pos, 1)
                            For j = 0 To 9999
                                If L_index2(j, 0) = stufe_auslesen Then
                                    Exit For
                                End If
                            Next
                            index2 = -1
                            pos = j
                            If j = 10000 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index2(j, 1) = L_index2(pos, 1) Then
                                    index2 = index2 + 1
                                    If L_index2(j, 0) = stufe_auslesen Then Exit For
                                End If

                            Next
                            If index2 = -1 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index1(j, 0) = L_index2(pos, 1) Then
                                    Exit For
                                End If
                            Next
                            If j = 10000 Then GoTo Weiter
                            L_index5(m_ususunindex, 0) = baum_ds.Item(0) 'ARID
                            L_index5(m_ususunindex, 1) = baum_ds.Item(7) 'RefARID
                            m_ususunindex = m_ususunindex + 1
                            objRootTreeNodeEx = m_ctlTreeViewEx.Nodes(0).Nodes.Item(j).nodes(index2).nodes(index3).Nodes(index4)
                            objBaumneu = objTreeNeu.Nodes(0).Nodes(j).nodes(index2).Nodes(index3).nodes(index4)
                        ' Level 6 repeats the climb from L_index5 down to L_index1, giving a
                        ' five-step path below the root.
                        Case 6
                            For j = 0 To 9999
                                If L_index5(j, 0) = baum_ds.Item(7) Then
                                    Exit For

                                End If
                            Next
                            index5 = -1
                            pos = j
                            If j = 10000 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index5(j, 1) = L_index5(pos, 1) Then
                                    index5 = index5 + 1
                                    If L_index5(j, 0) = baum_ds.Item(7) Then Exit For
                                End If
                            Next
                            If index5 = -1 Then GoTo Weiter
                            stufe_auslesen = L_index5(pos, 1)
                            For j = 0 To 9999
                                If L_index4(j, 0) = stufe_auslesen Then
                                    Exit For
                                End If
                            Next
                            index4 = -1
                            pos = j
                            If j = 10000 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index4(j, 1) = L_index4(pos, 1) Then
                                    index4 = index4 + 1
                                    If L_index4(j, 0) = stufe_auslesen Then Exit For
                                End If
                            Next
                            If index4 = -1 Then GoTo Weiter
                            stufe_auslesen = L_index4(pos, 1)
                            For j = 0 To 9999
                                If L_index3(j, 0) = stufe_auslesen Then
                                    Exit For
                                End If
                            Next
                            index3 = -1
                            pos = j
                            If j = 10000 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index3(j, 1) = L_index3(pos, 1) Then
                                    index3 = index3 + 1
                                    If L_index3(j, 0) = stufe_auslesen Then Exit For
                                End If
                            Next
                            If index3 = -1 Then GoTo Weiter
                            stufe_auslesen = L_index3(pos, 1)
                            For j = 0 To 9999
                                If L_index2(j, 0) = stufe_auslesen Then
                                    Exit For
                                End If
                            Next
                            index2 = -1
                            pos = j
                            If j = 10000 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index2(j, 1) = L_index2(pos, 1) Then
                                    index2 = index2 + 1
                                    If L_index2(j, 0) = stufe_auslesen Then Exit For
                                End If
                            Next
                            If index2 = -1 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index1(j, 0) = L_index2(pos, 1) Then
                                    Exit For
                                End If
                            Next
                            If j = 10000 Then GoTo Weiter
                            ' Level-6 rows and level-7 rows share L_index6 and the
                            ' m_usususunindex counter.
                            L_index6(m_usususunindex, 0) = baum_ds.Item(0) 'ARID
                            L_index6(m_usususunindex, 1) = baum_ds.Item(7) 'RefARID
                            m_usususunindex = m_usususunindex + 1
                            objRootTreeNodeEx = m_ctlTreeViewEx.Nodes(0).Nodes.Item(j).nodes(index2).nodes(index3).Nodes(index4).Nodes(index5)
                            objBaumneu = objTreeNeu.Nodes(0).Nodes(j).nodes(index2).Nodes(index3).nodes(index4).Nodes(index5)
                        ' The parent is looked up in L_index6, which holds both level-6 and
                        ' level-7 rows. The climb then goes through L_index5 to L_index2 as in
                        ' Case 6, one level deeper.
                        Case 7
                            For j = 0 To 9999
                                If L_index6(j, 0) = baum_ds.Item(7) Then Exit For

                            Next
                            index6 = -1
                            pos = j
                            If j = 10000 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index6(j, 1) = L_index6(pos, 1) Then
                                    index6 = index6 + 1
                                    If L_index6(j, 0) = baum_ds.Item(7) Then
                                        Exit For

                                    End If
                                End If
                            Next
                            If index6 = -1 Then GoTo Weiter
                            stufe_auslesen = L_index6(pos, 1)
                            For j = 0 To 9999
                                If L_index5(j, 0) = stufe_auslesen Then Exit For
                            Next
                            index5 = -1
                            pos = j
                            If j = 10000 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index5(j, 1) = L_index5(pos, 1) Then
                                    index5 = index5 + 1
                                    If L_index5(j, 0) = stufe_auslesen Then Exit For
                                End If
                            Next
                            If index5 = -1 Then GoTo Weiter
                            stufe_auslesen = L_index5(pos, 1)
                            For j = 0 To 9999
                                If L_index4(j, 0) = stufe_auslesen Then Exit For
                            Next
                            index4 = -1
                            pos = j
                            If j = 10000 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index4(j, 1) = L_index4(pos, 1) Then
                                    index4 = index4 + 1
                                    If L_index4(j, 0) = stufe_auslesen Then
                                        Exit For

                                    End If
                                End If
                            Next
                            If index4 = -1 Then GoTo Weiter
                            stufe_auslesen = L_index4(pos, 1)
                            For j = 0 To 9999
                                If L_index3(j, 0) = stufe_auslesen Then Exit For
                            Next
                            index3 = -1
                            pos = j
                            If j = 10000 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index3(j, 1) = L_index3(pos, 1) Then
                                    index3 = index3 + 1
                                    If L_index3(j, 0) = stufe_auslesen Then
                                        Exit For

                                    End If
                                End If
                            Next
                            If index3 = -1 Then GoTo Weiter
                            stufe_auslesen = L_index3(pos, 1)
                            For j = 0 To 9999
                                If L_index2(j, 0) = stufe_auslesen Then
                                    Exit For
                                End If
                            Next
                            index2 = -1
                            pos = j
                            If j = 10000 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index2(j, 1) = L_index2(pos, 1) Then
                                    index2 = index2 + 1
                                    If L_index2(j, 0) = stufe_auslesen Then Exit For
                                End If
                            Next
                            If index2 = -1 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index1(j, 0) = L_index2(pos, 1) Then
                                    Exit For
                                End If
                            Next
                            If j = 10000 Then GoTo Weiter
                            L_index6(m_usususunindex, 0) = baum_ds.Item(0) 'ARID
                            L_index6(m_usususunindex, 1) = baum_ds.Item(7) 'RefARID
                            m_usususunindex = m_usususunindex + 1
                            objRootTreeNodeEx = m_ctlTreeViewEx.Nodes(0).Nodes.Item(j).nodes(index2).nodes(index3).Nodes(index4).Nodes(index5).Nodes(index6)
                            objBaumneu = objTreeNeu.Nodes(0).Nodes(j).nodes(index2).Nodes(index3).nodes(index4).Nodes(index5).Nodes(index6)

                    End Select
                    maxflz_test = 70
                    'nazter ebene einrücken
                    Select Case baum_ds.Item(3)
                        Case 1
                            maxflz_test = 92
                        Case 2
                            maxflz_test = 91
                        Case 3
                            maxflz_test = 88
                        Case 4
                            maxflz_test = 86
                        Case 5
                            maxflz_test = 84
                        Case 6
                            maxflz_test = 78
                        Case 7
                            maxflz_test = 70
                        Case 8
                            maxflz_test = 65
                        Case 9
                            maxflz_test = 60
                        Case 10
                            maxflz_test = 55
                    End Select
                    If AR.TreeViewEx1.Width < 970 Then
                        maxflz_test = maxflz_test - 10
                    End If
                    ' The bold span is parsed the same way as for the root, on the raw text of
                    ' column 6.
                    text = baum_ds.Item(6)
                    anfang = -1
                    laenge = 0
                    stelle = InStr(text, "<b>")
                    If stelle > 0 Then anfang = stelle - 1
                    stelle = InStr(text, "</b>")
                    If stelle > 0 Then laenge = stelle - anfang - 4
                    If anfang >= 0 Then
                        text = Replace(text, "<b>", "")
                        text = Replace(text, "</b>", "")
                    End If
                    ' Indent is set to the width of "A" in the tree's font, so zbreite, which is
                    ' Indent times the level, approximates how far right this row's text starts.
                    textsize = TextRenderer.MeasureText("A", AR.TreeViewEx1.Font)
                    AR.TreeViewEx1.Indent = textsize.width
                    textsize = TextRenderer.MeasureText(text, AR.TreeViewEx1.Font)
                    zbreite = AR.TreeViewEx1.Indent * baum_ds.Item(3)
                    ' Spaces are appended until the measured text width plus zbreite reaches 750
                    ' pixels, which lines up the values that follow across levels. For example,
                    ' with Indent 8 at level 3, zbreite is 24 and the text is padded until it
                    ' measures at least 726. Text that is already wider is left unpadded.
                    While (textsize.width + zbreite) < 750
                        text = text & " "
                        textsize = TextRenderer.MeasureText(text, AR.TreeViewEx1.Font)
                    End While
                    objForegroundBrush = System.Drawing.Brushes.Black
                    such_textz1 = ""
                    ' A per-row lookup on pro_mdb for a customer record with the same arid and the
                    ' current area. Only its first matching row is used.
                    sqlstr = "select * from arbeitszeit_richtwerte_kunde where  lkz = 0  and arid = ? and  typ = ?"

                    kd_mdb = New System.Data.OleDb.OleDbCommand(sqlstr, pro_mdb)
                    kd_mdb.Parameters.AddWithValue("?", baum_ds.Item(0))
                    kd_mdb.Parameters.AddWithValue("?", aktbereich & "")
                    ds_mdb = kd_mdb.ExecuteReader
                    ' The value is formatted with two decimals and no thousands separator, for
                    ' example 1234.5 becomes "1234.50".
                    such_textz1 = Format(baum_ds.Item(8), "###0.00")
                    If ds_mdb.Read = True Then


                        ' With a customer record, the node text is the row's value and column 17,
                        ' then two tabs, then the customer column 1 and column 17 again. Level-1
                        ' rows use a single tab at this point.
                        AddNodeToTreeView(objRootTreeNodeEx.Nodes, text & such_textz1 & " " & baum_ds.Item(17) & ControlChars.Tab & ControlChars.Tab & ds_mdb.Item(1) & " " & baum_ds.Item(17), anfang, laenge, Nothing)


                    Else
                        AddNodeToTreeView(objRootTreeNodeEx.Nodes, text & such_textz1 & " " & baum_ds.Item(17), anfang, laenge, Nothing)

                    End If
                    ' The customer reader is closed before the next row runs the same query on
                    ' pro_mdb.
                    ds_mdb.Close()

                    ' The mirror node is added in step with the display node, so the child
                    ' positions in both trees stay equal and the index paths work for either tree.
                    AddNodeToTreeView(objBaumneu.Nodes, baum_ds.Item(0), -1, 0, Nothing)
                Else
                    ' Level-1 rows never check their RefARID and are never skipped by a failed
                    ' search.
                    anfang = -1
                    laenge = 0
                    text = baum_ds.Item(6)
                    stelle = InStr(text, "<b>")
                    If stelle > 0 Then anfang = stelle - 1
                    stelle = InStr(text, "</b>")
                    If stelle > 0 Then laenge = stelle - anfang - 4
                    If anfang >= 0 Then
                        text = Replace(text, "<b>", "")
                        text = Replace(text, "</b>", "")
                    End If
                    ' Level-1 rows are added under the current objRootTreeNodeEx and objBaumneu. The
                    ' searches above take the n-th L_index1 entry to be the n-th child of the
                    ' root, which holds only while these still point to the two roots.
                    objForegroundBrush = System.Drawing.Brushes.Blue
                    ' Level-1 rows are padded by character count rather than by measured width.
                    ' The text is filled with spaces to 92 characters, for example a 30-character
                    ' text gets 62 spaces. Text of 92 characters or more gets none.
                    maxflz_test = 92

                    maxflz_test = maxflz_test - Len(text)
                    For i = 1 To maxflz_test
                        text = text & " "
                    Next

                    such_textz1 = ""
                    sqlstr = "select * from arbeitszeit_richtwerte_kunde where  lkz = 0  and arid = ? and  typ = ?"

                    kd_mdb = New System.Data.OleDb.OleDbCommand(sqlstr, pro_mdb)
                    kd_mdb.Parameters.AddWithValue("?", baum_ds.Item(0))
                    kd_mdb.Parameters.AddWithValue("?", aktbereich & "")
                    ds_mdb = kd_mdb.ExecuteReader
                    such_textz1 = Format(baum_ds.Item(8), "###0.00")
                    If ds_mdb.Read = True Then
                        ' Only the level-1 calls pass 1 as the last argument of AddNodeToTreeView,
                        ' where all other calls pass Nothing.
                        AddNodeToTreeView(objRootTreeNodeEx.Nodes, text & such_textz1 & " " & baum_ds.Item(17) & ControlChars.Tab & ds_mdb.Item(1) & " " & baum_ds.Item(17), anfang, laenge, 1)
                    Else
                        AddNodeToTreeView(objRootTreeNodeEx.Nodes, text & such_textz1 & " " & baum_ds.Item(17), anfang, laenge, 1)

                    End If
                    ds_mdb.Close()
                    AddNodeToTreeView(objBaumneu.Nodes, baum_ds.Item(0), -1, 0, Nothing)

                    ' The slot taken here equals the node's index under the root, and level-2 rows
                    ' use that slot as their j.
                    L_index1(m_rfindex, 0) = baum_ds.Item(0) 'ARID
                    L_index1(m_rfindex, 1) = baum_ds.Item(7) 'RefARID
                    m_rfindex = m_rfindex + 1
                End If
' Skipped rows jump here, so they get no node in either tree and no array entry.
Weiter:
            End With
        Loop

        m_rfindex = -1
        m_fnindex = -1
        m_unindex = -1
        m_usunindex = -1
        m_ususunindex = -1
        m_usususunindex = -1
        baum_ds.Close()
        ' The display tree starts collapsed while the ARID tree is fully expanded.
        m_ctlTreeViewEx.CollapseAll()
        objTreeNeu.ExpandAll()
        AR.Cursor = Cursors.Default
    End Sub
End Module
