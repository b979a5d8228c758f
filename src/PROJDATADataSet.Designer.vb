Option Compare Text
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("PROJDATADataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class PROJDATADataSet
    Inherits Global.System.Data.DataSet
    
    Private tableProjekthead As ProjektheadDataTable
    
    Private tableArbeitszeit_Richtwerte_Kunde As Arbeitszeit_Richtwerte_KundeDataTable
    
    Private tableProjekt_Arbeitszeit_Richtwerte As Projekt_Arbeitszeit_RichtwerteDataTable
    
    Private tableProjekte As ProjekteDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Projekthead")) Is Nothing) Then
                MyBase.Tables.Add(New ProjektheadDataTable(ds.Tables("Projekthead")))
            End If
            If (Not (ds.Tables("Arbeitszeit_Richtwerte_Kunde")) Is Nothing) Then
                MyBase.Tables.Add(New Arbeitszeit_Richtwerte_KundeDataTable(ds.Tables("Arbeitszeit_Richtwerte_Kunde")))
            End If
            If (Not (ds.Tables("Projekt Arbeitszeit_Richtwerte")) Is Nothing) Then
                MyBase.Tables.Add(New Projekt_Arbeitszeit_RichtwerteDataTable(ds.Tables("Projekt Arbeitszeit_Richtwerte")))
            End If
            If (Not (ds.Tables("Projekte")) Is Nothing) Then
                MyBase.Tables.Add(New ProjekteDataTable(ds.Tables("Projekte")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Projekthead() As ProjektheadDataTable
        Get
            Return Me.tableProjekthead
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Arbeitszeit_Richtwerte_Kunde() As Arbeitszeit_Richtwerte_KundeDataTable
        Get
            Return Me.tableArbeitszeit_Richtwerte_Kunde
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Projekt_Arbeitszeit_Richtwerte() As Projekt_Arbeitszeit_RichtwerteDataTable
        Get
            Return Me.tableProjekt_Arbeitszeit_Richtwerte
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Projekte() As ProjekteDataTable
        Get
            Return Me.tableProjekte
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As PROJDATADataSet = CType(MyBase.Clone,PROJDATADataSet)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Projekthead")) Is Nothing) Then
                MyBase.Tables.Add(New ProjektheadDataTable(ds.Tables("Projekthead")))
            End If
            If (Not (ds.Tables("Arbeitszeit_Richtwerte_Kunde")) Is Nothing) Then
                MyBase.Tables.Add(New Arbeitszeit_Richtwerte_KundeDataTable(ds.Tables("Arbeitszeit_Richtwerte_Kunde")))
            End If
            If (Not (ds.Tables("Projekt Arbeitszeit_Richtwerte")) Is Nothing) Then
                MyBase.Tables.Add(New Projekt_Arbeitszeit_RichtwerteDataTable(ds.Tables("Projekt Arbeitszeit_Richtwerte")))
            End If
            If (Not (ds.Tables("Projekte")) Is Nothing) Then
                MyBase.Tables.Add(New ProjekteDataTable(ds.Tables("Projekte")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableProjekthead = CType(MyBase.Tables("Projekthead"),ProjektheadDataTable)
        If (initTable = true) Then
            If (Not (Me.tableProjekthead) Is Nothing) Then
                Me.tableProjekthead.InitVars
            End If
        End If
        Me.tableArbeitszeit_Richtwerte_Kunde = CType(MyBase.Tables("Arbeitszeit_Richtwerte_Kunde"),Arbeitszeit_Richtwerte_KundeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableArbeitszeit_Richtwerte_Kunde) Is Nothing) Then
                Me.tableArbeitszeit_Richtwerte_Kunde.InitVars
            End If
        End If
        Me.tableProjekt_Arbeitszeit_Richtwerte = CType(MyBase.Tables("Projekt Arbeitszeit_Richtwerte"),Projekt_Arbeitszeit_RichtwerteDataTable)
        If (initTable = true) Then
            If (Not (Me.tableProjekt_Arbeitszeit_Richtwerte) Is Nothing) Then
                Me.tableProjekt_Arbeitszeit_Richtwerte.InitVars
            End If
        End If
        Me.tableProjekte = CType(MyBase.Tables("Projekte"),ProjekteDataTable)
        If (initTable = true) Then
            If (Not (Me.tableProjekte) Is Nothing) Then
                Me.tableProjekte.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "PROJDATADataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/PROJDATADataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableProjekthead = New ProjektheadDataTable()
        MyBase.Tables.Add(Me.tableProjekthead)
        Me.tableArbeitszeit_Richtwerte_Kunde = New Arbeitszeit_Richtwerte_KundeDataTable()
        MyBase.Tables.Add(Me.tableArbeitszeit_Richtwerte_Kunde)
        Me.tableProjekt_Arbeitszeit_Richtwerte = New Projekt_Arbeitszeit_RichtwerteDataTable()
        MyBase.Tables.Add(Me.tableProjekt_Arbeitszeit_Richtwerte)
        Me.tableProjekte = New ProjekteDataTable()
        MyBase.Tables.Add(Me.tableProjekte)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeProjekthead() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeArbeitszeit_Richtwerte_Kunde() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeProjekt_Arbeitszeit_Richtwerte() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeProjekte() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As PROJDATADataSet = New PROJDATADataSet()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    Public Delegate Sub ProjektheadRowChangeEventHandler(ByVal sender As Object, ByVal e As ProjektheadRowChangeEvent)
    
    Public Delegate Sub Arbeitszeit_Richtwerte_KundeRowChangeEventHandler(ByVal sender As Object, ByVal e As Arbeitszeit_Richtwerte_KundeRowChangeEvent)
    
    Public Delegate Sub Projekt_Arbeitszeit_RichtwerteRowChangeEventHandler(ByVal sender As Object, ByVal e As Projekt_Arbeitszeit_RichtwerteRowChangeEvent)
    
    Public Delegate Sub ProjekteRowChangeEventHandler(ByVal sender As Object, ByVal e As ProjekteRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class ProjektheadDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnProjektname As Global.System.Data.DataColumn
        
        Private columnLeistungsschein_Nr As Global.System.Data.DataColumn
        
        Private columnLeistungsvereinbarung As Global.System.Data.DataColumn
        
        Private columnLeistungsv_Datum As Global.System.Data.DataColumn
        
        Private columnLeistungsgruppe As Global.System.Data.DataColumn
        
        Private columnBaustelle As Global.System.Data.DataColumn
        
        Private columnInterne_Nr As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Projekthead"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProjektnameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjektname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Leistungsschein_NrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeistungsschein_Nr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LeistungsvereinbarungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeistungsvereinbarung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Leistungsv_DatumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeistungsv_Datum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LeistungsgruppeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeistungsgruppe
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BaustelleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaustelle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Interne_NrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInterne_Nr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ProjektheadRow
            Get
                Return CType(Me.Rows(index),ProjektheadRow)
            End Get
        End Property
        
        Public Event ProjektheadRowChanging As ProjektheadRowChangeEventHandler
        
        Public Event ProjektheadRowChanged As ProjektheadRowChangeEventHandler
        
        Public Event ProjektheadRowDeleting As ProjektheadRowChangeEventHandler
        
        Public Event ProjektheadRowDeleted As ProjektheadRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddProjektheadRow(ByVal row As ProjektheadRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddProjektheadRow(ByVal Projektname As String, ByVal Leistungsschein_Nr As String, ByVal Leistungsvereinbarung As String, ByVal Leistungsv_Datum As Date, ByVal Leistungsgruppe As String, ByVal Baustelle As String, ByVal Interne_Nr As Double) As ProjektheadRow
            Dim rowProjektheadRow As ProjektheadRow = CType(Me.NewRow,ProjektheadRow)
            Dim columnValuesArray() As Object = New Object() {Projektname, Leistungsschein_Nr, Leistungsvereinbarung, Leistungsv_Datum, Leistungsgruppe, Baustelle, Interne_Nr}
            rowProjektheadRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowProjektheadRow)
            Return rowProjektheadRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByInterne_Nr(ByVal Interne_Nr As Double) As ProjektheadRow
            Return CType(Me.Rows.Find(New Object() {Interne_Nr}),ProjektheadRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ProjektheadDataTable = CType(MyBase.Clone,ProjektheadDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ProjektheadDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnProjektname = MyBase.Columns("Projektname")
            Me.columnLeistungsschein_Nr = MyBase.Columns("Leistungsschein_Nr")
            Me.columnLeistungsvereinbarung = MyBase.Columns("Leistungsvereinbarung")
            Me.columnLeistungsv_Datum = MyBase.Columns("Leistungsv_Datum")
            Me.columnLeistungsgruppe = MyBase.Columns("Leistungsgruppe")
            Me.columnBaustelle = MyBase.Columns("Baustelle")
            Me.columnInterne_Nr = MyBase.Columns("Interne_Nr")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnProjektname = New Global.System.Data.DataColumn("Projektname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProjektname)
            Me.columnLeistungsschein_Nr = New Global.System.Data.DataColumn("Leistungsschein_Nr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeistungsschein_Nr)
            Me.columnLeistungsvereinbarung = New Global.System.Data.DataColumn("Leistungsvereinbarung", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeistungsvereinbarung)
            Me.columnLeistungsv_Datum = New Global.System.Data.DataColumn("Leistungsv_Datum", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeistungsv_Datum)
            Me.columnLeistungsgruppe = New Global.System.Data.DataColumn("Leistungsgruppe", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeistungsgruppe)
            Me.columnBaustelle = New Global.System.Data.DataColumn("Baustelle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaustelle)
            Me.columnInterne_Nr = New Global.System.Data.DataColumn("Interne_Nr", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInterne_Nr)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnInterne_Nr}, true))
            Me.columnProjektname.MaxLength = 50
            Me.columnLeistungsschein_Nr.MaxLength = 50
            Me.columnLeistungsvereinbarung.MaxLength = 50
            Me.columnLeistungsgruppe.MaxLength = 50
            Me.columnBaustelle.MaxLength = 50
            Me.columnInterne_Nr.AllowDBNull = false
            Me.columnInterne_Nr.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewProjektheadRow() As ProjektheadRow
            Return CType(Me.NewRow,ProjektheadRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ProjektheadRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ProjektheadRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ProjektheadRowChanged(Me, New ProjektheadRowChangeEvent(CType(e.Row,ProjektheadRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ProjektheadRowChanging(Me, New ProjektheadRowChangeEvent(CType(e.Row,ProjektheadRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ProjektheadRowDeleted(Me, New ProjektheadRowChangeEvent(CType(e.Row,ProjektheadRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ProjektheadRowDeleting(Me, New ProjektheadRowChangeEvent(CType(e.Row,ProjektheadRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveProjektheadRow(ByVal row As ProjektheadRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As PROJDATADataSet = New PROJDATADataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "ProjektheadDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class Arbeitszeit_Richtwerte_KundeDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnARID As Global.System.Data.DataColumn
        
        Private columnGewerkID As Global.System.Data.DataColumn
        
        Private columnBeschreibung As Global.System.Data.DataColumn
        
        Private columnVor_ARID As Global.System.Data.DataColumn
        
        Private columnWert As Global.System.Data.DataColumn
        
        Private columnEinheit As Global.System.Data.DataColumn
        
        Private columnPOS As Global.System.Data.DataColumn
        
        Private columnLKZ As Global.System.Data.DataColumn
        
        Private columnLKZ_Datum As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Arbeitszeit_Richtwerte_Kunde"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ARIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnARID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GewerkIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGewerkID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BeschreibungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBeschreibung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Vor_ARIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVor_ARID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WertColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWert
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EinheitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEinheit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property POSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LKZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLKZ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LKZ_DatumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLKZ_Datum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Arbeitszeit_Richtwerte_KundeRow
            Get
                Return CType(Me.Rows(index),Arbeitszeit_Richtwerte_KundeRow)
            End Get
        End Property
        
        Public Event Arbeitszeit_Richtwerte_KundeRowChanging As Arbeitszeit_Richtwerte_KundeRowChangeEventHandler
        
        Public Event Arbeitszeit_Richtwerte_KundeRowChanged As Arbeitszeit_Richtwerte_KundeRowChangeEventHandler
        
        Public Event Arbeitszeit_Richtwerte_KundeRowDeleting As Arbeitszeit_Richtwerte_KundeRowChangeEventHandler
        
        Public Event Arbeitszeit_Richtwerte_KundeRowDeleted As Arbeitszeit_Richtwerte_KundeRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddArbeitszeit_Richtwerte_KundeRow(ByVal row As Arbeitszeit_Richtwerte_KundeRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddArbeitszeit_Richtwerte_KundeRow(ByVal GewerkID As Integer, ByVal Beschreibung As String, ByVal Vor_ARID As Integer, ByVal Wert As Double, ByVal Einheit As String, ByVal POS As Integer, ByVal LKZ As Boolean, ByVal LKZ_Datum As Date) As Arbeitszeit_Richtwerte_KundeRow
            Dim rowArbeitszeit_Richtwerte_KundeRow As Arbeitszeit_Richtwerte_KundeRow = CType(Me.NewRow,Arbeitszeit_Richtwerte_KundeRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, GewerkID, Beschreibung, Vor_ARID, Wert, Einheit, POS, LKZ, LKZ_Datum}
            rowArbeitszeit_Richtwerte_KundeRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowArbeitszeit_Richtwerte_KundeRow)
            Return rowArbeitszeit_Richtwerte_KundeRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByARID(ByVal ARID As Integer) As Arbeitszeit_Richtwerte_KundeRow
            Return CType(Me.Rows.Find(New Object() {ARID}),Arbeitszeit_Richtwerte_KundeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Arbeitszeit_Richtwerte_KundeDataTable = CType(MyBase.Clone,Arbeitszeit_Richtwerte_KundeDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Arbeitszeit_Richtwerte_KundeDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnARID = MyBase.Columns("ARID")
            Me.columnGewerkID = MyBase.Columns("GewerkID")
            Me.columnBeschreibung = MyBase.Columns("Beschreibung")
            Me.columnVor_ARID = MyBase.Columns("Vor_ARID")
            Me.columnWert = MyBase.Columns("Wert")
            Me.columnEinheit = MyBase.Columns("Einheit")
            Me.columnPOS = MyBase.Columns("POS")
            Me.columnLKZ = MyBase.Columns("LKZ")
            Me.columnLKZ_Datum = MyBase.Columns("LKZ_Datum")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnARID = New Global.System.Data.DataColumn("ARID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnARID)
            Me.columnGewerkID = New Global.System.Data.DataColumn("GewerkID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGewerkID)
            Me.columnBeschreibung = New Global.System.Data.DataColumn("Beschreibung", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBeschreibung)
            Me.columnVor_ARID = New Global.System.Data.DataColumn("Vor_ARID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVor_ARID)
            Me.columnWert = New Global.System.Data.DataColumn("Wert", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWert)
            Me.columnEinheit = New Global.System.Data.DataColumn("Einheit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEinheit)
            Me.columnPOS = New Global.System.Data.DataColumn("POS", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOS)
            Me.columnLKZ = New Global.System.Data.DataColumn("LKZ", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLKZ)
            Me.columnLKZ_Datum = New Global.System.Data.DataColumn("LKZ_Datum", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLKZ_Datum)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnARID}, true))
            Me.columnARID.AutoIncrement = true
            Me.columnARID.AllowDBNull = false
            Me.columnARID.Unique = true
            Me.columnBeschreibung.MaxLength = 255
            Me.columnEinheit.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewArbeitszeit_Richtwerte_KundeRow() As Arbeitszeit_Richtwerte_KundeRow
            Return CType(Me.NewRow,Arbeitszeit_Richtwerte_KundeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Arbeitszeit_Richtwerte_KundeRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Arbeitszeit_Richtwerte_KundeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent Arbeitszeit_Richtwerte_KundeRowChanged(Me, New Arbeitszeit_Richtwerte_KundeRowChangeEvent(CType(e.Row,Arbeitszeit_Richtwerte_KundeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent Arbeitszeit_Richtwerte_KundeRowChanging(Me, New Arbeitszeit_Richtwerte_KundeRowChangeEvent(CType(e.Row,Arbeitszeit_Richtwerte_KundeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent Arbeitszeit_Richtwerte_KundeRowDeleted(Me, New Arbeitszeit_Richtwerte_KundeRowChangeEvent(CType(e.Row,Arbeitszeit_Richtwerte_KundeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent Arbeitszeit_Richtwerte_KundeRowDeleting(Me, New Arbeitszeit_Richtwerte_KundeRowChangeEvent(CType(e.Row,Arbeitszeit_Richtwerte_KundeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveArbeitszeit_Richtwerte_KundeRow(ByVal row As Arbeitszeit_Richtwerte_KundeRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As PROJDATADataSet = New PROJDATADataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "Arbeitszeit_Richtwerte_KundeDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class Projekt_Arbeitszeit_RichtwerteDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnPARID As Global.System.Data.DataColumn
        
        Private columnARID As Global.System.Data.DataColumn
        
        Private columnWert As Global.System.Data.DataColumn
        
        Private columnMenge As Global.System.Data.DataColumn
        
        Private columnBeschreibung As Global.System.Data.DataColumn
        
        Private columnProjektid As Global.System.Data.DataColumn
        
        Private columnGewerk As Global.System.Data.DataColumn
        
        Private columnEinheit As Global.System.Data.DataColumn
        
        Private columnsoll As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Projekt Arbeitszeit_Richtwerte"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PARIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPARID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ARIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnARID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WertColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWert
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MengeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMenge
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BeschreibungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBeschreibung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProjektidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjektid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GewerkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGewerk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EinheitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEinheit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsoll
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Projekt_Arbeitszeit_RichtwerteRow
            Get
                Return CType(Me.Rows(index),Projekt_Arbeitszeit_RichtwerteRow)
            End Get
        End Property
        
        Public Event Projekt_Arbeitszeit_RichtwerteRowChanging As Projekt_Arbeitszeit_RichtwerteRowChangeEventHandler
        
        Public Event Projekt_Arbeitszeit_RichtwerteRowChanged As Projekt_Arbeitszeit_RichtwerteRowChangeEventHandler
        
        Public Event Projekt_Arbeitszeit_RichtwerteRowDeleting As Projekt_Arbeitszeit_RichtwerteRowChangeEventHandler
        
        Public Event Projekt_Arbeitszeit_RichtwerteRowDeleted As Projekt_Arbeitszeit_RichtwerteRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddProjekt_Arbeitszeit_RichtwerteRow(ByVal row As Projekt_Arbeitszeit_RichtwerteRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddProjekt_Arbeitszeit_RichtwerteRow(ByVal ARID As Integer, ByVal Wert As Double, ByVal Menge As Double, ByVal Beschreibung As String, ByVal Projektid As Integer, ByVal Gewerk As String, ByVal Einheit As String, ByVal soll As Double) As Projekt_Arbeitszeit_RichtwerteRow
            Dim rowProjekt_Arbeitszeit_RichtwerteRow As Projekt_Arbeitszeit_RichtwerteRow = CType(Me.NewRow,Projekt_Arbeitszeit_RichtwerteRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, ARID, Wert, Menge, Beschreibung, Projektid, Gewerk, Einheit, soll}
            rowProjekt_Arbeitszeit_RichtwerteRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowProjekt_Arbeitszeit_RichtwerteRow)
            Return rowProjekt_Arbeitszeit_RichtwerteRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByPARID(ByVal PARID As Integer) As Projekt_Arbeitszeit_RichtwerteRow
            Return CType(Me.Rows.Find(New Object() {PARID}),Projekt_Arbeitszeit_RichtwerteRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Projekt_Arbeitszeit_RichtwerteDataTable = CType(MyBase.Clone,Projekt_Arbeitszeit_RichtwerteDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Projekt_Arbeitszeit_RichtwerteDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnPARID = MyBase.Columns("PARID")
            Me.columnARID = MyBase.Columns("ARID")
            Me.columnWert = MyBase.Columns("Wert")
            Me.columnMenge = MyBase.Columns("Menge")
            Me.columnBeschreibung = MyBase.Columns("Beschreibung")
            Me.columnProjektid = MyBase.Columns("Projektid")
            Me.columnGewerk = MyBase.Columns("Gewerk")
            Me.columnEinheit = MyBase.Columns("Einheit")
            Me.columnsoll = MyBase.Columns("soll")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnPARID = New Global.System.Data.DataColumn("PARID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPARID)
            Me.columnARID = New Global.System.Data.DataColumn("ARID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnARID)
            Me.columnWert = New Global.System.Data.DataColumn("Wert", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWert)
            Me.columnMenge = New Global.System.Data.DataColumn("Menge", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMenge)
            Me.columnBeschreibung = New Global.System.Data.DataColumn("Beschreibung", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBeschreibung)
            Me.columnProjektid = New Global.System.Data.DataColumn("Projektid", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProjektid)
            Me.columnGewerk = New Global.System.Data.DataColumn("Gewerk", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGewerk)
            Me.columnEinheit = New Global.System.Data.DataColumn("Einheit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEinheit)
            Me.columnsoll = New Global.System.Data.DataColumn("soll", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsoll)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnPARID}, true))
            Me.columnPARID.AutoIncrement = true
            Me.columnPARID.AllowDBNull = false
            Me.columnPARID.Unique = true
            Me.columnBeschreibung.MaxLength = 536870910
            Me.columnGewerk.MaxLength = 255
            Me.columnEinheit.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewProjekt_Arbeitszeit_RichtwerteRow() As Projekt_Arbeitszeit_RichtwerteRow
            Return CType(Me.NewRow,Projekt_Arbeitszeit_RichtwerteRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Projekt_Arbeitszeit_RichtwerteRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Projekt_Arbeitszeit_RichtwerteRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent Projekt_Arbeitszeit_RichtwerteRowChanged(Me, New Projekt_Arbeitszeit_RichtwerteRowChangeEvent(CType(e.Row,Projekt_Arbeitszeit_RichtwerteRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent Projekt_Arbeitszeit_RichtwerteRowChanging(Me, New Projekt_Arbeitszeit_RichtwerteRowChangeEvent(CType(e.Row,Projekt_Arbeitszeit_RichtwerteRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent Projekt_Arbeitszeit_RichtwerteRowDeleted(Me, New Projekt_Arbeitszeit_RichtwerteRowChangeEvent(CType(e.Row,Projekt_Arbeitszeit_RichtwerteRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent Projekt_Arbeitszeit_RichtwerteRowDeleting(Me, New Projekt_Arbeitszeit_RichtwerteRowChangeEvent(CType(e.Row,Projekt_Arbeitszeit_RichtwerteRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveProjekt_Arbeitszeit_RichtwerteRow(ByVal row As Projekt_Arbeitszeit_RichtwerteRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As PROJDATADataSet = New PROJDATADataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "Projekt_Arbeitszeit_RichtwerteDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class ProjekteDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnProjektname As Global.System.Data.DataColumn
        
        Private columnLeistungsschein_Nr As Global.System.Data.DataColumn
        
        Private columnLeistungsvereinbarung As Global.System.Data.DataColumn
        
        Private columnLeistungsv_Datum As Global.System.Data.DataColumn
        
        Private columnLeistungsgruppe As Global.System.Data.DataColumn
        
        Private columnBaustelle As Global.System.Data.DataColumn
        
        Private columnInterne_Nr As Global.System.Data.DataColumn
        
        Private columnPARID As Global.System.Data.DataColumn
        
        Private columnARID As Global.System.Data.DataColumn
        
        Private columnWert As Global.System.Data.DataColumn
        
        Private columnMenge As Global.System.Data.DataColumn
        
        Private columnBeschreibung As Global.System.Data.DataColumn
        
        Private columnProjektid As Global.System.Data.DataColumn
        
        Private columnGewerk As Global.System.Data.DataColumn
        
        Private columnProjekt_Arbeitszeit_Richtwerte_Einheit As Global.System.Data.DataColumn
        
        Private columnsoll As Global.System.Data.DataColumn
        
        Private columnEinheiten_Einheit As Global.System.Data.DataColumn
        
        Private columnFNAME As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Projekte"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProjektnameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjektname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Leistungsschein_NrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeistungsschein_Nr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LeistungsvereinbarungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeistungsvereinbarung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Leistungsv_DatumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeistungsv_Datum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LeistungsgruppeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeistungsgruppe
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BaustelleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaustelle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Interne_NrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInterne_Nr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PARIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPARID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ARIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnARID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WertColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWert
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MengeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMenge
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BeschreibungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBeschreibung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProjektidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjektid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GewerkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGewerk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Projekt_Arbeitszeit_Richtwerte_EinheitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjekt_Arbeitszeit_Richtwerte_Einheit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsoll
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Einheiten_EinheitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEinheiten_Einheit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ProjekteRow
            Get
                Return CType(Me.Rows(index),ProjekteRow)
            End Get
        End Property
        
        Public Event ProjekteRowChanging As ProjekteRowChangeEventHandler
        
        Public Event ProjekteRowChanged As ProjekteRowChangeEventHandler
        
        Public Event ProjekteRowDeleting As ProjekteRowChangeEventHandler
        
        Public Event ProjekteRowDeleted As ProjekteRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddProjekteRow(ByVal row As ProjekteRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddProjekteRow(ByVal Projektname As String, ByVal Leistungsschein_Nr As String, ByVal Leistungsvereinbarung As String, ByVal Leistungsv_Datum As Date, ByVal Leistungsgruppe As String, ByVal Baustelle As String, ByVal Interne_Nr As Double, ByVal ARID As Integer, ByVal Wert As Double, ByVal Menge As Double, ByVal Beschreibung As String, ByVal Projektid As Integer, ByVal Gewerk As String, ByVal Projekt_Arbeitszeit_Richtwerte_Einheit As Integer, ByVal soll As Double, ByVal Einheiten_Einheit As String, ByVal FNAME As String) As ProjekteRow
            Dim rowProjekteRow As ProjekteRow = CType(Me.NewRow,ProjekteRow)
            Dim columnValuesArray() As Object = New Object() {Projektname, Leistungsschein_Nr, Leistungsvereinbarung, Leistungsv_Datum, Leistungsgruppe, Baustelle, Interne_Nr, Nothing, ARID, Wert, Menge, Beschreibung, Projektid, Gewerk, Projekt_Arbeitszeit_Richtwerte_Einheit, soll, Einheiten_Einheit, FNAME}
            rowProjekteRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowProjekteRow)
            Return rowProjekteRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ProjekteDataTable = CType(MyBase.Clone,ProjekteDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ProjekteDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnProjektname = MyBase.Columns("Projektname")
            Me.columnLeistungsschein_Nr = MyBase.Columns("Leistungsschein_Nr")
            Me.columnLeistungsvereinbarung = MyBase.Columns("Leistungsvereinbarung")
            Me.columnLeistungsv_Datum = MyBase.Columns("Leistungsv_Datum")
            Me.columnLeistungsgruppe = MyBase.Columns("Leistungsgruppe")
            Me.columnBaustelle = MyBase.Columns("Baustelle")
            Me.columnInterne_Nr = MyBase.Columns("Interne_Nr")
            Me.columnPARID = MyBase.Columns("PARID")
            Me.columnARID = MyBase.Columns("ARID")
            Me.columnWert = MyBase.Columns("Wert")
            Me.columnMenge = MyBase.Columns("Menge")
            Me.columnBeschreibung = MyBase.Columns("Beschreibung")
            Me.columnProjektid = MyBase.Columns("Projektid")
            Me.columnGewerk = MyBase.Columns("Gewerk")
            Me.columnProjekt_Arbeitszeit_Richtwerte_Einheit = MyBase.Columns("Projekt Arbeitszeit_Richtwerte_Einheit")
            Me.columnsoll = MyBase.Columns("soll")
            Me.columnEinheiten_Einheit = MyBase.Columns("Einheiten_Einheit")
            Me.columnFNAME = MyBase.Columns("FNAME")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnProjektname = New Global.System.Data.DataColumn("Projektname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProjektname)
            Me.columnLeistungsschein_Nr = New Global.System.Data.DataColumn("Leistungsschein_Nr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeistungsschein_Nr)
            Me.columnLeistungsvereinbarung = New Global.System.Data.DataColumn("Leistungsvereinbarung", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeistungsvereinbarung)
            Me.columnLeistungsv_Datum = New Global.System.Data.DataColumn("Leistungsv_Datum", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeistungsv_Datum)
            Me.columnLeistungsgruppe = New Global.System.Data.DataColumn("Leistungsgruppe", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeistungsgruppe)
            Me.columnBaustelle = New Global.System.Data.DataColumn("Baustelle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaustelle)
            Me.columnInterne_Nr = New Global.System.Data.DataColumn("Interne_Nr", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInterne_Nr)
            Me.columnPARID = New Global.System.Data.DataColumn("PARID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPARID)
            Me.columnARID = New Global.System.Data.DataColumn("ARID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnARID)
            Me.columnWert = New Global.System.Data.DataColumn("Wert", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWert)
            Me.columnMenge = New Global.System.Data.DataColumn("Menge", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMenge)
            Me.columnBeschreibung = New Global.System.Data.DataColumn("Beschreibung", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBeschreibung)
            Me.columnProjektid = New Global.System.Data.DataColumn("Projektid", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProjektid)
            Me.columnGewerk = New Global.System.Data.DataColumn("Gewerk", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGewerk)
            Me.columnProjekt_Arbeitszeit_Richtwerte_Einheit = New Global.System.Data.DataColumn("Projekt Arbeitszeit_Richtwerte_Einheit", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProjekt_Arbeitszeit_Richtwerte_Einheit)
            Me.columnsoll = New Global.System.Data.DataColumn("soll", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsoll)
            Me.columnEinheiten_Einheit = New Global.System.Data.DataColumn("Einheiten_Einheit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEinheiten_Einheit)
            Me.columnFNAME = New Global.System.Data.DataColumn("FNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFNAME)
            Me.columnProjektname.MaxLength = 50
            Me.columnLeistungsschein_Nr.MaxLength = 50
            Me.columnLeistungsvereinbarung.MaxLength = 50
            Me.columnLeistungsgruppe.MaxLength = 50
            Me.columnBaustelle.MaxLength = 50
            Me.columnPARID.AutoIncrement = true
            Me.columnBeschreibung.MaxLength = 536870910
            Me.columnGewerk.MaxLength = 255
            Me.columnEinheiten_Einheit.MaxLength = 255
            Me.columnFNAME.ReadOnly = true
            Me.columnFNAME.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewProjekteRow() As ProjekteRow
            Return CType(Me.NewRow,ProjekteRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ProjekteRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ProjekteRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ProjekteRowChanged(Me, New ProjekteRowChangeEvent(CType(e.Row,ProjekteRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ProjekteRowChanging(Me, New ProjekteRowChangeEvent(CType(e.Row,ProjekteRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ProjekteRowDeleted(Me, New ProjekteRowChangeEvent(CType(e.Row,ProjekteRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ProjekteRowDeleting(Me, New ProjekteRowChangeEvent(CType(e.Row,ProjekteRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveProjekteRow(ByVal row As ProjekteRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As PROJDATADataSet = New PROJDATADataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "ProjekteDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ProjektheadRow
        Inherits Global.System.Data.DataRow
        
        Private tableProjekthead As ProjektheadDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableProjekthead = CType(Me.Table,ProjektheadDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Projektname() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekthead.ProjektnameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Projektname in Tabelle Projekthead ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekthead.ProjektnameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Leistungsschein_Nr() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekthead.Leistungsschein_NrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Leistungsschein_Nr in Tabelle Projekthead ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekthead.Leistungsschein_NrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Leistungsvereinbarung() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekthead.LeistungsvereinbarungColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Leistungsvereinbarung in Tabelle Projekthead ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekthead.LeistungsvereinbarungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Leistungsv_Datum() As Date
            Get
                Try 
                    Return CType(Me(Me.tableProjekthead.Leistungsv_DatumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Leistungsv_Datum in Tabelle Projekthead ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekthead.Leistungsv_DatumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Leistungsgruppe() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekthead.LeistungsgruppeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Leistungsgruppe in Tabelle Projekthead ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekthead.LeistungsgruppeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Baustelle() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekthead.BaustelleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Baustelle in Tabelle Projekthead ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekthead.BaustelleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Interne_Nr() As Double
            Get
                Return CType(Me(Me.tableProjekthead.Interne_NrColumn),Double)
            End Get
            Set
                Me(Me.tableProjekthead.Interne_NrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProjektnameNull() As Boolean
            Return Me.IsNull(Me.tableProjekthead.ProjektnameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProjektnameNull()
            Me(Me.tableProjekthead.ProjektnameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLeistungsschein_NrNull() As Boolean
            Return Me.IsNull(Me.tableProjekthead.Leistungsschein_NrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLeistungsschein_NrNull()
            Me(Me.tableProjekthead.Leistungsschein_NrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLeistungsvereinbarungNull() As Boolean
            Return Me.IsNull(Me.tableProjekthead.LeistungsvereinbarungColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLeistungsvereinbarungNull()
            Me(Me.tableProjekthead.LeistungsvereinbarungColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLeistungsv_DatumNull() As Boolean
            Return Me.IsNull(Me.tableProjekthead.Leistungsv_DatumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLeistungsv_DatumNull()
            Me(Me.tableProjekthead.Leistungsv_DatumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLeistungsgruppeNull() As Boolean
            Return Me.IsNull(Me.tableProjekthead.LeistungsgruppeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLeistungsgruppeNull()
            Me(Me.tableProjekthead.LeistungsgruppeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBaustelleNull() As Boolean
            Return Me.IsNull(Me.tableProjekthead.BaustelleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBaustelleNull()
            Me(Me.tableProjekthead.BaustelleColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class Arbeitszeit_Richtwerte_KundeRow
        Inherits Global.System.Data.DataRow
        
        Private tableArbeitszeit_Richtwerte_Kunde As Arbeitszeit_Richtwerte_KundeDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableArbeitszeit_Richtwerte_Kunde = CType(Me.Table,Arbeitszeit_Richtwerte_KundeDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ARID() As Integer
            Get
                Return CType(Me(Me.tableArbeitszeit_Richtwerte_Kunde.ARIDColumn),Integer)
            End Get
            Set
                Me(Me.tableArbeitszeit_Richtwerte_Kunde.ARIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GewerkID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArbeitszeit_Richtwerte_Kunde.GewerkIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte GewerkID in Tabelle Arbeitszeit_Richtwerte_Kunde ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArbeitszeit_Richtwerte_Kunde.GewerkIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Beschreibung() As String
            Get
                Try 
                    Return CType(Me(Me.tableArbeitszeit_Richtwerte_Kunde.BeschreibungColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Beschreibung in Tabelle Arbeitszeit_Richtwerte_Kunde ist DB" & _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableArbeitszeit_Richtwerte_Kunde.BeschreibungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Vor_ARID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArbeitszeit_Richtwerte_Kunde.Vor_ARIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Vor_ARID in Tabelle Arbeitszeit_Richtwerte_Kunde ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArbeitszeit_Richtwerte_Kunde.Vor_ARIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Wert() As Double
            Get
                Try 
                    Return CType(Me(Me.tableArbeitszeit_Richtwerte_Kunde.WertColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Wert in Tabelle Arbeitszeit_Richtwerte_Kunde ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArbeitszeit_Richtwerte_Kunde.WertColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Einheit() As String
            Get
                Try 
                    Return CType(Me(Me.tableArbeitszeit_Richtwerte_Kunde.EinheitColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Einheit in Tabelle Arbeitszeit_Richtwerte_Kunde ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArbeitszeit_Richtwerte_Kunde.EinheitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property POS() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableArbeitszeit_Richtwerte_Kunde.POSColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte POS in Tabelle Arbeitszeit_Richtwerte_Kunde ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArbeitszeit_Richtwerte_Kunde.POSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LKZ() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableArbeitszeit_Richtwerte_Kunde.LKZColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LKZ in Tabelle Arbeitszeit_Richtwerte_Kunde ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableArbeitszeit_Richtwerte_Kunde.LKZColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LKZ_Datum() As Date
            Get
                Try 
                    Return CType(Me(Me.tableArbeitszeit_Richtwerte_Kunde.LKZ_DatumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LKZ_Datum in Tabelle Arbeitszeit_Richtwerte_Kunde ist DBNu" & _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableArbeitszeit_Richtwerte_Kunde.LKZ_DatumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGewerkIDNull() As Boolean
            Return Me.IsNull(Me.tableArbeitszeit_Richtwerte_Kunde.GewerkIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGewerkIDNull()
            Me(Me.tableArbeitszeit_Richtwerte_Kunde.GewerkIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBeschreibungNull() As Boolean
            Return Me.IsNull(Me.tableArbeitszeit_Richtwerte_Kunde.BeschreibungColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBeschreibungNull()
            Me(Me.tableArbeitszeit_Richtwerte_Kunde.BeschreibungColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVor_ARIDNull() As Boolean
            Return Me.IsNull(Me.tableArbeitszeit_Richtwerte_Kunde.Vor_ARIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVor_ARIDNull()
            Me(Me.tableArbeitszeit_Richtwerte_Kunde.Vor_ARIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWertNull() As Boolean
            Return Me.IsNull(Me.tableArbeitszeit_Richtwerte_Kunde.WertColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWertNull()
            Me(Me.tableArbeitszeit_Richtwerte_Kunde.WertColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEinheitNull() As Boolean
            Return Me.IsNull(Me.tableArbeitszeit_Richtwerte_Kunde.EinheitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEinheitNull()
            Me(Me.tableArbeitszeit_Richtwerte_Kunde.EinheitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPOSNull() As Boolean
            Return Me.IsNull(Me.tableArbeitszeit_Richtwerte_Kunde.POSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPOSNull()
            Me(Me.tableArbeitszeit_Richtwerte_Kunde.POSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLKZNull() As Boolean
            Return Me.IsNull(Me.tableArbeitszeit_Richtwerte_Kunde.LKZColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLKZNull()
            Me(Me.tableArbeitszeit_Richtwerte_Kunde.LKZColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLKZ_DatumNull() As Boolean
            Return Me.IsNull(Me.tableArbeitszeit_Richtwerte_Kunde.LKZ_DatumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLKZ_DatumNull()
            Me(Me.tableArbeitszeit_Richtwerte_Kunde.LKZ_DatumColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class Projekt_Arbeitszeit_RichtwerteRow
        Inherits Global.System.Data.DataRow
        
        Private tableProjekt_Arbeitszeit_Richtwerte As Projekt_Arbeitszeit_RichtwerteDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableProjekt_Arbeitszeit_Richtwerte = CType(Me.Table,Projekt_Arbeitszeit_RichtwerteDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PARID() As Integer
            Get
                Return CType(Me(Me.tableProjekt_Arbeitszeit_Richtwerte.PARIDColumn),Integer)
            End Get
            Set
                Me(Me.tableProjekt_Arbeitszeit_Richtwerte.PARIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ARID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Arbeitszeit_Richtwerte.ARIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ARID in Tabelle Projekt Arbeitszeit_Richtwerte ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Arbeitszeit_Richtwerte.ARIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Wert() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Arbeitszeit_Richtwerte.WertColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Wert in Tabelle Projekt Arbeitszeit_Richtwerte ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Arbeitszeit_Richtwerte.WertColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Menge() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Arbeitszeit_Richtwerte.MengeColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Menge in Tabelle Projekt Arbeitszeit_Richtwerte ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Arbeitszeit_Richtwerte.MengeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Beschreibung() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Arbeitszeit_Richtwerte.BeschreibungColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Beschreibung in Tabelle Projekt Arbeitszeit_Richtwerte ist " & _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Arbeitszeit_Richtwerte.BeschreibungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Projektid() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Arbeitszeit_Richtwerte.ProjektidColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Projektid in Tabelle Projekt Arbeitszeit_Richtwerte ist DBNu" & _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Arbeitszeit_Richtwerte.ProjektidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gewerk() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Arbeitszeit_Richtwerte.GewerkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Gewerk in Tabelle Projekt Arbeitszeit_Richtwerte ist DBNull" & _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Arbeitszeit_Richtwerte.GewerkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Einheit() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Arbeitszeit_Richtwerte.EinheitColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Einheit in Tabelle Projekt Arbeitszeit_Richtwerte ist DBNul" & _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Arbeitszeit_Richtwerte.EinheitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property soll() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekt_Arbeitszeit_Richtwerte.sollColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte soll in Tabelle Projekt Arbeitszeit_Richtwerte ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekt_Arbeitszeit_Richtwerte.sollColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsARIDNull() As Boolean
            Return Me.IsNull(Me.tableProjekt_Arbeitszeit_Richtwerte.ARIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetARIDNull()
            Me(Me.tableProjekt_Arbeitszeit_Richtwerte.ARIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWertNull() As Boolean
            Return Me.IsNull(Me.tableProjekt_Arbeitszeit_Richtwerte.WertColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWertNull()
            Me(Me.tableProjekt_Arbeitszeit_Richtwerte.WertColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMengeNull() As Boolean
            Return Me.IsNull(Me.tableProjekt_Arbeitszeit_Richtwerte.MengeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMengeNull()
            Me(Me.tableProjekt_Arbeitszeit_Richtwerte.MengeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBeschreibungNull() As Boolean
            Return Me.IsNull(Me.tableProjekt_Arbeitszeit_Richtwerte.BeschreibungColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBeschreibungNull()
            Me(Me.tableProjekt_Arbeitszeit_Richtwerte.BeschreibungColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProjektidNull() As Boolean
            Return Me.IsNull(Me.tableProjekt_Arbeitszeit_Richtwerte.ProjektidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProjektidNull()
            Me(Me.tableProjekt_Arbeitszeit_Richtwerte.ProjektidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGewerkNull() As Boolean
            Return Me.IsNull(Me.tableProjekt_Arbeitszeit_Richtwerte.GewerkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGewerkNull()
            Me(Me.tableProjekt_Arbeitszeit_Richtwerte.GewerkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEinheitNull() As Boolean
            Return Me.IsNull(Me.tableProjekt_Arbeitszeit_Richtwerte.EinheitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEinheitNull()
            Me(Me.tableProjekt_Arbeitszeit_Richtwerte.EinheitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssollNull() As Boolean
            Return Me.IsNull(Me.tableProjekt_Arbeitszeit_Richtwerte.sollColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsollNull()
            Me(Me.tableProjekt_Arbeitszeit_Richtwerte.sollColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ProjekteRow
        Inherits Global.System.Data.DataRow
        
        Private tableProjekte As ProjekteDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableProjekte = CType(Me.Table,ProjekteDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Projektname() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekte.ProjektnameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Projektname in Tabelle Projekte ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekte.ProjektnameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Leistungsschein_Nr() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekte.Leistungsschein_NrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Leistungsschein_Nr in Tabelle Projekte ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekte.Leistungsschein_NrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Leistungsvereinbarung() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekte.LeistungsvereinbarungColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Leistungsvereinbarung in Tabelle Projekte ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekte.LeistungsvereinbarungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Leistungsv_Datum() As Date
            Get
                Try 
                    Return CType(Me(Me.tableProjekte.Leistungsv_DatumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Leistungsv_Datum in Tabelle Projekte ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekte.Leistungsv_DatumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Leistungsgruppe() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekte.LeistungsgruppeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Leistungsgruppe in Tabelle Projekte ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekte.LeistungsgruppeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Baustelle() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekte.BaustelleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Baustelle in Tabelle Projekte ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekte.BaustelleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Interne_Nr() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekte.Interne_NrColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Interne_Nr in Tabelle Projekte ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekte.Interne_NrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PARID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableProjekte.PARIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte PARID in Tabelle Projekte ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekte.PARIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ARID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableProjekte.ARIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ARID in Tabelle Projekte ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekte.ARIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Wert() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekte.WertColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Wert in Tabelle Projekte ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekte.WertColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Menge() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekte.MengeColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Menge in Tabelle Projekte ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekte.MengeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Beschreibung() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekte.BeschreibungColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Beschreibung in Tabelle Projekte ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekte.BeschreibungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Projektid() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableProjekte.ProjektidColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Projektid in Tabelle Projekte ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekte.ProjektidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gewerk() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekte.GewerkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Gewerk in Tabelle Projekte ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekte.GewerkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Projekt_Arbeitszeit_Richtwerte_Einheit() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableProjekte.Projekt_Arbeitszeit_Richtwerte_EinheitColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Projekt Arbeitszeit_Richtwerte_Einheit in Tabelle Projekte " & _ 
                            "ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekte.Projekt_Arbeitszeit_Richtwerte_EinheitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property soll() As Double
            Get
                Try 
                    Return CType(Me(Me.tableProjekte.sollColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte soll in Tabelle Projekte ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekte.sollColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Einheiten_Einheit() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekte.Einheiten_EinheitColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Einheiten_Einheit in Tabelle Projekte ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekte.Einheiten_EinheitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableProjekte.FNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte FNAME in Tabelle Projekte ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProjekte.FNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProjektnameNull() As Boolean
            Return Me.IsNull(Me.tableProjekte.ProjektnameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProjektnameNull()
            Me(Me.tableProjekte.ProjektnameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLeistungsschein_NrNull() As Boolean
            Return Me.IsNull(Me.tableProjekte.Leistungsschein_NrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLeistungsschein_NrNull()
            Me(Me.tableProjekte.Leistungsschein_NrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLeistungsvereinbarungNull() As Boolean
            Return Me.IsNull(Me.tableProjekte.LeistungsvereinbarungColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLeistungsvereinbarungNull()
            Me(Me.tableProjekte.LeistungsvereinbarungColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLeistungsv_DatumNull() As Boolean
            Return Me.IsNull(Me.tableProjekte.Leistungsv_DatumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLeistungsv_DatumNull()
            Me(Me.tableProjekte.Leistungsv_DatumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLeistungsgruppeNull() As Boolean
            Return Me.IsNull(Me.tableProjekte.LeistungsgruppeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLeistungsgruppeNull()
            Me(Me.tableProjekte.LeistungsgruppeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBaustelleNull() As Boolean
            Return Me.IsNull(Me.tableProjekte.BaustelleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBaustelleNull()
            Me(Me.tableProjekte.BaustelleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInterne_NrNull() As Boolean
            Return Me.IsNull(Me.tableProjekte.Interne_NrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInterne_NrNull()
            Me(Me.tableProjekte.Interne_NrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPARIDNull() As Boolean
            Return Me.IsNull(Me.tableProjekte.PARIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPARIDNull()
            Me(Me.tableProjekte.PARIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsARIDNull() As Boolean
            Return Me.IsNull(Me.tableProjekte.ARIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetARIDNull()
            Me(Me.tableProjekte.ARIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWertNull() As Boolean
            Return Me.IsNull(Me.tableProjekte.WertColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWertNull()
            Me(Me.tableProjekte.WertColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMengeNull() As Boolean
            Return Me.IsNull(Me.tableProjekte.MengeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMengeNull()
            Me(Me.tableProjekte.MengeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBeschreibungNull() As Boolean
            Return Me.IsNull(Me.tableProjekte.BeschreibungColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBeschreibungNull()
            Me(Me.tableProjekte.BeschreibungColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProjektidNull() As Boolean
            Return Me.IsNull(Me.tableProjekte.ProjektidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProjektidNull()
            Me(Me.tableProjekte.ProjektidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGewerkNull() As Boolean
            Return Me.IsNull(Me.tableProjekte.GewerkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGewerkNull()
            Me(Me.tableProjekte.GewerkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProjekt_Arbeitszeit_Richtwerte_EinheitNull() As Boolean
            Return Me.IsNull(Me.tableProjekte.Projekt_Arbeitszeit_Richtwerte_EinheitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProjekt_Arbeitszeit_Richtwerte_EinheitNull()
            Me(Me.tableProjekte.Projekt_Arbeitszeit_Richtwerte_EinheitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssollNull() As Boolean
            Return Me.IsNull(Me.tableProjekte.sollColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsollNull()
            Me(Me.tableProjekte.sollColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEinheiten_EinheitNull() As Boolean
            Return Me.IsNull(Me.tableProjekte.Einheiten_EinheitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEinheiten_EinheitNull()
            Me(Me.tableProjekte.Einheiten_EinheitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFNAMENull() As Boolean
            Return Me.IsNull(Me.tableProjekte.FNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFNAMENull()
            Me(Me.tableProjekte.FNAMEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ProjektheadRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ProjektheadRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ProjektheadRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ProjektheadRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Arbeitszeit_Richtwerte_KundeRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Arbeitszeit_Richtwerte_KundeRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Arbeitszeit_Richtwerte_KundeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Arbeitszeit_Richtwerte_KundeRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Projekt_Arbeitszeit_RichtwerteRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Projekt_Arbeitszeit_RichtwerteRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Projekt_Arbeitszeit_RichtwerteRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Projekt_Arbeitszeit_RichtwerteRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ProjekteRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ProjekteRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ProjekteRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ProjekteRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
