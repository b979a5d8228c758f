' Stand-in for the System.Data.OleDb classes with Jet (Microsoft.Jet.OLEDB.4.0), which cannot run
' here. Each .mdb file is a SQLite file under Jet's name, reached through Mono.Data.Sqlite. It does
' what Jet does for the SQL this program sends: ? placeholders bound by position, [bracketed names],
' delete * from, linked tables and saved queries kept in MSysObjects, Yes/No as -1 and 0.
Option Strict On

Namespace Global.System.Data.OleDb

    Public Class OleDbException
        Inherits Exception
        ''' <summary>
        ''' Public here so the stubs can throw it; the library's OleDbException has no public
        ''' constructor.
        ''' </summary>
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class OleDbConnection
        Implements IDisposable

        Public Property ConnectionString As String
        Friend Sqlite As SqliteConnection
        Friend DateiName As String

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        ''' <summary>Opens the file named by Data Source and makes its links and saved queries visible.</summary>
        Public Sub Open()
            ' Opening an already open connection just replaces the SQLite connection without
            ' closing it, where the library throws InvalidOperationException.
            DateiName = DateiSuchen(ConnectionString)
            Sqlite = New SqliteConnection("Data Source=" & DateiName & ";Version=3")
            Sqlite.Open()
            Dim links As New List(Of String())
            Using cmd As New SqliteCommand("select Name, Type, Database, ForeignName, SQL from MSysObjects where Type in (5, 6) order by Type desc", Sqlite)
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        links.Add(New String() {r.GetString(0), r.GetValue(1).ToString(), Convert.ToString(r.GetValue(2)), Convert.ToString(r.GetValue(3)), Convert.ToString(r.GetValue(4))})
                    End While
                End Using
            End Using
            Dim angehaengt As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each l In links
                If l(1) = "6" Then
                    Dim datei = DateiSuchen("Data Source='" & l(2) & "'")
                    If Not angehaengt.ContainsKey(datei) Then
                        angehaengt(datei) = "link" & angehaengt.Count
                        Ausfuehren("attach database '" & datei.Replace("'", "''") & "' as " & angehaengt(datei))
                    End If
                    Ausfuehren("create temp view [" & l(0) & "] as select * from " & angehaengt(datei) & ".[" & l(3) & "]")
                Else
                    Ausfuehren("create temp view [" & l(0) & "] as " & l(4))
                End If
            Next
        End Sub

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Close()
            Sqlite = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        Friend Sub Ausfuehren(ByVal sql As String)
            Using cmd As New SqliteCommand(sql, Sqlite)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        ''' <summary>The file that Data Source names, found without regard to case; it must exist.</summary>
        Friend Shared Function DateiSuchen(ByVal verbindung As String) As String
            Dim m = Text.RegularExpressions.Regex.Match(verbindung, "Data Source\s*=\s*'?([^';]*)'?", Text.RegularExpressions.RegexOptions.IgnoreCase)
            Dim datei = m.Groups(1).Value.Replace("\"c, "/"c)
            If IO.File.Exists(datei) Then Return datei
            Dim ordner = IO.Path.GetDirectoryName(datei)
            If IO.Directory.Exists(ordner) Then
                For Each f In IO.Directory.GetFiles(ordner)
                    If String.Equals(IO.Path.GetFileName(f), IO.Path.GetFileName(datei), StringComparison.OrdinalIgnoreCase) Then Return f
                Next
            End If
            Throw New OleDbException("Die Datei '" & datei & "' wurde nicht gefunden.")
        End Function
    End Class

    Public Class OleDbParameter
        Public Property ParameterName As String
        Public Property Value As Object
    End Class

    Public Class OleDbParameterCollection
        Inherits List(Of OleDbParameter)

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Dim p As New OleDbParameter With {.ParameterName = parameterName, .Value = value}
            Add(p)
            Return p
        End Function
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Dim sql = CommandText.Trim()
            Dim sicht = Text.RegularExpressions.Regex.Match(sql, "^(create|drop)\s+view\s+\[?([^\]\s]+)\]?(\s+as\s+(.*))?$", Text.RegularExpressions.RegexOptions.IgnoreCase Or Text.RegularExpressions.RegexOptions.Singleline)
            If sicht.Success Then
                ' A saved query lives in MSysObjects and is made visible as on Open.
                Dim name = sicht.Groups(2).Value
                If sicht.Groups(1).Value.ToLower() = "create" Then
                    Connection.Ausfuehren("create temp view [" & name & "] as " & sicht.Groups(4).Value)
                    Using cmd As New SqliteCommand("insert into MSysObjects (Name, Type, SQL) values (?, 5, ?)", Connection.Sqlite)
                        cmd.Parameters.Add(New SqliteParameter With {.Value = name})
                        cmd.Parameters.Add(New SqliteParameter With {.Value = sicht.Groups(4).Value})
                        cmd.ExecuteNonQuery()
                    End Using
                Else
                    Connection.Ausfuehren("drop view temp.[" & name & "]")
                    Using cmd As New SqliteCommand("delete from MSysObjects where Type = 5 and Name = ?", Connection.Sqlite)
                        cmd.Parameters.Add(New SqliteParameter With {.Value = name})
                        cmd.ExecuteNonQuery()
                    End Using
                End If
                Return 0
            End If
            Using cmd = Vorbereiten()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>Reads every row at once, so the statement is finished when this returns.</summary>
        Public Function ExecuteReader() As OleDbDataReader
            Dim leser As New OleDbDataReader
            Using cmd = Vorbereiten()
                Using r = cmd.ExecuteReader()
                    For i = 0 To r.FieldCount - 1
                        leser.Namen.Add(r.GetName(i))
                    Next
                    While r.Read()
                        Dim zeile(r.FieldCount - 1) As Object
                        For i = 0 To r.FieldCount - 1
                            zeile(i) = r.GetValue(i)
                            ' Jet's Long Integer is 32 bits wide.
                            If TypeOf zeile(i) Is Long AndAlso CLng(zeile(i)) <= Integer.MaxValue AndAlso CLng(zeile(i)) >= Integer.MinValue Then zeile(i) = CInt(zeile(i))
                        Next
                        leser.Zeilen.Add(zeile)
                    End While
                End Using
            End Using
            Return leser
        End Function

        Public Function ExecuteScalar() As Object
            Dim leser = ExecuteReader()
            If leser.Read() Then Return leser.Item(0)
            Return Nothing
        End Function

        Private Function Vorbereiten() As SqliteCommand
            Dim sql = Text.RegularExpressions.Regex.Replace(CommandText, "^\s*delete\s+\*\s+from", "delete from", Text.RegularExpressions.RegexOptions.IgnoreCase)
            Dim cmd As New SqliteCommand(sql, Connection.Sqlite)
            For Each p In Parameters
                If p.Value Is Nothing Then
                    cmd.Dispose()
                    Throw New OleDbException("Für mindestens einen erforderlichen Parameter wurde kein Wert angegeben.")
                End If
                Dim wert = p.Value
                If TypeOf wert Is Boolean Then wert = If(CBool(wert), -1, 0)
                cmd.Parameters.Add(New SqliteParameter With {.Value = wert})
            Next
            Return cmd
        End Function

        ''' <summary>
        ''' Does nothing; the SQLite commands are made and disposed inside each Execute call.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbDataReader
        Friend Namen As New List(Of String)
        Friend Zeilen As New List(Of Object())
        Private m_zeile As Integer = -1

        Public Function Read() As Boolean
            m_zeile += 1
            Return m_zeile < Zeilen.Count
        End Function

        Public ReadOnly Property FieldCount As Integer
            Get
                Return Namen.Count
            End Get
        End Property

        Public Function GetName(ByVal i As Integer) As String
            Return Namen(i)
        End Function

        ''' <summary>A column by its position, or by its name without regard to case.</summary>
        Default Public ReadOnly Property Item(ByVal spalte As Object) As Object
            Get
                If TypeOf spalte Is String Then
                    Dim i = Namen.FindIndex(Function(n) String.Equals(n, CStr(spalte), StringComparison.OrdinalIgnoreCase))
                    If i < 0 Then Throw New IndexOutOfRangeException(CStr(spalte))
                    Return Zeilen(m_zeile)(i)
                End If
                ' Before the first Read or after the last row this throws
                ' ArgumentOutOfRangeException from the list, where the library throws
                ' InvalidOperationException.
                Return Zeilen(m_zeile)(Convert.ToInt32(spalte))
            End Get
        End Property

        ''' <summary>As with Jet, a closed reader reads no more.</summary>
        Public Sub Close()
            ' A later Read then fails with NullReferenceException, where the library throws
            ' InvalidOperationException.
            Zeilen = Nothing
        End Sub
    End Class

End Namespace
