' Draws the tree's nodes itself so that one marked stretch of each node's text appears bold, and
' writes the selected node's index path to another form. WndProc catches the custom-draw
' notifications that carry this control's own handle. HandleNotify reads the native structures
' behind them and, at the node painting stage, hands the node and a Graphics on the supplied
' device context to PaintTreeNode. That method splits the text into three parts, fills the
' background, outlines the selected node and draws each part with PaintText, which advances by
' widths from MeasureCorrectedTextWidth.
Option Compare Text

Partial Public Class TreeViewEx
    Inherits TreeView

    'declarations
    Private Structure NMHDR
        ''' <summary>
        ''' GetLParam fills these structures field by field in declaration order, so field order and
        ''' types must match the native memory layout.
        ''' </summary>
        Friend hwndFrom As IntPtr
        Friend idFrom As IntPtr
        Friend code As Integer
    End Structure

    Private Structure RECT
        Friend left As Integer
        Friend top As Integer
        Friend right As Integer
        Friend bottom As Integer
    End Structure

    ''' <summary>
    ''' Because each larger structure starts with the smaller one, HandleNotify can read the same
    ''' LParam first as NMHDR and then as NMTVCUSTOMDRAW.
    ''' </summary>
    Private Structure NMCUSTOMDRAW
        Friend hdr As NMHDR
        Friend dwDrawStage As Integer
        ''' <summary>
        ''' HandleNotify uses this device context and the item handle in dwItemSpec to find the node
        ''' and paint it.
        ''' </summary>
        Friend hdc As IntPtr
        Friend rc As RECT
        Friend dwItemSpec As IntPtr
        Friend uItemState As Integer
        Friend lItemlParam As IntPtr
    End Structure

    Private Structure NMTVCUSTOMDRAW
        Friend nmcd As NMCUSTOMDRAW
        Friend clrText As Integer
        Friend clrTextBk As Integer
        Friend iLevel As Integer
    End Structure


    'private methods
    Private Function HandleNotify(ByVal m As Message) As Integer

        ' The result stays 0 for unlisted stages, for a zero LParam, or for any exception, since
        ' the Catch block swallows it.
        Dim intResult As Integer = 0
        Dim objGraphics As Graphics

        Try
            ' A zero LParam has no structure to read, so the message is answered with 0.
            If Not m.LParam.Equals(IntPtr.Zero) Then

                ' Only the code field of this copy is used, to pick out custom-draw notifications.
                Dim objResult As Object = m.GetLParam(GetType(NMHDR))
                If TypeOf objResult Is NMHDR Then

                    Dim objNMHDR As NMHDR = CType(objResult, NMHDR)

                    If objNMHDR.code = -12 Then

                        objResult = m.GetLParam(GetType(NMTVCUSTOMDRAW))
                        If TypeOf objResult Is NMTVCUSTOMDRAW Then

                            Dim objNMTVCUSTOMDRAW As NMTVCUSTOMDRAW = CType(objResult, NMTVCUSTOMDRAW)

                            Select Case objNMTVCUSTOMDRAW.nmcd.dwDrawStage

                                ' Stages 1 and 65537 paint nothing and only return a value;
                                ' painting happens at stage 65538.
                                Case 1
                                    intResult = 32

                                Case 65537
                                    intResult = 16

                                Case 65538
                                    ' Every node must be a TreeNodeEx: any other type makes this
                                    ' CType throw, and the swallowed exception leaves the node
                                    ' unpainted by this code.
                                    Dim objTreeNode As TreeNode = TreeNode.FromHandle(Me, objNMTVCUSTOMDRAW.nmcd.dwItemSpec)
                                    Dim objTreeNodeEx As TreeNodeEx = CType(objTreeNode, TreeNodeEx)
                                    ' The Graphics is created for each node on the notification's
                                    ' device context and disposed after PaintTreeNode returns.
                                    objGraphics = Graphics.FromHdc(objNMTVCUSTOMDRAW.nmcd.hdc)

                                    PaintTreeNode(objTreeNodeEx, objGraphics)

                                    objGraphics.Dispose()
                                    intResult = 0
                            End Select
                        End If
                    End If

                End If
            End If

        Catch ex As Exception

        End Try

        Return intResult
    End Function
    Private Sub PaintTreeNode(ByVal objTreeNodeEx As TreeNodeEx, ByVal objGraphics As Graphics)

        ' On Error Resume Next skips a failing statement and carries on; a bold range past the
        ' text's end makes Substring throw, leaving that part Nothing, which the checks below
        ' treat as empty.
        On Error Resume Next

        'This method repaints the node described by the treenode (pass as a parameter)
        'If objTreeNodeEx.BoldTextInitialPosition = -1 then the regular procedure is used.

        'fonts, pens and brushes
        Dim objRegularFont As Font = Me.Font
        ' The bold font is built from the control's Font on every call and disposed at the end,
        ' while the control's own Font is used unchanged for regular text.
        Dim objBoldFont As New Font(objRegularFont, FontStyle.Bold)
        Dim objPen As Pen

        'measurements
        Dim intNodeBackgroundWidth As Integer
        Dim sngRegularTextWidth, sngBoldTextWidth, sngRegularTextWidth2 As Single
        Dim sngLeft, sngTop, sngWidth, sngHeight As Single
        Dim strLeftRegularText, strBoldText, strRightRegularText As String

        'calculate the bounds
        sngWidth = objTreeNodeEx.Bounds.Width - 2
        sngHeight = objTreeNodeEx.Bounds.Height - 2
        ' Text gets a one-pixel inset on every side: bounds at (20, 36) sized 80×16 give text at
        ' (21, 37) within 78×14.
        sngLeft = objTreeNodeEx.Bounds.X + 1
        sngTop = objTreeNodeEx.Bounds.Y + 1

        'divide the node-text into its three parts
        If objTreeNodeEx.BoldTextInitialPosition >= 0 And objTreeNodeEx.BoldTextLength > 0 Then

            ' Worked split: the text "Order 1234 open" with position 6 and length 4 gives left
            ' "Order ", bold "1234" and right " open"; a position of 0 gives an empty left part.
            strLeftRegularText = objTreeNodeEx.Text.Substring(0, objTreeNodeEx.BoldTextInitialPosition)
            strBoldText = objTreeNodeEx.Text.Substring(objTreeNodeEx.BoldTextInitialPosition, objTreeNodeEx.BoldTextLength)

            ' Otherwise the right part stays Nothing, which measures as 0 and is not drawn.
            If (objTreeNodeEx.BoldTextInitialPosition + objTreeNodeEx.BoldTextLength) < objTreeNodeEx.Text.Length Then
                strRightRegularText = objTreeNodeEx.Text.Substring(objTreeNodeEx.BoldTextInitialPosition + objTreeNodeEx.BoldTextLength)
            End If

            ' The widths are measured before drawing only to size the background, which is filled
            ' before the text is drawn over it.
            sngRegularTextWidth = MeasureCorrectedTextWidth(objGraphics, objRegularFont, sngWidth, sngHeight, strLeftRegularText)
            sngBoldTextWidth = MeasureCorrectedTextWidth(objGraphics, objBoldFont, sngWidth, sngHeight, strBoldText)
            sngRegularTextWidth2 = MeasureCorrectedTextWidth(objGraphics, objRegularFont, sngWidth, sngHeight, strRightRegularText)

            intNodeBackgroundWidth = CInt(sngRegularTextWidth + sngBoldTextWidth + sngRegularTextWidth2)

        Else
            intNodeBackgroundWidth = objTreeNodeEx.Bounds.Width
        End If

        ' Both branches extend the background 150 pixels beyond the width found above.
        intNodeBackgroundWidth += 150

        'paint node background
        If stat_suche = 1 Then
            ' With stat_suche at 1, text containing AR.suchtext.Text turns green, and InStr
            ' ignores case under Option Compare Text; this branch sets only the foreground brush.
            If InStr(objTreeNodeEx.Text, AR.suchtext.Text) > 0 Then
                objForegroundBrush = Brushes.Green
            Else
                objForegroundBrush = SystemBrushes.WindowText
            End If
        Else
            ' SelectedNode is compared by reference, and the selected node gets the system
            ' highlight colours.
            If objTreeNodeEx Is Me.SelectedNode Then
                'paint selected node accordingly
                objBackgroundBrush = SystemBrushes.Highlight
                objForegroundBrush = SystemBrushes.HighlightText
            Else
                'paint deselected node accordingly
                objBackgroundBrush = SystemBrushes.Window
                objForegroundBrush = SystemBrushes.WindowText
            End If
        End If
        ' The fill uses the full node bounds rather than the text inset.
        objGraphics.FillRectangle(objBackgroundBrush, _
                                     objTreeNodeEx.Bounds.X, _
                                     objTreeNodeEx.Bounds.Y, _
                                     intNodeBackgroundWidth, _
                                     objTreeNodeEx.Bounds.Height)

        'paint node border to simulate focus rectangle
        If objTreeNodeEx Is Me.SelectedNode Then
            ' DrawRectangle covers width plus one pixels, so the one-pixel-smaller size keeps the
            ' dotted border inside the filled area.
            objPen = New Pen(Color.Fuchsia, 1)
            objPen.DashStyle = Drawing2D.DashStyle.Dot
            objGraphics.DrawRectangle(objPen, _
                                      objTreeNodeEx.Bounds.X, _
                                      objTreeNodeEx.Bounds.Y, _
                                      intNodeBackgroundWidth - 1, _
                                      objTreeNodeEx.Bounds.Height - 1)
            objPen.Dispose()

            ' Only in the control named TreeViewEx1 is the selection reported, on every repaint of
            ' the selected node: aktformname picks AR or K_AR, whose t_index is set and whose
            ' suche_index is then called.
            If Me.Name = "TreeViewEx1" Then
                If aktformname = "AR" Then
                    ' t_index gets each Index from the root down to the selected node, each
                    ' followed by "/", so the third child of the second root node gives "1/2/".
                    ' Above Level 7 t_index is left unchanged, but suche_index still runs.
                    Select Case SelectedNode.Level
                        Case 0
                            AR.t_index.Text = SelectedNode.Index & "/"
                        Case 1
                            AR.t_index.Text = SelectedNode.Parent.Index & "/" & SelectedNode.Index & "/"
                        Case 2
                            AR.t_index.Text = SelectedNode.Parent.Parent.Index & "/" & SelectedNode.Parent.Index & "/" & SelectedNode.Index & "/"
                        Case 3
                            AR.t_index.Text = SelectedNode.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Index & "/" & SelectedNode.Parent.Index & "/" & SelectedNode.Index & "/"
                        Case 4
                            AR.t_index.Text = SelectedNode.Parent.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Index & "/" & SelectedNode.Parent.Index & "/" & SelectedNode.Index & "/"
                        Case 5
                            AR.t_index.Text = SelectedNode.Parent.Parent.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Index & "/" & SelectedNode.Parent.Index & "/" & SelectedNode.Index & "/"
                        Case 6
                            AR.t_index.Text = SelectedNode.Parent.Parent.Parent.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Index & "/" & SelectedNode.Parent.Index & "/" & SelectedNode.Index & "/"
                        Case 7
                            AR.t_index.Text = SelectedNode.Parent.Parent.Parent.Parent.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Parent.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Index & "/" & SelectedNode.Parent.Index & "/" & SelectedNode.Index & "/"
                    End Select
                    AR.suche_index()
                Else
                    ' The same path is built as above, but written to K_AR instead.
                    Select Case SelectedNode.Level
                        Case 0
                            K_AR.t_index.Text = SelectedNode.Index & "/"
                        Case 1
                            K_AR.t_index.Text = SelectedNode.Parent.Index & "/" & SelectedNode.Index & "/"
                        Case 2
                            K_AR.t_index.Text = SelectedNode.Parent.Parent.Index & "/" & SelectedNode.Parent.Index & "/" & SelectedNode.Index & "/"
                        Case 3
                            K_AR.t_index.Text = SelectedNode.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Index & "/" & SelectedNode.Parent.Index & "/" & SelectedNode.Index & "/"
                        Case 4
                            K_AR.t_index.Text = SelectedNode.Parent.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Index & "/" & SelectedNode.Parent.Index & "/" & SelectedNode.Index & "/"
                        Case 5
                            K_AR.t_index.Text = SelectedNode.Parent.Parent.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Index & "/" & SelectedNode.Parent.Index & "/" & SelectedNode.Index & "/"
                        Case 6
                            K_AR.t_index.Text = SelectedNode.Parent.Parent.Parent.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Index & "/" & SelectedNode.Parent.Index & "/" & SelectedNode.Index & "/"
                        Case 7
                            K_AR.t_index.Text = SelectedNode.Parent.Parent.Parent.Parent.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Parent.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Parent.Index & "/" & SelectedNode.Parent.Parent.Index & "/" & SelectedNode.Parent.Index & "/" & SelectedNode.Index & "/"
                    End Select
                    K_AR.suche_index()
                End If

            End If

        End If

        'paint node text
        If objTreeNodeEx.BoldTextInitialPosition >= 0 And objTreeNodeEx.BoldTextLength > 0 Then

            'paint all three text parts
            If strLeftRegularText <> "" Then
                ' The width that PaintText returns moves sngLeft to where the next part starts.
                sngLeft += PaintText(objGraphics, strLeftRegularText, objRegularFont, objForegroundBrush, sngLeft, sngTop, sngWidth, sngHeight)
            End If

            If strBoldText <> "" Then
                sngLeft += PaintText(objGraphics, strBoldText, objBoldFont, objForegroundBrush, sngLeft, sngTop, sngWidth, sngHeight)
            End If
            If strRightRegularText <> "" Then
                ' In the "Order 1234 open" example the right part " open" starts with a space and
                ' is drawn one pixel further right.
                If strRightRegularText.StartsWith(" ") Then
                    sngLeft += 1
                End If
                sngLeft += PaintText(objGraphics, strRightRegularText, objRegularFont, objForegroundBrush, sngLeft, sngTop, sngWidth, sngHeight)
            End If

        Else

            'no bold text; paint whole text in regular type
            sngLeft += PaintText(objGraphics, objTreeNodeEx.Text, objRegularFont, objForegroundBrush, sngLeft, sngTop, sngWidth, sngHeight)

        End If

        'dispose resources
        objBoldFont.Dispose()

    End Sub
    ''' <summary>
    ''' Draws at the given point and returns the width MeasureCorrectedTextWidth finds for the same
    ''' text and font; sngWidth and sngHeight serve only that measurement.
    ''' </summary>
    Private Function PaintText(ByVal objGraphics As Graphics, _
                               ByVal sText As String, _
                               ByVal objFont As Font, _
                               ByVal objBrush As Brush, _
                               ByVal sngPosX As Single, _
                               ByVal sngPosY As Single, _
                               ByVal sngWidth As Single, _
                               ByVal sngHeight As Single) As Single

        'Draw text and return the width of the area painted with text
        'This function also corrects the measurement error produced by the MeasureString function
        'when drawing ends with a space

        'draw
        objGraphics.DrawString(sText, objFont, objBrush, sngPosX, sngPosY)

        'measure and return
        Return MeasureCorrectedTextWidth(objGraphics, objFont, sngWidth, sngHeight, sText)

    End Function
    ''' <summary>
    ''' Measures the text alone and doubled and returns the difference, so a fixed amount that a
    ''' measurement adds once cancels out: 40 for one copy and 72 for two give 32. Empty text or
    ''' Nothing returns 0 without measuring.
    ''' </summary>
    Private Function MeasureCorrectedTextWidth(ByVal objGraphics As Graphics, _
                                      ByVal objFont As Font, _
                                      ByVal sngWidth As Single, _
                                      ByVal sngHeight As Single, _
                                      ByVal sText As String) As Single

        Dim sngTextWidth1, sngTextWidth2, sngTextWidthCorrection As Single

        'This function corrects the measurement error produced by the MeasureString function
        'when measuring strings that end with a space

        sngTextWidthCorrection = 0
        If sText <> "" Then
            sngTextWidth1 = MeasureTextWidth(objGraphics, objFont, sngWidth, sngHeight, sText)
            sngTextWidth2 = MeasureTextWidth(objGraphics, objFont, sngWidth * 2, sngHeight, sText + sText)
            sngTextWidthCorrection = sngTextWidth2 - sngTextWidth1
        End If

        'return
        Return sngTextWidthCorrection

    End Function


    'protected methods
    Protected Overrides Sub WndProc(ByRef m As Message)
        ' When this stays False, the base TreeView handles the message as usual.
        Dim blnMessageHandled As Boolean = False

        ' Only custom-draw notifications (code -12) with this number whose WParam is this control's
        ' own handle are answered here. They skip the base class, so the value from HandleNotify is
        ' the final result; every other notification goes on to the base class.
        If m.Msg = 8270 Then
            ' AndAlso means LParam is read as NMHDR only for messages whose WParam is this
            ' control's handle.
            If m.WParam.Equals(Me.Handle) AndAlso CType(m.GetLParam(GetType(NMHDR)), NMHDR).code = -12 Then
                Dim intResult As Integer = HandleNotify(m)
                ' HandleNotify's integer becomes the message result seen by the sender.
                m.Result = New IntPtr(intResult)
                blnMessageHandled = True
            End If
        End If

        If Not blnMessageHandled Then
            'let framework process the message
            MyBase.WndProc(m)
        End If
    End Sub

End Class
