Option Compare Text

Imports System.Data.OleDb

Partial Module baum
    ''' <summary>
    ''' Fills TreeViewEx1 with the text rows and TreeViewEx2 with their record ids, for the trade in
    ''' gewerk1, the subgroup in untergruppe3 and the area in aktbereich.
    ''' </summary>
    Public Sub k_baum_lesen()

        K_AR.Cursor = Cursors.WaitCursor

        aend_typ = "A"
        ' From here on a failing statement is skipped and the next one runs, and the load carries
        ' on. A row whose parent is not found is passed over through weiter.
        On Error Resume Next
        Dim strSelected As Object
        m_ctlTreeViewEx = K_AR.TreeViewEx1
        objForegroundBrush = Brushes.Black
        Dim l1 As Object
        ' Only column 0 (the record id) is reset; column 1 keeps the parent ids of an earlier
        ' call. The sibling counts stop at the matching id, so leftover entries after it are never
        ' counted.
        For l1 = 0 To 9999
            L_index1(l1, 0) = 0
            L_index2(l1, 0) = 0
            L_index3(l1, 0) = 0
            L_index4(l1, 0) = 0
            L_index5(l1, 0) = 0
            L_index6(l1, 0) = 0
        Next
        Dim tr1, tr2, tr3, tr4, tr5, tr6 As Object
        tr1 = 0
        tr2 = 0
        tr3 = 0
        tr4 = 0
        tr5 = 0
        tr6 = 0
        Dim b1, b2, b3, b4, b5, b11, b22, b33, b44, b55 As Object


        Dim objRootTreeNodeEx_a As Object
        Dim tree As Object
        tree = K_AR.TreeViewEx2
        Dim cmd_tmp As OleDbCommand
        cmd_tmp = New OleDbCommand(sqlstr, con_mdb)

        ' Runs on the connection held in pro_mdb before the next lines replace it with a new one.
        sqlstr = "update arbeitszeit_richtwerte set wert = null where wert = 0"

        cmd_tmp = New OleDbCommand(sqlstr, pro_mdb)
        cmd_tmp.ExecuteNonQuery()
        pro_mdb.Close()
        pro_mdb = New OleDbConnection(promdb)
        pro_mdb.Open()
        Dim pos As Integer
        Dim ln, len_, neu, textgroesse As Object
        ' OleDb binds parameters by position, so the AddWithValue calls must stay in the order of
        ' the ? marks.
        sqlstr = "select * from arbeitszeit_richtwerte where gewerkid = ? and lkz = 0  and izb_arid = ? and typ = ? order by vor_arid,pos"

        cmd_mdb = New OleDbCommand(sqlstr, pro_mdb)
        cmd_mdb.Parameters.AddWithValue("@gewerkid", AR.gewerk1.Text)
        cmd_mdb.Parameters.AddWithValue("@izb_arid", AR.untergruppe3.Text)
        ' Concatenating with "" turns Nothing into an empty string.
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
            erstell_kbaum(baum_mdb(0))
        End If
        baum_mdb.Close()


        ' Columns are read by position from select * over the join, so the column order of
        ' TMP_BAUM, arbeitszeit_richtwerte1 and Einheiten fixes what indexes 0, 3, 6, 7, 8 and 17
        ' mean. Here 3 is used as the level, 6 as the text and 7 as the parent id.
        sqlstr = "select *  " & _
        "FROM TMP_BAUM INNER JOIN (arbeitszeit_richtwerte1 LEFT JOIN Einheiten ON arbeitszeit_richtwerte1.Einheit = Einheiten.EID) ON TMP_BAUM.ID_ALT = arbeitszeit_richtwerte1.ARID " & _
        "where lkz = 0 " & _
        "ORDER BY TMP_BAUM.RF, arbeitszeit_richtwerte1.pos"
        cmd_mdb = New OleDbCommand(sqlstr, tmp_mdb)
        Dim pos_mdb
        pos_mdb = cmd_mdb.ExecuteReader
        tr1 = 0
        tr2 = 0
        tr3 = 0
        tr4 = 0
        tr5 = 0
        tr6 = 0

        Dim breite, oldgruppe
        ' The first row becomes the root of both trees and is not recorded in any L_index table.
        If pos_mdb.Read() = True Then
            oldgruppe = -1
            len_ = 0

            ln = pos_mdb(6)
            ' Bold markup: oldgruppe is the zero-based offset of the first "<b>", and len_ is the
            ' length of the text between it and "</b>". Example: "ab<b>cd</b>e" gives oldgruppe 2
            ' and len_ 8 - 2 - 4 = 2, which is "cd" in the stripped text "abcde".
            pos = InStr(ln, "<b>", CompareMethod.Text)
            If pos > 0 Then
                oldgruppe = pos - 1
            End If
            pos = InStr(pos_mdb(6), "</b>", CompareMethod.Text)
            If pos > 0 Then
                len_ = pos - oldgruppe - 4
            End If
            If oldgruppe >= 0 Then
                ln = Replace(pos_mdb(6), "<b>", "", 1, -1, CompareMethod.Text)
                ln = Replace(ln, "</b>", "", 1, -1, CompareMethod.Text)
            End If


            objRootTreeNodeEx = AddNodeToTreeView(m_ctlTreeViewEx.Nodes, ln, oldgruppe, len_, 0)

            ' TreeViewEx2 gets a node for every node added to TreeViewEx1, with the record id as
            ' its text, so a node path in one tree leads to the matching id in the other. The add
            ' calls must stay paired.
            objRootTreeNodeEx_a = AddNodeToTreeView(tree.Nodes, pos_mdb(0), -1, 0, 0)



        End If
        ' Rows must arrive parent before child. Each level looks up its parent id (column 7) in
        ' the table one level up, and a row whose parent is not yet recorded is skipped through
        ' weiter.
        Do While pos_mdb.Read() = True
            With m_ctlTreeViewEx

                Select Case pos_mdb(3)
                    Case Is > 1
                        Select Case pos_mdb(3)
                            Case 2    ' Gruppe 1

                                For l1 = 0 To 9999
                                    If L_index1(l1, 0) = pos_mdb(7) Then
                                        Exit For
                                    End If

                                Next
                                If l1 = 10000 Then
                                    GoTo weiter
                                End If
                                ' The parent's position in L_index1 is used directly as the child
                                ' index under the root, so the root's children must be exactly the
                                ' recorded level-1 rows, in that order.
                                objRootTreeNodeEx = m_ctlTreeViewEx.Nodes(0).Nodes.Item(l1)
                                objRootTreeNodeEx_a = tree.Nodes(0).Nodes(l1)

                                ' Each L_index table keeps the record id in column 0 and the
                                ' parent id in column 1. The matching tr counter is the next free
                                ' row.
                                L_index2(tr2, 0) = pos_mdb(0)
                                L_index2(tr2, 1) = pos_mdb(7)

                                tr2 = tr2 + 1
                            Case 3 ' Gruppe 2
                                For l1 = 0 To 9999
                                    If L_index2(l1, 0) = pos_mdb(7) Then
                                        Exit For
                                    End If

                                Next
                                b1 = -1
                                b11 = l1
                                ' A For loop that runs through without Exit For leaves l1 at
                                ' 10000, so this means the parent id was not found.
                                If l1 = 10000 Then
                                    GoTo weiter
                                End If
                                ' b1 becomes the parent's zero-based position among the L_index2
                                ' entries that share its own parent, which is its child index in
                                ' the tree. Example: entries A(P), B(Q), C(P) give b1 = 1 for C.
                                ' This holds only while entries are recorded in the same order as
                                ' their nodes are added.
                                For l1 = 0 To 9999
                                    If L_index2(l1, 1) = L_index2(b11, 1) Then
                                        b1 = b1 + 1
                                        If L_index2(l1, 0) = pos_mdb(7) Then
                                            Exit For
                                        End If
                                    End If
                                Next

                                If b1 = -1 Then
                                    GoTo weiter
                                End If

                                For l1 = 0 To 9999
                                    If L_index1(l1, 0) = L_index2(b11, 1) Then
                                        Exit For
                                    End If

                                Next
                                If l1 = 10000 Then
                                    GoTo weiter
                                End If
                                L_index3(tr3, 0) = pos_mdb(0)
                                L_index3(tr3, 1) = pos_mdb(7)
                                tr3 = tr3 + 1

                                objRootTreeNodeEx = m_ctlTreeViewEx.Nodes(0).Nodes.Item(l1).nodes(b1)

                                objRootTreeNodeEx_a = tree.Nodes(0).Nodes(l1).nodes(b1)

                            Case 4
                                For l1 = 0 To 9999

                                    If L_index3(l1, 0) = pos_mdb(7) Then
                                        Exit For
                                    End If
                                Next

                                b1 = -1
                                b11 = l1

                                If l1 = 10000 Then
                                    GoTo weiter
                                End If

                                For l1 = 0 To 9999

                                    If L_index3(l1, 1) = L_index3(b11, 1) Then
                                        b1 = b1 + 1
                                        If L_index3(l1, 0) = pos_mdb(7) Then
                                            Exit For
                                        End If
                                    End If
                                Next

                                If b1 = -1 Then
                                    GoTo weiter
                                End If

                                ' Level 4 and deeper repeat the same step once per level: find the
                                ' ancestor, count its position among its siblings, and move up
                                ' until the level-1 ancestor gives l1.
                                strSelected = L_index3(b11, 1)
                                For l1 = 0 To 9999
                                    If L_index2(l1, 0) = strSelected Then

                                        Exit For
                                    End If

                                Next
                                b2 = -1
                                b22 = l1

                                If l1 = 10000 Then
                                    GoTo weiter
                                End If
                                For l1 = 0 To 9999
                                    If L_index2(l1, 1) = L_index2(b22, 1) Then
                                        b2 = b2 + 1
                                        If L_index2(l1, 0) = strSelected Then
                                            Exit For
                                        End If

                                    End If

                                Next
                                If b2 = -1 Then
                                    GoTo weiter
                                End If
                                For l1 = 0 To 9999
                                    If L_index1(l1, 0) = L_index2(b22, 1) Then

                                        Exit For
                                    End If

                                Next
                                If l1 = 10000 Then
                                    GoTo weiter
                                End If
                                L_index4(tr4, 0) = pos_mdb(0)
                                L_index4(tr4, 1) = pos_mdb(7)
                                tr4 = tr4 + 1


                                objRootTreeNodeEx = m_ctlTreeViewEx.Nodes(0).Nodes.Item(l1).nodes(b2).nodes(b1)

                                objRootTreeNodeEx_a = tree.Nodes(0).Nodes(l1).nodes(b2).nodes(b1)

                            Case 5
                                For l1 = 0 To 9999
                                    If L_index4(l1, 0) = pos_mdb(7) Then
                                        Exit For
                                    End If

                                Next
                                b1 = -1
                                b11 = l1
                                If l1 = 10000 Then
                                    GoTo weiter
                                End If
                                For l1 = 0 To 9999
                                    If L_index4(l1, 1) = L_index4(b11, 1) Then
                                        b1 = b1 + 1

                                        If L_index4(l1, 0) = pos_mdb(7) Then
                                            Exit For
                                        End If
                                    End If
                                Next

                                If b1 = -1 Then
                                    GoTo weiter
                                End If
                                strSelected = L_index4(b11, 1)
                                For l1 = 0 To 9999

                                    If L_index3(l1, 0) = strSelected Then

                                        Exit For
                                    End If
                                Next
                                b2 = -1
                                b22 = l1
                                If l1 = 10000 Then
                                    GoTo weiter
                                End If
                                For l1 = 0 To 9999
                                    If L_index3(l1, 1) = L_index3(b22, 1) Then
                                        b2 = b2 + 1
                                        If L_index3(l1, 0) = strSelected Then
                                            Exit For
                                        End If
                                    End If

                                Next

                                If b2 = -1 Then
                                    GoTo weiter
                                End If
                                strSelected = L_index3(b22, 1)
                                For l1 = 0 To 9999

                                    If L_index2(l1, 0) = strSelected Then

                                        Exit For
                                    End If
                                Next
                                b3 = -1
                                b33 = l1
                                If l1 = 10000 Then
                                    GoTo weiter
                                End If
                                For l1 = 0 To 9999
                                    If L_index2(l1, 1) = L_index2(b33, 1) Then
                                        b3 = b3 + 1

                                        If L_index2(l1, 0) = strSelected Then
                                            Exit For
                                        End If


                                    End If

                                Next
                                If b3 = -1 Then
                                    GoTo weiter
                                End If

                                For l1 = 0 To 9999

                                    If L_index1(l1, 0) = L_index2(b33, 1) Then

                                        Exit For
                                    End If
                                Next
                                If l1 = 10000 Then
                                    GoTo weiter
                                End If

                                L_index5(tr5, 0) = pos_mdb(0)
                                L_index5(tr5, 1) = pos_mdb(7)
                                tr5 = tr5 + 1


                                objRootTreeNodeEx = m_ctlTreeViewEx.Nodes(0).Nodes.Item(l1).nodes(b3).nodes(b2).nodes(b1)

                                objRootTreeNodeEx_a = tree.Nodes(0).Nodes(l1).nodes(b3).nodes(b2).nodes(b1)

                            Case 6
                                For l1 = 0 To 9999
                                    If L_index5(l1, 0) = pos_mdb(7) Then
                                        Exit For
                                    End If

                                Next
                                b1 = -1
                                b11 = l1
                                If l1 = 10000 Then
                                    GoTo weiter
                                End If
                                For l1 = 0 To 9999
                                    If L_index5(l1, 1) = L_index5(b11, 1) Then
                                        b1 = b1 + 1

                                        If L_index5(l1, 0) = pos_mdb(7) Then
                                            Exit For
                                        End If
                                    End If
                                Next

                                If b1 = -1 Then
                                    GoTo weiter
                                End If
                                strSelected = L_index5(b11, 1)
                                For l1 = 0 To 9999

                                    If L_index4(l1, 0) = strSelected Then

                                        Exit For
                                    End If
                                Next
                                b2 = -1
                                b22 = l1
                                If l1 = 10000 Then
                                    GoTo weiter
                                End If
                                For l1 = 0 To 9999
                                    If L_index4(l1, 1) = L_index4(b22, 1) Then
                                        b2 = b2 + 1

                                        If L_index4(l1, 0) = strSelected Then
                                            Exit For
                                        End If

                                    End If
                                Next

                                If b2 = -1 Then
                                    GoTo weiter
                                End If
                                strSelected = L_index4(b22, 1)
                                For l1 = 0 To 9999

                                    If L_index3(l1, 0) = strSelected Then

                                        Exit For
                                    End If
                                Next
                                b3 = -1
                                b33 = l1
                                If l1 = 10000 Then
                                    GoTo weiter
                                End If
                                For l1 = 0 To 9999
                                    If L_index3(l1, 1) = L_index3(b33, 1) Then
                                        b3 = b3 + 1
                                        If L_index3(l1, 0) = strSelected Then
                                            Exit For
                                        End If
                                    End If

                                Next
                                If b3 = -1 Then
                                    GoTo weiter
                                End If

                                strSelected = L_index3(b33, 1)
                                For l1 = 0 To 9999

                                    If L_index2(l1, 0) = strSelected Then

                                        Exit For
                                    End If

                                Next
                                b4 = -1
                                b44 = l1
                                If l1 = 10000 Then
                                    GoTo weiter
                                End If
                                For l1 = 0 To 9999
                                    If L_index2(l1, 1) = L_index2(b44, 1) Then
                                        b4 = b4 + 1

                                        If L_index2(l1, 0) = strSelected Then
                                            Exit For
                                        End If
                                    End If

                                Next

                                If b4 = -1 Then
                                    GoTo weiter
                                End If

                                For l1 = 0 To 9999

                                    If L_index1(l1, 0) = L_index2(b44, 1) Then

                                        Exit For
                                    End If
                                Next
                                If l1 = 10000 Then
                                    GoTo weiter
                                End If

                                L_index6(tr6, 0) = pos_mdb(0)
                                L_index6(tr6, 1) = pos_mdb(7)
                                tr6 = tr6 + 1


                                objRootTreeNodeEx = m_ctlTreeViewEx.Nodes(0).Nodes.Item(l1).nodes(b4).nodes(b3).nodes(b2).nodes(b1)

                                objRootTreeNodeEx_a = tree.Nodes(0).Nodes(l1).nodes(b4).nodes(b3).nodes(b2).nodes(b1)

                            Case 7
                                For l1 = 0 To 9999
                                    If L_index6(l1, 0) = pos_mdb(7) Then
                                        Exit For
                                    End If

                                Next
                                b1 = -1
                                b11 = l1
                                If l1 = 10000 Then
                                    GoTo weiter
                                End If
                                For l1 = 0 To 9999
                                    If L_index6(l1, 1) = L_index6(b11, 1) Then
                                        b1 = b1 + 1

                                        If L_index6(l1, 0) = pos_mdb(7) Then
                                            Exit For
                                        End If
                                    End If
                                Next

                                If b1 = -1 Then
                                    GoTo weiter
                                End If
                                strSelected = L_index6(b11, 1)
                                For l1 = 0 To 9999

                                    If L_index5(l1, 0) = strSelected Then

                                        Exit For
                                    End If
                                Next
                                b2 = -1
                                b22 = l1
                                If l1 = 10000 Then
                                    GoTo weiter
                                End If
                                For l1 = 0 To 9999
                                    If L_index5(l1, 1) = L_index5(b22, 1) Then
                                        b2 = b2 + 1

                                        If L_index5(l1, 0) = strSelected Then
                                            Exit For
                                        End If

                                    End If
                                Next

                                If b2 = -1 Then
                                    GoTo weiter
                                End If
                                strSelected = L_index5(b22, 1)
                                For l1 = 0 To 9999

                                    If L_index4(l1, 0) = strSelected Then

                                        Exit For
                                    End If
                                Next
                                b3 = -1
                                b33 = l1
                                If l1 = 10000 Then
                                    GoTo weiter
                                End If
                                For l1 = 0 To 9999
                                    If L_index4(l1, 1) = L_index4(b33, 1) Then
                                        b3 = b3 + 1

                                        If L_index4(l1, 0) = strSelected Then
                                            Exit For
                                        End If

                                    End If
                                Next

                                If b3 = -1 Then
                                    GoTo weiter
                                End If
                                strSelected = L_index4(b33, 1)
                                For l1 = 0 To 9999

                                    If L_index3(l1, 0) = strSelected Then

                                        Exit For
                                    End If
                                Next
                                b4 = -1
                                b44 = l1
                                If l1 = 10000 Then
                                    GoTo weiter
                                End If
                                For l1 = 0 To 9999
                                    If L_index3(l1, 1) = L_index3(b44, 1) Then
                                        b4 = b4 + 1
                                        If L_index3(l1, 0) = strSelected Then
                                            Exit For
                                        End If
                                    End If

                                Next
                                If b4 = -1 Then
                                    GoTo weiter
                                End If

                                strSelected = L_index3(b44, 1)
                                For l1 = 0 To 9999

                                    If L_index2(l1, 0) = strSelected Then

                                        Exit For
                                    End If

                                Next
                                b5 = -1
                                b55 = l1
                                If l1 = 10000 Then
                                    GoTo weiter
                                End If
                                For l1 = 0 To 9999
                                    If L_index2(l1, 1) = L_index2(b55, 1) Then
                                        b5 = b5 + 1

                                        If L_index2(l1, 0) = strSelected Then
                                            Exit For
                                        End If
                                    End If

                                Next

                                If b5 = -1 Then
                                    GoTo weiter
                                End If

                                For l1 = 0 To 9999

                                    If L_index1(l1, 0) = L_index2(b55, 1) Then

                                        Exit For
                                    End If
                                Next
                                If l1 = 10000 Then
                                    GoTo weiter
                                End If

                                ' Level-7 rows are recorded in L_index6 as well.
                                L_index6(tr6, 0) = pos_mdb(0)
                                L_index6(tr6, 1) = pos_mdb(7)
                                tr6 = tr6 + 1


                                objRootTreeNodeEx = m_ctlTreeViewEx.Nodes(0).Nodes.Item(l1).nodes(b5).nodes(b4).nodes(b3).nodes(b2).nodes(b1)

                                objRootTreeNodeEx_a = tree.Nodes(0).Nodes(l1).nodes(b5).nodes(b4).nodes(b3).nodes(b2).nodes(b1)

                        End Select
                        breite = 70
                        Select Case pos_mdb(3)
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
                        ln = pos_mdb(6)
                        oldgruppe = -1
                        len_ = 0
                        ' Same bold-range parsing as for the root row. The padding below only
                        ' appends, so the offsets stay valid.
                        pos = InStr(ln, "<b>", CompareMethod.Text)
                        If pos > 0 Then
                            oldgruppe = pos - 1
                        End If
                        pos = InStr(ln, "</b>", CompareMethod.Text)
                        If pos > 0 Then
                            len_ = pos - oldgruppe - 4
                        End If


                        If oldgruppe >= 0 Then
                            neu = Replace(ln, "<b>", "", 1, -1, CompareMethod.Text)
                            neu = Replace(neu, "</b>", "", 1, -1, CompareMethod.Text)
                            ln = neu
                        End If
                        ' Indent is set to the width of one "A" in the tree's font, so the
                        ' indentation and the 750-pixel padding scale with the font.
                        textgroesse = TextRenderer.MeasureText("A", K_AR.TreeViewEx1.Font)
                        K_AR.TreeViewEx1.Indent = textgroesse.width

                        textgroesse = TextRenderer.MeasureText(ln, K_AR.TreeViewEx1.Font)

                        Dim len_1
                        len_1 = K_AR.TreeViewEx1.Indent * pos_mdb(3)

                        ' Pads with spaces until the text plus the level's indent reaches 750
                        ' pixels, so the value column lines up at every depth. Example: Indent 8
                        ' at level 3 gives 24, so padding stops once the text measures at least
                        ' 726.
                        Do While textgroesse.width + len_1 < 750
                            ln = ln & " "
                            textgroesse = TextRenderer.MeasureText(ln, K_AR.TreeViewEx1.Font)

                        Loop

                        objForegroundBrush = Brushes.Black
                        Dim ln2 As Object
                        ln2 = ""
                        ' When a customer row exists, its value follows after tabs with the same
                        ' unit. Without one, only the standard value is shown.
                        sqlstr = "select * from arbeitszeit_richtwerte_kunde where  lkz = 0  and arid = ? and  typ = ?"
                        kd_mdb = New OleDbCommand(sqlstr, pro_mdb)
                        kd_mdb.Parameters.AddWithValue("@arid", pos_mdb(0))
                        kd_mdb.Parameters.AddWithValue("@typ", aktbereich & "")
                        ds_mdb = kd_mdb.ExecuteReader
                        ' "###0.00" always gives two decimals and no thousands separator: 12.5
                        ' becomes "12.50", 1234.567 becomes "1234.57".
                        ln2 = Format(pos_mdb(8), "###0.00")
                        If ds_mdb.Read Then


                            AddNodeToTreeView(objRootTreeNodeEx.Nodes, ln & ln2 & " " & pos_mdb(17) & ControlChars.Tab & ControlChars.Tab & ds_mdb(1) & " " & pos_mdb(17), oldgruppe, len_, 0)
                        Else


                            AddNodeToTreeView(objRootTreeNodeEx.Nodes, ln & ln2 & " " & pos_mdb(17), oldgruppe, len_, 0)
                        End If
                        ds_mdb.Close()


                        AddNodeToTreeView(objRootTreeNodeEx_a.Nodes, pos_mdb(0), -1, 0, 0)

                    ' Rows of level 1 or lower are added under objRootTreeNodeEx, which deeper
                    ' rows move away from the root. The L_index1 positions therefore match the
                    ' root's children only while level-1 rows come before any deeper row.
                    Case Else

                        oldgruppe = -1
                        len_ = 0
                        ln = pos_mdb(6)
                        pos = InStr(ln, "<b>", CompareMethod.Text)
                        If pos > 0 Then
                            oldgruppe = pos - 1
                        End If
                        pos = InStr(ln, "</b>", CompareMethod.Text)
                        If pos > 0 Then
                            len_ = pos - oldgruppe - 4
                        End If


                        If oldgruppe >= 0 Then
                            ln = Replace(ln, "<b>", "", 1, -1, CompareMethod.Text)
                            ln = Replace(ln, "</b>", "", 1, -1, CompareMethod.Text)
                        End If
                        ' Level-1 rows are added while objForegroundBrush is blue. The other rows
                        ' set it back to black.
                        objForegroundBrush = Brushes.Blue
                        breite = 92
                        ' Level-1 rows are padded by character count, not measured width. A
                        ' 30-character text gets 62 spaces, and text of 92 characters or more gets
                        ' none.
                        breite = breite - Len(ln)

                        For l1 = 1 To breite
                            ln = ln & " "

                        Next
                        Dim ln2 As Object
                        ln2 = ""
                        sqlstr = "select * from arbeitszeit_richtwerte_kunde where  lkz = 0  and arid = ? and  typ = ?"
                        kd_mdb = New OleDbCommand(sqlstr, pro_mdb)
                        kd_mdb.Parameters.AddWithValue("@arid", pos_mdb(0))
                        kd_mdb.Parameters.AddWithValue("@typ", aktbereich & "")
                        ds_mdb = kd_mdb.ExecuteReader
                        ln2 = Format(pos_mdb(8), "###0.00")


                        If ds_mdb.Read Then

                            AddNodeToTreeView(objRootTreeNodeEx.Nodes, ln & ln2 & " " & pos_mdb(17) & ControlChars.Tab & ds_mdb(1) & " " & pos_mdb(17), oldgruppe, len_, 1)
                        Else

                            AddNodeToTreeView(objRootTreeNodeEx.Nodes, ln & ln2 & " " & pos_mdb(17), oldgruppe, len_, 1)

                        End If
                        ds_mdb.Close()

                        AddNodeToTreeView(objRootTreeNodeEx_a.Nodes, pos_mdb(0), -1, 0, 0)


                        L_index1(tr1, 0) = pos_mdb(0)

                        L_index1(tr1, 1) = pos_mdb(7)

                        tr1 = tr1 + 1


                End Select
weiter:
            End With
        Loop


        tr1 = -1
        tr2 = -1
        tr3 = -1
        tr4 = -1
        tr5 = -1
        tr6 = -1

        pos_mdb.Close()

        m_ctlTreeViewEx.CollapseAll()
        tree.ExpandAll()


        K_AR.Cursor = Cursors.Default
    End Sub

End Module
