' Stand-in for ADOX (Microsoft ADO Ext. for DDL), which cannot be had here: only what
' eingang.CreateLinkedJetTable calls. A linked table is written, as Jet keeps it, as a row of
' MSysObjects (Type 6) in the catalogue's file; OleDbConnection.Open makes it visible.
Option Strict On

Namespace Global.ADOX

    Public Class Catalog
        Public Property ActiveConnection As Object
        Public ReadOnly Property Tables As Tables

        Public Sub New()
            Tables = New Tables(Me)
        End Sub

        Friend Function Verbinden() As OleDbConnection
            Dim con As New OleDbConnection(If(TypeOf ActiveConnection Is OleDbConnection, CType(ActiveConnection, OleDbConnection).ConnectionString, CStr(ActiveConnection)))
            con.Open()
            Return con
        End Function
    End Class

    Public Class Tables
        Private ReadOnly m_catalog As Catalog

        Friend Sub New(ByVal catalog As Catalog)
            m_catalog = catalog
        End Sub

        Public Sub Append(ByVal tabelle As Table)
            Using con = m_catalog.Verbinden()
                Dim cmd As New OleDbCommand("insert into MSysObjects (Name, Type, Database, ForeignName) values (?, 6, ?, ?)", con)
                cmd.Parameters.AddWithValue("@Name", tabelle.Name)
                cmd.Parameters.AddWithValue("@Database", tabelle.Properties("Jet OLEDB:Link Datasource").Value)
                cmd.Parameters.AddWithValue("@ForeignName", tabelle.Properties("Jet OLEDB:Remote Table Name").Value)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        ''' <summary>Deletes a linked table; like ADOX, it fails where there is none.</summary>
        Public Sub Delete(ByVal name As Object)
            Using con = m_catalog.Verbinden()
                Dim cmd As New OleDbCommand("delete from MSysObjects where Type = 6 and Name = ?", con)
                cmd.Parameters.AddWithValue("@Name", name)
                If cmd.ExecuteNonQuery() = 0 Then Throw New OleDbException("Das Objekt '" & CStr(name) & "' wurde nicht gefunden.")
            End Using
        End Sub
    End Class

    Public Class [Property]
        Public Property Value As Object
    End Class

    Public Class Table
        Public Property Name As String
        Public Property ParentCatalog As Catalog
        Private ReadOnly m_eigenschaften As New Dictionary(Of String, [Property])(StringComparer.OrdinalIgnoreCase)

        Public ReadOnly Property Properties(ByVal name As String) As [Property]
            Get
                If Not m_eigenschaften.ContainsKey(name) Then m_eigenschaften(name) = New [Property]
                Return m_eigenschaften(name)
            End Get
        End Property
    End Class

End Namespace
