Option Compare Text

''' <summary>
''' Values shared by every form: the open connections, the last command and readers, the current
''' trade and project state, and the index lists the tree loaders fill.
''' </summary>
Module Module1

    Public sqlstr As String
    Public cmd_mdb As OleDbCommand
    Public kd_mdb As OleDbCommand
    Public rdr_mdb As OleDbDataReader
    Public ds_mdb As OleDbDataReader
    Public baum_mdb As OleDbDataReader

    ' con_mdb: the trade's catalogue, pro_mdb: PROJDATA.mdb, tmp_mdb: BELLADEX_PROGEDIT.mdb.
    Public con_mdb As OleDbConnection
    Public pro_mdb As OleDbConnection
    Public tmp_mdb As OleDbConnection
    Public datamdb As String
    Public promdb As String
    Public tmpmdb As String

    Public datapath As String
    Public path As String
    Public aktuellemdb As String
    Public aktbereich As String
    Public exportbereich As String
    Public aktform As String
    Public aktformname As String
    Public lizenz As String
    Public aend_typ As String

    ' While lesen is 1 the grids are being filled and their change handlers do nothing.
    Public lesen As Integer
    Public stat_suche As Integer
    ' The screen's DPI in percent of 96.
    Public dpix As Integer = 100

    ' Gewerk, Gruppe, Untergruppe and 2. Untergruppe that AR selects when it is activated.
    Public akt_g As Integer
    Public akt_ug As Integer
    Public akt_ug1 As Integer
    Public akt_ug2 As Integer

    ' Child indexes of the selected node's path, -1 where unused.
    Public L1, L2, L3, L4, L5, L6, L7, L8, L9, L10 As Integer

    ' Per tree level: column 0 the row's id, column 1 its parent's id.
    Public L_index1(9999, 1) As Integer
    Public L_index2(9999, 1) As Integer
    Public L_index3(9999, 1) As Integer
    Public L_index4(9999, 1) As Integer
    Public L_index5(9999, 1) As Integer
    Public L_index6(9999, 1) As Integer

    Public objForegroundBrush As Brush
    Public objBackgroundBrush As Brush = SystemBrushes.Window

    ''' <summary>
    ''' Mono's grid raises CellValueChanged while it commits an edit for Enter or Tab, and then
    ''' moves the current cell within the rows as they were, so a handler that refills the rows
    ''' must wait: while the cell is still in edit mode, the edited cell is made current again
    ''' once the grid is done and the handler runs from there; the result tells the handler to
    ''' return for now.
    ''' </summary>
    Function nach_der_eingabe(ByVal liste As DataGridView, ByVal e As DataGridViewCellEventArgs, ByVal handler As DataGridViewCellEventHandler) As Boolean
        If liste.IsCurrentCellInEditMode Then
            liste.BeginInvoke(New MethodInvoker(Sub()
                                                    liste.CurrentCell = liste(e.ColumnIndex, e.RowIndex)
                                                    handler(liste, e)
                                                End Sub))
        End If
        Return liste.IsCurrentCellInEditMode
    End Function

End Module
