Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("Basic"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class Basic
    Inherits Global.System.Data.DataSet

    Private tableBasicTable As BasicTableDataTable

    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, False)
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("BasicTable")) Is Nothing) Then
                MyBase.Tables.Add(New BasicTableDataTable(ds.Tables("BasicTable")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property BasicTable() As BasicTableDataTable
        Get
            Return Me.tableBasicTable
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.BrowsableAttribute(True), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As Global.System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As Basic = CType(MyBase.Clone, Basic)
        cln.InitVars()
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset()
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXml(reader)
            If (Not (ds.Tables("BasicTable")) Is Nothing) Then
                MyBase.Tables.Add(New BasicTableDataTable(ds.Tables("BasicTable")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableBasicTable = CType(MyBase.Tables("BasicTable"), BasicTableDataTable)
        If (initTable = True) Then
            If (Not (Me.tableBasicTable) Is Nothing) Then
                Me.tableBasicTable.InitVars()
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "Basic"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Basic.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableBasicTable = New BasicTableDataTable
        MyBase.Tables.Add(Me.tableBasicTable)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeBasicTable() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As Basic = New Basic
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Try
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0

                        Do While ((s1.Position <> s1.Length) _
                                    AndAlso (s1.ReadByte = s2.ReadByte))


                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If

                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close()
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close()
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function

    Public Delegate Sub BasicTableRowChangeEventHandler(ByVal sender As Object, ByVal e As BasicTableRowChangeEvent)

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Partial Public Class BasicTableDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnSearchYmd As Global.System.Data.DataColumn

        Private columnSearchDriverCode As Global.System.Data.DataColumn

        Private columnSearchCarCode As Global.System.Data.DataColumn

        Private columnSearchEdaNo As Global.System.Data.DataColumn

        Private columnReadDate As Global.System.Data.DataColumn

        Private columnDriverCode As Global.System.Data.DataColumn

        Private columnDriverName As Global.System.Data.DataColumn

        Private columnSyozoku As Global.System.Data.DataColumn

        Private columnFellowCode As Global.System.Data.DataColumn

        Private columnFellowName As Global.System.Data.DataColumn

        Private columnCarCode As Global.System.Data.DataColumn

        Private columnCarName As Global.System.Data.DataColumn

        Private columnRecStart As Global.System.Data.DataColumn

        Private columnRecEnd As Global.System.Data.DataColumn

        Private columnWorkDay As Global.System.Data.DataColumn

        Private columnWorkTime As Global.System.Data.DataColumn

        Private columnRecStartDistance As Global.System.Data.DataColumn

        Private columnRecEndDistance As Global.System.Data.DataColumn

        Private columnGeneralMaxSpeed As Global.System.Data.DataColumn

        Private columnGeneralMaxDate As Global.System.Data.DataColumn

        Private columnArea1 As Global.System.Data.DataColumn

        Private columnArea2 As Global.System.Data.DataColumn

        Private columnArea3 As Global.System.Data.DataColumn

        Private columnArea4 As Global.System.Data.DataColumn

        Private columnArea5 As Global.System.Data.DataColumn

        Private columnArea6 As Global.System.Data.DataColumn

        Private columnArea7 As Global.System.Data.DataColumn

        Private columnArea8 As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "BasicTable"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SearchYmdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSearchYmd
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SearchDriverCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSearchDriverCode
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SearchCarCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSearchCarCode
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SearchEdaNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSearchEdaNo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ReadDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReadDate
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DriverCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDriverCode
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DriverNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDriverName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SyozokuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSyozoku
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FellowCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFellowCode
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FellowNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFellowName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property CarCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCarCode
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property CarNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCarName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property RecStartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecStart
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property RecEndColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecEnd
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property WorkDayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWorkDay
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property WorkTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWorkTime
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property RecStartDistanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecStartDistance
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property RecEndDistanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecEndDistance
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property GeneralMaxSpeedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGeneralMaxSpeed
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property GeneralMaxDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGeneralMaxDate
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Area1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnArea1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Area2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnArea2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Area3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnArea3
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Area4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnArea4
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Area5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnArea5
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Area6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnArea6
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Area7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnArea7
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Area8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnArea8
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As BasicTableRow
            Get
                Return CType(Me.Rows(index), BasicTableRow)
            End Get
        End Property

        Public Event BasicTableRowChanging As BasicTableRowChangeEventHandler

        Public Event BasicTableRowChanged As BasicTableRowChangeEventHandler

        Public Event BasicTableRowDeleting As BasicTableRowChangeEventHandler

        Public Event BasicTableRowDeleted As BasicTableRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddBasicTableRow(ByVal row As BasicTableRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddBasicTableRow(ByVal SearchYmd As Double, ByVal SearchDriverCode As Double, ByVal SearchCarCode As Double, ByVal SearchEdaNo As String, ByVal ReadDate As Date, ByVal DriverCode As Double, ByVal DriverName As String, ByVal Syozoku As String, ByVal FellowCode As Double, ByVal FellowName As String, ByVal CarCode As Double, ByVal CarName As String, ByVal RecStart As Date, ByVal RecEnd As Date, ByVal WorkDay As Double, ByVal WorkTime As Double, ByVal RecStartDistance As Double, ByVal RecEndDistance As Double, ByVal GeneralMaxSpeed As Double, ByVal GeneralMaxDate As Date, ByVal Area1 As String, ByVal Area2 As String, ByVal Area3 As String, ByVal Area4 As String, ByVal Area5 As String, ByVal Area6 As String, ByVal Area7 As String, ByVal Area8 As String) As BasicTableRow
            Dim rowBasicTableRow As BasicTableRow = CType(Me.NewRow, BasicTableRow)
            Dim columnValuesArray() As Object = New Object() {SearchYmd, SearchDriverCode, SearchCarCode, SearchEdaNo, ReadDate, DriverCode, DriverName, Syozoku, FellowCode, FellowName, CarCode, CarName, RecStart, RecEnd, WorkDay, WorkTime, RecStartDistance, RecEndDistance, GeneralMaxSpeed, GeneralMaxDate, Area1, Area2, Area3, Area4, Area5, Area6, Area7, Area8}
            rowBasicTableRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBasicTableRow)
            Return rowBasicTableRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BasicTableDataTable = CType(MyBase.Clone, BasicTableDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BasicTableDataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnSearchYmd = MyBase.Columns("SearchYmd")
            Me.columnSearchDriverCode = MyBase.Columns("SearchDriverCode")
            Me.columnSearchCarCode = MyBase.Columns("SearchCarCode")
            Me.columnSearchEdaNo = MyBase.Columns("SearchEdaNo")
            Me.columnReadDate = MyBase.Columns("ReadDate")
            Me.columnDriverCode = MyBase.Columns("DriverCode")
            Me.columnDriverName = MyBase.Columns("DriverName")
            Me.columnSyozoku = MyBase.Columns("Syozoku")
            Me.columnFellowCode = MyBase.Columns("FellowCode")
            Me.columnFellowName = MyBase.Columns("FellowName")
            Me.columnCarCode = MyBase.Columns("CarCode")
            Me.columnCarName = MyBase.Columns("CarName")
            Me.columnRecStart = MyBase.Columns("RecStart")
            Me.columnRecEnd = MyBase.Columns("RecEnd")
            Me.columnWorkDay = MyBase.Columns("WorkDay")
            Me.columnWorkTime = MyBase.Columns("WorkTime")
            Me.columnRecStartDistance = MyBase.Columns("RecStartDistance")
            Me.columnRecEndDistance = MyBase.Columns("RecEndDistance")
            Me.columnGeneralMaxSpeed = MyBase.Columns("GeneralMaxSpeed")
            Me.columnGeneralMaxDate = MyBase.Columns("GeneralMaxDate")
            Me.columnArea1 = MyBase.Columns("Area1")
            Me.columnArea2 = MyBase.Columns("Area2")
            Me.columnArea3 = MyBase.Columns("Area3")
            Me.columnArea4 = MyBase.Columns("Area4")
            Me.columnArea5 = MyBase.Columns("Area5")
            Me.columnArea6 = MyBase.Columns("Area6")
            Me.columnArea7 = MyBase.Columns("Area7")
            Me.columnArea8 = MyBase.Columns("Area8")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnSearchYmd = New Global.System.Data.DataColumn("SearchYmd", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSearchYmd)
            Me.columnSearchDriverCode = New Global.System.Data.DataColumn("SearchDriverCode", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSearchDriverCode)
            Me.columnSearchCarCode = New Global.System.Data.DataColumn("SearchCarCode", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSearchCarCode)
            Me.columnSearchEdaNo = New Global.System.Data.DataColumn("SearchEdaNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSearchEdaNo)
            Me.columnReadDate = New Global.System.Data.DataColumn("ReadDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReadDate)
            Me.columnDriverCode = New Global.System.Data.DataColumn("DriverCode", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDriverCode)
            Me.columnDriverName = New Global.System.Data.DataColumn("DriverName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDriverName)
            Me.columnSyozoku = New Global.System.Data.DataColumn("Syozoku", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyozoku)
            Me.columnFellowCode = New Global.System.Data.DataColumn("FellowCode", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFellowCode)
            Me.columnFellowName = New Global.System.Data.DataColumn("FellowName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFellowName)
            Me.columnCarCode = New Global.System.Data.DataColumn("CarCode", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCarCode)
            Me.columnCarName = New Global.System.Data.DataColumn("CarName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCarName)
            Me.columnRecStart = New Global.System.Data.DataColumn("RecStart", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecStart)
            Me.columnRecEnd = New Global.System.Data.DataColumn("RecEnd", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecEnd)
            Me.columnWorkDay = New Global.System.Data.DataColumn("WorkDay", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWorkDay)
            Me.columnWorkTime = New Global.System.Data.DataColumn("WorkTime", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWorkTime)
            Me.columnRecStartDistance = New Global.System.Data.DataColumn("RecStartDistance", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecStartDistance)
            Me.columnRecEndDistance = New Global.System.Data.DataColumn("RecEndDistance", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecEndDistance)
            Me.columnGeneralMaxSpeed = New Global.System.Data.DataColumn("GeneralMaxSpeed", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGeneralMaxSpeed)
            Me.columnGeneralMaxDate = New Global.System.Data.DataColumn("GeneralMaxDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGeneralMaxDate)
            Me.columnArea1 = New Global.System.Data.DataColumn("Area1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArea1)
            Me.columnArea2 = New Global.System.Data.DataColumn("Area2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArea2)
            Me.columnArea3 = New Global.System.Data.DataColumn("Area3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArea3)
            Me.columnArea4 = New Global.System.Data.DataColumn("Area4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArea4)
            Me.columnArea5 = New Global.System.Data.DataColumn("Area5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArea5)
            Me.columnArea6 = New Global.System.Data.DataColumn("Area6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArea6)
            Me.columnArea7 = New Global.System.Data.DataColumn("Area7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArea7)
            Me.columnArea8 = New Global.System.Data.DataColumn("Area8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArea8)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewBasicTableRow() As BasicTableRow
            Return CType(Me.NewRow, BasicTableRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BasicTableRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BasicTableRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BasicTableRowChangedEvent) Is Nothing) Then
                RaiseEvent BasicTableRowChanged(Me, New BasicTableRowChangeEvent(CType(e.Row, BasicTableRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BasicTableRowChangingEvent) Is Nothing) Then
                RaiseEvent BasicTableRowChanging(Me, New BasicTableRowChangeEvent(CType(e.Row, BasicTableRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BasicTableRowDeletedEvent) Is Nothing) Then
                RaiseEvent BasicTableRowDeleted(Me, New BasicTableRowChangeEvent(CType(e.Row, BasicTableRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BasicTableRowDeletingEvent) Is Nothing) Then
                RaiseEvent BasicTableRowDeleting(Me, New BasicTableRowChangeEvent(CType(e.Row, BasicTableRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveBasicTableRow(ByVal row As BasicTableRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As Basic = New Basic
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "BasicTableDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class BasicTableRow
        Inherits Global.System.Data.DataRow

        Private tableBasicTable As BasicTableDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBasicTable = CType(Me.Table, BasicTableDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SearchYmd() As Double
            Get
                Try
                    Return CType(Me(Me.tableBasicTable.SearchYmdColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'BasicTable' にある列 'SearchYmd' の値は DBNull です。", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableBasicTable.SearchYmdColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SearchDriverCode() As Double
            Get
                Try
                    Return CType(Me(Me.tableBasicTable.SearchDriverCodeColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'BasicTable' にある列 'SearchDriverCode' の値は DBNull です。", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableBasicTable.SearchDriverCodeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SearchCarCode() As Double
            Get
                Try
                    Return CType(Me(Me.tableBasicTable.SearchCarCodeColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'BasicTable' にある列 'SearchCarCode' の値は DBNull です。", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableBasicTable.SearchCarCodeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SearchEdaNo() As String
            Get
                Try
                    Return CType(Me(Me.tableBasicTable.SearchEdaNoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'BasicTable' にある列 'SearchEdaNo' の値は DBNull です。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBasicTable.SearchEdaNoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ReadDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableBasicTable.ReadDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'BasicTable' にある列 'ReadDate' の値は DBNull です。", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableBasicTable.ReadDateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DriverCode() As Double
            Get
                Try
                    Return CType(Me(Me.tableBasicTable.DriverCodeColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'BasicTable' にある列 'DriverCode' の値は DBNull です。", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableBasicTable.DriverCodeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DriverName() As String
            Get
                Try
                    Return CType(Me(Me.tableBasicTable.DriverNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'BasicTable' にある列 'DriverName' の値は DBNull です。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBasicTable.DriverNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Syozoku() As String
            Get
                Try
                    Return CType(Me(Me.tableBasicTable.SyozokuColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'BasicTable' にある列 'Syozoku' の値は DBNull です。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBasicTable.SyozokuColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FellowCode() As Double
            Get
                Try
                    Return CType(Me(Me.tableBasicTable.FellowCodeColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'BasicTable' にある列 'FellowCode' の値は DBNull です。", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableBasicTable.FellowCodeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FellowName() As String
            Get
                Try
                    Return CType(Me(Me.tableBasicTable.FellowNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'BasicTable' にある列 'FellowName' の値は DBNull です。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBasicTable.FellowNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CarCode() As Double
            Get
                Try
                    Return CType(Me(Me.tableBasicTable.CarCodeColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'BasicTable' にある列 'CarCode' の値は DBNull です。", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableBasicTable.CarCodeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CarName() As String
            Get
                Try
                    Return CType(Me(Me.tableBasicTable.CarNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'BasicTable' にある列 'CarName' の値は DBNull です。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBasicTable.CarNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property RecStart() As Date
            Get
                Try
                    Return CType(Me(Me.tableBasicTable.RecStartColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'BasicTable' にある列 'RecStart' の値は DBNull です。", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableBasicTable.RecStartColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property RecEnd() As Date
            Get
                Try
                    Return CType(Me(Me.tableBasicTable.RecEndColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'BasicTable' にある列 'RecEnd' の値は DBNull です。", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableBasicTable.RecEndColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property WorkDay() As Double
            Get
                Try
                    Return CType(Me(Me.tableBasicTable.WorkDayColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'BasicTable' にある列 'WorkDay' の値は DBNull です。", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableBasicTable.WorkDayColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property WorkTime() As Double
            Get
                Try
                    Return CType(Me(Me.tableBasicTable.WorkTimeColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'BasicTable' にある列 'WorkTime' の値は DBNull です。", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableBasicTable.WorkTimeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property RecStartDistance() As Double
            Get
                Try
                    Return CType(Me(Me.tableBasicTable.RecStartDistanceColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'BasicTable' にある列 'RecStartDistance' の値は DBNull です。", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableBasicTable.RecStartDistanceColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property RecEndDistance() As Double
            Get
                Try
                    Return CType(Me(Me.tableBasicTable.RecEndDistanceColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'BasicTable' にある列 'RecEndDistance' の値は DBNull です。", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableBasicTable.RecEndDistanceColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property GeneralMaxSpeed() As Double
            Get
                Try
                    Return CType(Me(Me.tableBasicTable.GeneralMaxSpeedColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'BasicTable' にある列 'GeneralMaxSpeed' の値は DBNull です。", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableBasicTable.GeneralMaxSpeedColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property GeneralMaxDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableBasicTable.GeneralMaxDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'BasicTable' にある列 'GeneralMaxDate' の値は DBNull です。", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableBasicTable.GeneralMaxDateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Area1() As String
            Get
                Try
                    Return CType(Me(Me.tableBasicTable.Area1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'BasicTable' にある列 'Area1' の値は DBNull です。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBasicTable.Area1Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Area2() As String
            Get
                Try
                    Return CType(Me(Me.tableBasicTable.Area2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'BasicTable' にある列 'Area2' の値は DBNull です。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBasicTable.Area2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Area3() As String
            Get
                Try
                    Return CType(Me(Me.tableBasicTable.Area3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'BasicTable' にある列 'Area3' の値は DBNull です。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBasicTable.Area3Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Area4() As String
            Get
                Try
                    Return CType(Me(Me.tableBasicTable.Area4Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'BasicTable' にある列 'Area4' の値は DBNull です。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBasicTable.Area4Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Area5() As String
            Get
                Try
                    Return CType(Me(Me.tableBasicTable.Area5Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'BasicTable' にある列 'Area5' の値は DBNull です。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBasicTable.Area5Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Area6() As String
            Get
                Try
                    Return CType(Me(Me.tableBasicTable.Area6Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'BasicTable' にある列 'Area6' の値は DBNull です。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBasicTable.Area6Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Area7() As String
            Get
                Try
                    Return CType(Me(Me.tableBasicTable.Area7Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'BasicTable' にある列 'Area7' の値は DBNull です。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBasicTable.Area7Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Area8() As String
            Get
                Try
                    Return CType(Me(Me.tableBasicTable.Area8Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'BasicTable' にある列 'Area8' の値は DBNull です。", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBasicTable.Area8Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSearchYmdNull() As Boolean
            Return Me.IsNull(Me.tableBasicTable.SearchYmdColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSearchYmdNull()
            Me(Me.tableBasicTable.SearchYmdColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSearchDriverCodeNull() As Boolean
            Return Me.IsNull(Me.tableBasicTable.SearchDriverCodeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSearchDriverCodeNull()
            Me(Me.tableBasicTable.SearchDriverCodeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSearchCarCodeNull() As Boolean
            Return Me.IsNull(Me.tableBasicTable.SearchCarCodeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSearchCarCodeNull()
            Me(Me.tableBasicTable.SearchCarCodeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSearchEdaNoNull() As Boolean
            Return Me.IsNull(Me.tableBasicTable.SearchEdaNoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSearchEdaNoNull()
            Me(Me.tableBasicTable.SearchEdaNoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsReadDateNull() As Boolean
            Return Me.IsNull(Me.tableBasicTable.ReadDateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetReadDateNull()
            Me(Me.tableBasicTable.ReadDateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDriverCodeNull() As Boolean
            Return Me.IsNull(Me.tableBasicTable.DriverCodeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDriverCodeNull()
            Me(Me.tableBasicTable.DriverCodeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDriverNameNull() As Boolean
            Return Me.IsNull(Me.tableBasicTable.DriverNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDriverNameNull()
            Me(Me.tableBasicTable.DriverNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSyozokuNull() As Boolean
            Return Me.IsNull(Me.tableBasicTable.SyozokuColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSyozokuNull()
            Me(Me.tableBasicTable.SyozokuColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFellowCodeNull() As Boolean
            Return Me.IsNull(Me.tableBasicTable.FellowCodeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFellowCodeNull()
            Me(Me.tableBasicTable.FellowCodeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFellowNameNull() As Boolean
            Return Me.IsNull(Me.tableBasicTable.FellowNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFellowNameNull()
            Me(Me.tableBasicTable.FellowNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCarCodeNull() As Boolean
            Return Me.IsNull(Me.tableBasicTable.CarCodeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCarCodeNull()
            Me(Me.tableBasicTable.CarCodeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCarNameNull() As Boolean
            Return Me.IsNull(Me.tableBasicTable.CarNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCarNameNull()
            Me(Me.tableBasicTable.CarNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsRecStartNull() As Boolean
            Return Me.IsNull(Me.tableBasicTable.RecStartColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetRecStartNull()
            Me(Me.tableBasicTable.RecStartColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsRecEndNull() As Boolean
            Return Me.IsNull(Me.tableBasicTable.RecEndColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetRecEndNull()
            Me(Me.tableBasicTable.RecEndColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsWorkDayNull() As Boolean
            Return Me.IsNull(Me.tableBasicTable.WorkDayColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetWorkDayNull()
            Me(Me.tableBasicTable.WorkDayColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsWorkTimeNull() As Boolean
            Return Me.IsNull(Me.tableBasicTable.WorkTimeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetWorkTimeNull()
            Me(Me.tableBasicTable.WorkTimeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsRecStartDistanceNull() As Boolean
            Return Me.IsNull(Me.tableBasicTable.RecStartDistanceColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetRecStartDistanceNull()
            Me(Me.tableBasicTable.RecStartDistanceColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsRecEndDistanceNull() As Boolean
            Return Me.IsNull(Me.tableBasicTable.RecEndDistanceColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetRecEndDistanceNull()
            Me(Me.tableBasicTable.RecEndDistanceColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsGeneralMaxSpeedNull() As Boolean
            Return Me.IsNull(Me.tableBasicTable.GeneralMaxSpeedColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetGeneralMaxSpeedNull()
            Me(Me.tableBasicTable.GeneralMaxSpeedColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsGeneralMaxDateNull() As Boolean
            Return Me.IsNull(Me.tableBasicTable.GeneralMaxDateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetGeneralMaxDateNull()
            Me(Me.tableBasicTable.GeneralMaxDateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsArea1Null() As Boolean
            Return Me.IsNull(Me.tableBasicTable.Area1Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetArea1Null()
            Me(Me.tableBasicTable.Area1Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsArea2Null() As Boolean
            Return Me.IsNull(Me.tableBasicTable.Area2Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetArea2Null()
            Me(Me.tableBasicTable.Area2Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsArea3Null() As Boolean
            Return Me.IsNull(Me.tableBasicTable.Area3Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetArea3Null()
            Me(Me.tableBasicTable.Area3Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsArea4Null() As Boolean
            Return Me.IsNull(Me.tableBasicTable.Area4Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetArea4Null()
            Me(Me.tableBasicTable.Area4Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsArea5Null() As Boolean
            Return Me.IsNull(Me.tableBasicTable.Area5Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetArea5Null()
            Me(Me.tableBasicTable.Area5Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsArea6Null() As Boolean
            Return Me.IsNull(Me.tableBasicTable.Area6Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetArea6Null()
            Me(Me.tableBasicTable.Area6Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsArea7Null() As Boolean
            Return Me.IsNull(Me.tableBasicTable.Area7Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetArea7Null()
            Me(Me.tableBasicTable.Area7Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsArea8Null() As Boolean
            Return Me.IsNull(Me.tableBasicTable.Area8Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetArea8Null()
            Me(Me.tableBasicTable.Area8Column) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class BasicTableRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As BasicTableRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As BasicTableRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As BasicTableRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
