' Stand-in for Microsoft.Office.Interop.Excel, as Excel cannot be had here: only what Dialog2
' calls. A workbook is a tab-separated text file (one line a row, one cell a tab), which Excel
' opens too: Workbooks.Open reads it, Cells(row, column) reads and writes cells, Save writes it.
Option Strict On

Namespace Global.Microsoft.Office.Interop.Excel

    Public Class ApplicationClass
        Public Property Visible As Boolean
        Public ReadOnly Property Workbooks As New Workbooks

        Public ReadOnly Property Application As ApplicationClass
            Get
                Return Me
            End Get
        End Property

        ''' <summary>
        ''' Does nothing here, where Excel's Quit ends the Excel process.
        ''' </summary>
        Public Sub Quit()
        End Sub
    End Class

    Public Class Workbooks
        Public Function Open(ByVal Filename As String) As Workbook
            Return New Workbook(Filename)
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly m_datei As String
        Private ReadOnly m_zeilenende As String
        Public ReadOnly Property Sheets As New Sheets

        Friend Sub New(ByVal datei As String)
            m_datei = datei.Replace("\"c, "/"c)
            Dim inhalt = IO.File.ReadAllText(m_datei)
            m_zeilenende = If(inhalt.Contains(vbCrLf), vbCrLf, vbLf)
            Dim zeilen = inhalt.Split(New String() {m_zeilenende}, StringSplitOptions.None).ToList()
            If zeilen.Count > 0 AndAlso zeilen(zeilen.Count - 1) = "" Then zeilen.RemoveAt(zeilen.Count - 1)
            For Each z In zeilen
                Sheets.Blatt.Zellen.Add(z.Split(ControlChars.Tab).ToList())
            Next
        End Sub

        Public Sub Save()
            Dim zeilen = Sheets.Blatt.Zellen.Select(Function(z) String.Join(ControlChars.Tab, z))
            IO.File.WriteAllText(m_datei, String.Join(m_zeilenende, zeilen) & m_zeilenende)
        End Sub

        ''' <summary>
        ''' Does nothing here, unlike Excel's Close, which closes the workbook; only Save writes the
        ''' file.
        ''' </summary>
        Public Sub Close()
        End Sub
    End Class

    ''' <summary>The workbook's one sheet, as Sheets(1).</summary>
    Public Class Sheets
        Friend ReadOnly Blatt As New Worksheet

        Default Public ReadOnly Property Item(ByVal Index As Object) As Object
            Get
                ' Only 1 is accepted; Excel also takes a sheet's name or any sheet number up to
                ' the count.
                If Convert.ToInt32(Index) <> 1 Then Throw New ArgumentOutOfRangeException(NameOf(Index))
                Return Blatt
            End Get
        End Property
    End Class

    Public Class Worksheet
        Friend ReadOnly Zellen As New List(Of List(Of String))

        Public Property Cells(ByVal RowIndex As Object, ByVal ColumnIndex As Object) As Object
            Get
                Return New Range(Me, Convert.ToInt32(RowIndex), Convert.ToInt32(ColumnIndex))
            End Get
            Set(ByVal wert As Object)
                Dim zelle As New Range(Me, Convert.ToInt32(RowIndex), Convert.ToInt32(ColumnIndex))
                zelle.Value = If(TypeOf wert Is Range, CType(wert, Range).Value, wert)
            End Set
        End Property
    End Class

    Public Class Range
        Private ReadOnly m_blatt As Worksheet
        Private ReadOnly m_zeile, m_spalte As Integer

        Friend Sub New(ByVal blatt As Worksheet, ByVal zeile As Integer, ByVal spalte As Integer)
            m_blatt = blatt
            m_zeile = zeile
            m_spalte = spalte
        End Sub

        Public Property Value As Object
            Get
                If m_zeile > m_blatt.Zellen.Count OrElse m_spalte > m_blatt.Zellen(m_zeile - 1).Count Then Return Nothing
                ' Cells come back as strings, where Excel gives numbers as Double.
                Return m_blatt.Zellen(m_zeile - 1)(m_spalte - 1)
            End Get
            Set(ByVal wert As Object)
                While m_blatt.Zellen.Count < m_zeile
                    m_blatt.Zellen.Add(New List(Of String))
                End While
                Dim z = m_blatt.Zellen(m_zeile - 1)
                While z.Count < m_spalte
                    z.Add("")
                End While
                z(m_spalte - 1) = Convert.ToString(wert)
            End Set
        End Property
    End Class

End Namespace
