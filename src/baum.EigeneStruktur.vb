Option Compare Text

Partial Module baum

    ''' <summary>
    ''' Builds the item tree for the trade in gewerk1, the subgroup in untergruppe3 and the area in
    ''' aktbereich. TreeViewEx1 shows the text, price and unit of each item, and TreeViewEx2 holds
    ''' the ARID of each item at the same node path. L_index1 to L_index6 keep ARID and RefARID
    ''' pairs per level in read order, so a parent ARID can be turned into a child-index path.
    ''' </summary>
    Public Sub kar_baum_lesen()
        Dim i As Object
        Dim j As Object
        Dim rec As System.Data.OleDb.OleDbCommand
        Dim li As Object
        Dim count As Object
        Dim root As Object
        Dim stamm As Object
        Dim test As Object
        Dim maxflz_test As Object
        Dim nenner_test As Object
        Dim teilenenner As Object
        Dim huz_pos As Object
        Dim op_pos As Object
        Dim op_item As Object
        Dim huz_item As Object
        Dim LKZ_item As Object
        Dim LKZ_pos As Object
        Dim KD_pos As Object
        Dim pos As Object
        Dim maxwidth As Object
        Dim maxwidth1 As Object
        Dim textsize As Object
        Dim KD_item As Object
        Dim x1 As Integer
        Dim MC As Object
        Dim x As Object
        Dim VK As Object

        AR.Cursor = Cursors.WaitCursor
        aend_typ = "A"
        ' From here on a statement that throws is skipped and the next statement runs. A failed
        ' first query ends the load below; a row whose parent is not found is passed over.
        On Error Resume Next
        m_ctlTreeViewEx = AR.TreeViewEx1
        objForegroundBrush = System.Drawing.Brushes.Black
        ' Only column 0 is cleared, because the parent searches below match ARIDs against column
        ' 0.
        For i = 0 To 9999
            L_index1(i, 0) = 0
            L_index2(i, 0) = 0
            L_index3(i, 0) = 0
            L_index4(i, 0) = 0
            L_index5(i, 0) = 0
            L_index6(i, 0) = 0
        Next
        count = 0
        op_pos = 0
        huz_pos = 0
        LKZ_pos = 0
        KD_pos = 0
        pos = 0
        root = AR.TreeViewEx2
        rec = New System.Data.OleDb.OleDbCommand(sqlstr, con_mdb)

        ' Zero values in wert are stored as null before any item is read. This update runs on the
        ' connection pro_mdb held before the new one below is opened.
        sqlstr = "update arbeitszeit_richtwerte set wert = null where wert = 0"
        rec = New System.Data.OleDb.OleDbCommand(sqlstr, pro_mdb)
        rec.ExecuteNonQuery()
        pro_mdb.Close()
        pro_mdb = New System.Data.OleDb.OleDbConnection(promdb)
        Call pro_mdb.Open()

        ' OLE DB binds ? placeholders by position, so the three parameters must be added in this
        ' order: trade, subgroup, area.
        sqlstr = "select * from arbeitszeit_richtwerte where gewerkid = ? and lkz = 0  and izb_arid = ? and typ = ? order by vor_arid,pos"

        cmd_mdb = New System.Data.OleDb.OleDbCommand(sqlstr, pro_mdb)
        cmd_mdb.Parameters.AddWithValue("?", CInt(AR.gewerk1.Text))
        cmd_mdb.Parameters.AddWithValue("?", CInt(AR.untergruppe3.Text))
        cmd_mdb.Parameters.AddWithValue("?", aktbereich & "")
        baum_mdb = cmd_mdb.ExecuteReader

        ' Only column 0 of the first matching record is passed on. The join below reads TMP_BAUM.
        If baum_mdb.Read = False Then
            ' With no matching record, or a failed query (an empty trade or subgroup field among
            ' them), which resumes here, nothing is added to either tree.
            AR.TreeViewEx1.Visible = True
            AR.Cursor = Cursors.Default
            Exit Sub
        Else
            Call erstell_kbaum(baum_mdb.Item(0))

        End If
        baum_mdb.Close()
        ' A row can only be placed once its parent has been read and recorded. The order by
        ' TMP_BAUM.RF and pos must therefore bring parents before their children.
        sqlstr = "select *  FROM TMP_BAUM INNER JOIN (arbeitszeit_richtwerte1 LEFT JOIN Einheiten ON arbeitszeit_richtwerte1.Einheit = Einheiten.EID) ON TMP_BAUM.ID_ALT = arbeitszeit_richtwerte1.ARID where lkz = 0 ORDER BY TMP_BAUM.RF, arbeitszeit_richtwerte1.pos"
        cmd_mdb = New System.Data.OleDb.OleDbCommand(sqlstr, tmp_mdb)
        li = cmd_mdb.ExecuteReader
        count = 0
        op_pos = 0
        huz_pos = 0
        LKZ_pos = 0
        KD_pos = 0
        pos = 0
        If li.Read = True Then
            ' maxwidth1 is the 0-based start of the bold text and maxwidth is its length, for
            ' example "ab<b>cd</b>e" gives 2 and 2. Without "<b>", maxwidth1 stays -1 and the text
            ' is left as it is.
            maxwidth1 = -1
            maxwidth = 0
            test = li.Item(6)
            x1 = InStr(test, "<b>")
            If x1 > 0 Then maxwidth1 = x1 - 1
            x1 = InStr(li.Item(6), "</b>")
            If x1 > 0 Then maxwidth = x1 - maxwidth1 - 4
            If maxwidth1 >= 0 Then
                test = Replace(li.Item(6), "<b>", "")
                test = Replace(test, "</b>", "")
            End If
            objRootTreeNodeEx = AddNodeToTreeView(m_ctlTreeViewEx.Nodes, test,
                            maxwidth1, maxwidth, Nothing)
            ' The hidden tree gets a node for every visible node, with the ARID as its text. Node
            ' paths found by the searches below are applied to both trees.
            x = AddNodeToTreeView(root.Nodes, li.Item(0), -1, 0, Nothing)
        End If
        Do While li.Read = True
            With m_ctlTreeViewEx

                ' Column 3 is the level of the row. Column 7 is the ARID of its parent, and column
                ' 0 is its own ARID.
                If li.Item(3) > 1 Then
                    Select Case li.Item(3)   'abschnitt
                        Case 2
                            For j = 0 To 9999
                                If L_index1(j, 0) = li.Item(7) Then
                                    Exit For

                                End If
                            Next
                            If j = 10000 Then GoTo Weiter
                            ' Level-1 nodes are added under the root in the order they are stored
                            ' in L_index1, so the row found is also the child index.
                            objRootTreeNodeEx = m_ctlTreeViewEx.Nodes(0).Nodes.Item(j)

                            x = root.Nodes(0).Nodes(j)
                            L_index2(op_pos, 0) = li.Item(0) 'ARID
                            L_index2(op_pos, 1) = li.Item(7) 'RefARID
                            op_pos = op_pos + 1
                        Case 3
                            For j = 0 To 9999
                                If L_index2(j, 0) = li.Item(7) Then
                                    Exit For

                                End If
                            Next
                            ' If the parent is not found, the loop ends with j = 10000, which is
                            ' the not-found marker tested next.
                            op_item = -1
                            stamm = j
                            If j = 10000 Then GoTo Weiter
                            ' This counts the entries sharing the parent's RefARID up to and
                            ' including the parent, which gives the parent's index among its
                            ' siblings. For example, with L_index2 rows (101,10), (102,11) and
                            ' (103,10), parent 103 gets op_item 1.
                            For j = 0 To 9999
                                If L_index2(j, 1) = L_index2(stamm, 1) Then
                                    op_item = op_item + 1
                                    If L_index2(j, 0) = li.Item(7) Then Exit For
                                End If

                            Next
                            If op_item = -1 Then GoTo Weiter
                            ' This finds the level-1 ancestor, whose row index is its child index
                            ' under the root.
                            For j = 0 To 9999
                                If L_index1(j, 0) = L_index2(stamm, 1) Then
                                    Exit For
                                End If
                            Next
                            If j = 10000 Then GoTo Weiter
                            L_index3(huz_pos, 0) = li.Item(0) 'ARID
                            L_index3(huz_pos, 1) = li.Item(7) 'RefARID
                            huz_pos = huz_pos + 1
                            objRootTreeNodeEx = m_ctlTreeViewEx.Nodes(0).Nodes.Item(j).nodes(op_item)
                            x = root.Nodes(0).Nodes(j).nodes(op_item)


                        Case 4
                            For j = 0 To 9999
                                If L_index3(j, 0) = li.Item(7) Then
                                    Exit For

                                End If
                            Next
                            huz_item = -1
                            stamm = j
                            If j = 10000 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index3(j, 1) = L_index3(stamm, 1) Then
                                    huz_item = huz_item + 1
                                    If L_index3(j, 0) = li.Item(7) Then Exit For
                                End If

                            Next
                            If huz_item = -1 Then GoTo Weiter
                            ' teilenenner moves one level up, from the parent to the grandparent's
                            ' ARID. The same sibling count is then repeated on the level above.
                            teilenenner = L_index3(stamm, 1)
                            For j = 0 To 9999
                                If L_index2(j, 0) = teilenenner Then
                                    Exit For
                                End If
                            Next
                            op_item = -1
                            stamm = j
                            If j = 10000 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index2(j, 1) = L_index2(stamm, 1) Then
                                    op_item = op_item + 1
                                    If L_index2(j, 0) = teilenenner Then Exit For
                                End If

                            Next
                            If op_item = -1 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index1(j, 0) = L_index2(stamm, 1) Then
                                    Exit For
                                End If
                            Next
                            If j = 10000 Then GoTo Weiter
                            L_index4(LKZ_pos, 0) = li.Item(0) 'ARID
                            L_index4(LKZ_pos, 1) = li.Item(7) 'RefARID
                            LKZ_pos = LKZ_pos + 1
                            objRootTreeNodeEx = m_ctlTreeViewEx.Nodes(0).Nodes.Item(j).nodes(op_item).nodes(huz_item)
                            x = root.Nodes(0).Nodes(j).nodes(op_item).nodes(huz_item)
                        Case 5
                            For j = 0 To 9999
                                If L_index4(j, 0) = li.Item(7) Then
                                    Exit For

                                End If
                            Next
                            LKZ_item = -1
                            stamm = j
                            If j = 10000 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index4(j, 1) = L_index4(stamm, 1) Then
                                    LKZ_item = LKZ_item + 1
                                    If L_index4(j, 0) = li.Item(7) Then Exit For
                                End If
                            Next
                            If LKZ_item = -1 Then GoTo Weiter
                            teilenenner = L_index4(stamm, 1)
                            For j = 0 To 9999
                                If L_index3(j, 0) = teilenenner Then
                                    Exit For
                                End If
                            Next
                            huz_item = -1
                            stamm = j
                            If j = 10000 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index3(j, 1) = L_index3(stamm, 1) Then
                                    huz_item = huz_item + 1
                                    If L_index3(j, 0) = teilenenner Then Exit For
                                End If
                            Next
                            If huz_item = -1 Then GoTo Weiter
                            teilenenner = L_index3(stamm, 1)
                            For j = 0 To 9999
                                If L_index2(j, 0) = teilenenner Then
                                    Exit For
                                End If
                            Next
                            op_item = -1
                            stamm = j
                            If j = 10000 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index2(j, 1) = L_index2(stamm, 1) Then
                                    op_item = op_item + 1
                                    If L_index2(j, 0) = teilenenner Then Exit For
                                End If

                            Next
                            If op_item = -1 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index1(j, 0) = L_index2(stamm, 1) Then
                                    Exit For
                                End If
                            Next
                            If j = 10000 Then GoTo Weiter
                            L_index5(KD_pos, 0) = li.Item(0) 'ARID
                            L_index5(KD_pos, 1) = li.Item(7) 'RefARID
                            KD_pos = KD_pos + 1
                            objRootTreeNodeEx = m_ctlTreeViewEx.Nodes(0).Nodes.Item(j).nodes(op_item).nodes(huz_item).Nodes(LKZ_item)
                            x = root.Nodes(0).Nodes(j).nodes(op_item).Nodes(huz_item).nodes(LKZ_item)
                        Case 6
                            For j = 0 To 9999
                                If L_index5(j, 0) = li.Item(7) Then
                                    Exit For

                                End If
                            Next
                            KD_item = -1
                            stamm = j
                            If j = 10000 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index5(j, 1) = L_index5(stamm, 1) Then
                                    KD_item = KD_item + 1
                                    If L_index5(j, 0) = li.Item(7) Then Exit For
                                End If
                            Next
                            If KD_item = -1 Then GoTo Weiter
                            teilenenner = L_index5(stamm, 1)
                            For j = 0 To 9999
                                If L_index4(j, 0) = teilenenner Then
                                    Exit For
                                End If
                            Next
                            LKZ_item = -1
                            stamm = j
                            If j = 10000 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index4(j, 1) = L_index4(stamm, 1) Then
                                    LKZ_item = LKZ_item + 1
                                    If L_index4(j, 0) = teilenenner Then Exit For
                                End If
                            Next
                            If LKZ_item = -1 Then GoTo Weiter
                            teilenenner = L_index4(stamm, 1)
                            For j = 0 To 9999
                                If L_index3(j, 0) = teilenenner Then
                                    Exit For
                                End If
                            Next
                            huz_item = -1
                            stamm = j
                            If j = 10000 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index3(j, 1) = L_index3(stamm, 1) Then
                                    huz_item = huz_item + 1
                                    If L_index3(j, 0) = teilenenner Then Exit For
                                End If
                            Next
                            If huz_item = -1 Then GoTo Weiter
                            teilenenner = L_index3(stamm, 1)
                            For j = 0 To 9999
                                If L_index2(j, 0) = teilenenner Then
                                    Exit For
                                End If
                            Next
                            op_item = -1
                            stamm = j
                            If j = 10000 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index2(j, 1) = L_index2(stamm, 1) Then
                                    op_item = op_item + 1
                                    If L_index2(j, 0) = teilenenner Then Exit For
                                End If
                            Next
                            If op_item = -1 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index1(j, 0) = L_index2(stamm, 1) Then
                                    Exit For
                                End If
                            Next
                            If j = 10000 Then GoTo Weiter
                            ' Level-6 rows and level-7 rows share L_index6 and the pos counter.
                            L_index6(pos, 0) = li.Item(0) 'ARID
                            L_index6(pos, 1) = li.Item(7) 'RefARID
                            pos = pos + 1
                            objRootTreeNodeEx = m_ctlTreeViewEx.Nodes(0).Nodes.Item(j).nodes(op_item).nodes(huz_item).Nodes(LKZ_item).Nodes(KD_item)
                            x = root.Nodes(0).Nodes(j).nodes(op_item).Nodes(huz_item).nodes(LKZ_item).Nodes(KD_item)
                        Case 7
                            ' The parent of a level-7 row is searched in L_index6, which holds
                            ' both level-6 and level-7 rows.
                            For j = 0 To 9999
                                If L_index6(j, 0) = li.Item(7) Then Exit For

                            Next
                            MC = -1
                            stamm = j
                            If j = 10000 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index6(j, 1) = L_index6(stamm, 1) Then
                                    MC = MC + 1
                                    If L_index6(j, 0) = li.Item(7) Then
                                        Exit For

                                    End If
                                End If
                            Next
                            If MC = -1 Then GoTo Weiter
                            teilenenner = L_index6(stamm, 1)
                            For j = 0 To 9999
                                If L_index5(j, 0) = teilenenner Then Exit For
                            Next
                            KD_item = -1
                            stamm = j
                            If j = 10000 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index5(j, 1) = L_index5(stamm, 1) Then
                                    KD_item = KD_item + 1
                                    If L_index5(j, 0) = teilenenner Then Exit For
                                End If
                            Next
                            If KD_item = -1 Then GoTo Weiter
                            teilenenner = L_index5(stamm, 1)
                            For j = 0 To 9999
                                If L_index4(j, 0) = teilenenner Then Exit For
                            Next
                            LKZ_item = -1
                            stamm = j
                            If j = 10000 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index4(j, 1) = L_index4(stamm, 1) Then
                                    LKZ_item = LKZ_item + 1
                                    If L_index4(j, 0) = teilenenner Then
                                        Exit For

                                    End If
                                End If
                            Next
                            If LKZ_item = -1 Then GoTo Weiter
                            teilenenner = L_index4(stamm, 1)
                            For j = 0 To 9999
                                If L_index3(j, 0) = teilenenner Then Exit For
                            Next
                            huz_item = -1
                            stamm = j
                            If j = 10000 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index3(j, 1) = L_index3(stamm, 1) Then
                                    huz_item = huz_item + 1
                                    If L_index3(j, 0) = teilenenner Then
                                        Exit For

                                    End If
                                End If
                            Next
                            If huz_item = -1 Then GoTo Weiter
                            teilenenner = L_index3(stamm, 1)
                            For j = 0 To 9999
                                If L_index2(j, 0) = teilenenner Then
                                    Exit For
                                End If
                            Next
                            op_item = -1
                            stamm = j
                            If j = 10000 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index2(j, 1) = L_index2(stamm, 1) Then
                                    op_item = op_item + 1
                                    If L_index2(j, 0) = teilenenner Then Exit For
                                End If
                            Next
                            If op_item = -1 Then GoTo Weiter
                            For j = 0 To 9999
                                If L_index1(j, 0) = L_index2(stamm, 1) Then
                                    Exit For
                                End If
                            Next
                            If j = 10000 Then GoTo Weiter
                            L_index6(pos, 0) = li.Item(0) 'ARID
                            L_index6(pos, 1) = li.Item(7) 'RefARID
                            pos = pos + 1
                            objRootTreeNodeEx = m_ctlTreeViewEx.Nodes(0).Nodes.Item(j).nodes(op_item).nodes(huz_item).Nodes(LKZ_item).Nodes(KD_item).Nodes(MC)
                            x = root.Nodes(0).Nodes(j).nodes(op_item).Nodes(huz_item).nodes(LKZ_item).Nodes(KD_item).Nodes(MC)

                    End Select
                    maxflz_test = 70
                    'nazter ebene einrücken
                    Select Case li.Item(3)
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
                    test = li.Item(6)
                    maxwidth1 = -1
                    maxwidth = 0
                    x1 = InStr(test, "<b>")
                    If x1 > 0 Then maxwidth1 = x1 - 1
                    x1 = InStr(test, "</b>")
                    If x1 > 0 Then maxwidth = x1 - maxwidth1 - 4
                    If maxwidth1 >= 0 Then
                        test = Replace(test, "<b>", "")
                        test = Replace(test, "</b>", "")
                    End If
                    ' The indent per level is the width of "A" in the tree font.
                    textsize = TextRenderer.MeasureText("A", AR.TreeViewEx1.Font)
                    AR.TreeViewEx1.Indent = textsize.width
                    textsize = TextRenderer.MeasureText(test, AR.TreeViewEx1.Font)
                    nenner_test = AR.TreeViewEx1.Indent * li.Item(3)
                    ' The text is padded with spaces until its width plus the indent of its level
                    ' reaches 750 pixels, so the price columns line up across levels. For example,
                    ' with an 8-pixel indent at level 3 the text is padded to at least 726 pixels.
                    ' Text already that wide is left as it is.
                    While (textsize.width + nenner_test) < 750
                        test = test & " "
                        textsize = TextRenderer.MeasureText(test, AR.TreeViewEx1.Font)
                    End While
                    objForegroundBrush = System.Drawing.Brushes.Black
                    VK = ""
                    sqlstr = "select * from arbeitszeit_richtwerte_kunde where  lkz = 0  and arid = ? and  typ = ?"

                    KD_mdb = New System.Data.OleDb.OleDbCommand(sqlstr, pro_mdb)
                    KD_mdb.Parameters.AddWithValue("?", li.Item(0))
                    KD_mdb.Parameters.AddWithValue("?", aktbereich & "")
                    DS_mdb = KD_mdb.ExecuteReader
                    ' Column 8 is shown with two decimals and no group separator, for example 12.5
                    ' becomes "12.50".
                    VK = Format(li.Item(8), "###0.00")
                    If DS_mdb.Read = True Then


                        ' When a customer record exists, its column 1 is appended after two tabs,
                        ' followed by the unit from column 17 again.
                        AddNodeToTreeView(objRootTreeNodeEx.Nodes, test & VK & " " & li.Item(17) & Chr(9) & Chr(9) & DS_mdb.Item(1) & " " & li.Item(17), maxwidth1, maxwidth, Nothing)


                    Else
                        AddNodeToTreeView(objRootTreeNodeEx.Nodes, test & VK & " " & li.Item(17), maxwidth1, maxwidth, Nothing)

                    End If
                    DS_mdb.Close()

                    ' This adds the matching hidden node with the ARID under the node at the same
                    ' path.
                    AddNodeToTreeView(x.Nodes, li.Item(0), -1, 0, Nothing)
                Else
                    maxwidth1 = -1
                    maxwidth = 0
                    test = li.Item(6)
                    x1 = InStr(test, "<b>")
                    If x1 > 0 Then maxwidth1 = x1 - 1
                    x1 = InStr(test, "</b>")
                    If x1 > 0 Then maxwidth = x1 - maxwidth1 - 4
                    If maxwidth1 >= 0 Then
                        test = Replace(test, "<b>", "")
                        test = Replace(test, "</b>", "")
                    End If
                    ' Level-1 rows are added under the current objRootTreeNodeEx and x. The
                    ' searches above take the n-th L_index1 entry to be the n-th child of the
                    ' root, which holds only while these still point to the two roots.
                    objForegroundBrush = System.Drawing.Brushes.Blue
                    maxflz_test = 92

                    ' Level-1 text is padded by character count rather than pixel width. Text of
                    ' 92 characters or more gets no padding.
                    maxflz_test = maxflz_test - Len(test)
                    For i = 1 To maxflz_test
                        test = test & " "
                    Next

                    VK = ""
                    sqlstr = "select * from arbeitszeit_richtwerte_kunde where  lkz = 0  and arid = ? and  typ = ?"

                    KD_mdb = New System.Data.OleDb.OleDbCommand(sqlstr, pro_mdb)
                    KD_mdb.Parameters.AddWithValue("?", li.Item(0))
                    KD_mdb.Parameters.AddWithValue("?", aktbereich & "")
                    DS_mdb = KD_mdb.ExecuteReader
                    VK = Format(li.Item(8), "###0.00")
                    If DS_mdb.Read = True Then
                        ' Level-1 rows put a single tab before the customer price.
                        AddNodeToTreeView(objRootTreeNodeEx.Nodes, test & VK & " " & li.Item(17) & Chr(9) & DS_mdb.Item(1) & " " & li.Item(17), maxwidth1, maxwidth, 1)
                    Else
                        AddNodeToTreeView(objRootTreeNodeEx.Nodes, test & VK & " " & li.Item(17), maxwidth1, maxwidth, 1)

                    End If
                    DS_mdb.Close()
                    AddNodeToTreeView(x.Nodes, li.Item(0), -1, 0, Nothing)

                    ' The record is made only after the node is added, so the row index matches
                    ' the child index under the root.
                    L_index1(count, 0) = li.Item(0) 'ARID
                    L_index1(count, 1) = li.Item(7) 'RefARID
                    count = count + 1
                End If
' A row whose parent chain cannot be resolved ends here with no node in either tree and no index
' entry, so its own children are dropped as well.
Weiter:
            End With
        Loop

        count = -1
        op_pos = -1
        huz_pos = -1
        LKZ_pos = -1
        KD_pos = -1
        pos = -1
        li.Close()
        ' The visible tree starts collapsed. The hidden tree is fully expanded.
        m_ctlTreeViewEx.CollapseAll()
        root.ExpandAll()
        AR.Cursor = Cursors.Default
    End Sub
End Module
