Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("KartyClenuDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class KartyClenuDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableCleni As CleniDataTable
    
    Private tableKarnaOpatreni As KarnaOpatreniDataTable
    
    Private tableVyznamenani As VyznamenaniDataTable
    
    Private tablePoznamky As PoznamkyDataTable
    
    Private tableMimoradneUlovky As MimoradneUlovkyDataTable
    
    Private tableUlovky As UlovkyDataTable
    
    Private tableBrigady As BrigadyDataTable
    
    Private tablePovolenky As PovolenkyDataTable
    
    Private tablePlatby As PlatbyDataTable
    
    Private relationCleni_Poznamky As Global.System.Data.DataRelation
    
    Private relationCleni_Vyznamenani As Global.System.Data.DataRelation
    
    Private relationCleni_KarnaOpatreni As Global.System.Data.DataRelation
    
    Private relationCleni_MimoradneUlovky As Global.System.Data.DataRelation
    
    Private relationCleni_Ulovky As Global.System.Data.DataRelation
    
    Private relationCleni_Brigady As Global.System.Data.DataRelation
    
    Private relationCleni_Povolenky As Global.System.Data.DataRelation
    
    Private relationCleni_Platby As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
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
            If (Not (ds.Tables("Cleni")) Is Nothing) Then
                MyBase.Tables.Add(New CleniDataTable(ds.Tables("Cleni")))
            End If
            If (Not (ds.Tables("KarnaOpatreni")) Is Nothing) Then
                MyBase.Tables.Add(New KarnaOpatreniDataTable(ds.Tables("KarnaOpatreni")))
            End If
            If (Not (ds.Tables("Vyznamenani")) Is Nothing) Then
                MyBase.Tables.Add(New VyznamenaniDataTable(ds.Tables("Vyznamenani")))
            End If
            If (Not (ds.Tables("Poznamky")) Is Nothing) Then
                MyBase.Tables.Add(New PoznamkyDataTable(ds.Tables("Poznamky")))
            End If
            If (Not (ds.Tables("MimoradneUlovky")) Is Nothing) Then
                MyBase.Tables.Add(New MimoradneUlovkyDataTable(ds.Tables("MimoradneUlovky")))
            End If
            If (Not (ds.Tables("Ulovky")) Is Nothing) Then
                MyBase.Tables.Add(New UlovkyDataTable(ds.Tables("Ulovky")))
            End If
            If (Not (ds.Tables("Brigady")) Is Nothing) Then
                MyBase.Tables.Add(New BrigadyDataTable(ds.Tables("Brigady")))
            End If
            If (Not (ds.Tables("Povolenky")) Is Nothing) Then
                MyBase.Tables.Add(New PovolenkyDataTable(ds.Tables("Povolenky")))
            End If
            If (Not (ds.Tables("Platby")) Is Nothing) Then
                MyBase.Tables.Add(New PlatbyDataTable(ds.Tables("Platby")))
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Cleni() As CleniDataTable
        Get
            Return Me.tableCleni
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property KarnaOpatreni() As KarnaOpatreniDataTable
        Get
            Return Me.tableKarnaOpatreni
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Vyznamenani() As VyznamenaniDataTable
        Get
            Return Me.tableVyznamenani
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Poznamky() As PoznamkyDataTable
        Get
            Return Me.tablePoznamky
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MimoradneUlovky() As MimoradneUlovkyDataTable
        Get
            Return Me.tableMimoradneUlovky
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Ulovky() As UlovkyDataTable
        Get
            Return Me.tableUlovky
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Brigady() As BrigadyDataTable
        Get
            Return Me.tableBrigady
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Povolenky() As PovolenkyDataTable
        Get
            Return Me.tablePovolenky
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Platby() As PlatbyDataTable
        Get
            Return Me.tablePlatby
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As KartyClenuDataSet = CType(MyBase.Clone,KartyClenuDataSet)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Cleni")) Is Nothing) Then
                MyBase.Tables.Add(New CleniDataTable(ds.Tables("Cleni")))
            End If
            If (Not (ds.Tables("KarnaOpatreni")) Is Nothing) Then
                MyBase.Tables.Add(New KarnaOpatreniDataTable(ds.Tables("KarnaOpatreni")))
            End If
            If (Not (ds.Tables("Vyznamenani")) Is Nothing) Then
                MyBase.Tables.Add(New VyznamenaniDataTable(ds.Tables("Vyznamenani")))
            End If
            If (Not (ds.Tables("Poznamky")) Is Nothing) Then
                MyBase.Tables.Add(New PoznamkyDataTable(ds.Tables("Poznamky")))
            End If
            If (Not (ds.Tables("MimoradneUlovky")) Is Nothing) Then
                MyBase.Tables.Add(New MimoradneUlovkyDataTable(ds.Tables("MimoradneUlovky")))
            End If
            If (Not (ds.Tables("Ulovky")) Is Nothing) Then
                MyBase.Tables.Add(New UlovkyDataTable(ds.Tables("Ulovky")))
            End If
            If (Not (ds.Tables("Brigady")) Is Nothing) Then
                MyBase.Tables.Add(New BrigadyDataTable(ds.Tables("Brigady")))
            End If
            If (Not (ds.Tables("Povolenky")) Is Nothing) Then
                MyBase.Tables.Add(New PovolenkyDataTable(ds.Tables("Povolenky")))
            End If
            If (Not (ds.Tables("Platby")) Is Nothing) Then
                MyBase.Tables.Add(New PlatbyDataTable(ds.Tables("Platby")))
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
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableCleni = CType(MyBase.Tables("Cleni"),CleniDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCleni) Is Nothing) Then
                Me.tableCleni.InitVars
            End If
        End If
        Me.tableKarnaOpatreni = CType(MyBase.Tables("KarnaOpatreni"),KarnaOpatreniDataTable)
        If (initTable = true) Then
            If (Not (Me.tableKarnaOpatreni) Is Nothing) Then
                Me.tableKarnaOpatreni.InitVars
            End If
        End If
        Me.tableVyznamenani = CType(MyBase.Tables("Vyznamenani"),VyznamenaniDataTable)
        If (initTable = true) Then
            If (Not (Me.tableVyznamenani) Is Nothing) Then
                Me.tableVyznamenani.InitVars
            End If
        End If
        Me.tablePoznamky = CType(MyBase.Tables("Poznamky"),PoznamkyDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePoznamky) Is Nothing) Then
                Me.tablePoznamky.InitVars
            End If
        End If
        Me.tableMimoradneUlovky = CType(MyBase.Tables("MimoradneUlovky"),MimoradneUlovkyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMimoradneUlovky) Is Nothing) Then
                Me.tableMimoradneUlovky.InitVars
            End If
        End If
        Me.tableUlovky = CType(MyBase.Tables("Ulovky"),UlovkyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUlovky) Is Nothing) Then
                Me.tableUlovky.InitVars
            End If
        End If
        Me.tableBrigady = CType(MyBase.Tables("Brigady"),BrigadyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBrigady) Is Nothing) Then
                Me.tableBrigady.InitVars
            End If
        End If
        Me.tablePovolenky = CType(MyBase.Tables("Povolenky"),PovolenkyDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePovolenky) Is Nothing) Then
                Me.tablePovolenky.InitVars
            End If
        End If
        Me.tablePlatby = CType(MyBase.Tables("Platby"),PlatbyDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePlatby) Is Nothing) Then
                Me.tablePlatby.InitVars
            End If
        End If
        Me.relationCleni_Poznamky = Me.Relations("Cleni_Poznamky")
        Me.relationCleni_Vyznamenani = Me.Relations("Cleni_Vyznamenani")
        Me.relationCleni_KarnaOpatreni = Me.Relations("Cleni_KarnaOpatreni")
        Me.relationCleni_MimoradneUlovky = Me.Relations("Cleni_MimoradneUlovky")
        Me.relationCleni_Ulovky = Me.Relations("Cleni_Ulovky")
        Me.relationCleni_Brigady = Me.Relations("Cleni_Brigady")
        Me.relationCleni_Povolenky = Me.Relations("Cleni_Povolenky")
        Me.relationCleni_Platby = Me.Relations("Cleni_Platby")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "KartyClenuDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/KartyClenuDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableCleni = New CleniDataTable()
        MyBase.Tables.Add(Me.tableCleni)
        Me.tableKarnaOpatreni = New KarnaOpatreniDataTable()
        MyBase.Tables.Add(Me.tableKarnaOpatreni)
        Me.tableVyznamenani = New VyznamenaniDataTable()
        MyBase.Tables.Add(Me.tableVyznamenani)
        Me.tablePoznamky = New PoznamkyDataTable()
        MyBase.Tables.Add(Me.tablePoznamky)
        Me.tableMimoradneUlovky = New MimoradneUlovkyDataTable()
        MyBase.Tables.Add(Me.tableMimoradneUlovky)
        Me.tableUlovky = New UlovkyDataTable()
        MyBase.Tables.Add(Me.tableUlovky)
        Me.tableBrigady = New BrigadyDataTable()
        MyBase.Tables.Add(Me.tableBrigady)
        Me.tablePovolenky = New PovolenkyDataTable()
        MyBase.Tables.Add(Me.tablePovolenky)
        Me.tablePlatby = New PlatbyDataTable()
        MyBase.Tables.Add(Me.tablePlatby)
        Me.relationCleni_Poznamky = New Global.System.Data.DataRelation("Cleni_Poznamky", New Global.System.Data.DataColumn() {Me.tableCleni.LegitimaceColumn}, New Global.System.Data.DataColumn() {Me.tablePoznamky.IDClenaColumn}, false)
        Me.Relations.Add(Me.relationCleni_Poznamky)
        Me.relationCleni_Vyznamenani = New Global.System.Data.DataRelation("Cleni_Vyznamenani", New Global.System.Data.DataColumn() {Me.tableCleni.LegitimaceColumn}, New Global.System.Data.DataColumn() {Me.tableVyznamenani.IDClenaColumn}, false)
        Me.Relations.Add(Me.relationCleni_Vyznamenani)
        Me.relationCleni_KarnaOpatreni = New Global.System.Data.DataRelation("Cleni_KarnaOpatreni", New Global.System.Data.DataColumn() {Me.tableCleni.LegitimaceColumn}, New Global.System.Data.DataColumn() {Me.tableKarnaOpatreni.IDClenaColumn}, false)
        Me.Relations.Add(Me.relationCleni_KarnaOpatreni)
        Me.relationCleni_MimoradneUlovky = New Global.System.Data.DataRelation("Cleni_MimoradneUlovky", New Global.System.Data.DataColumn() {Me.tableCleni.LegitimaceColumn}, New Global.System.Data.DataColumn() {Me.tableMimoradneUlovky.IDClenaColumn}, false)
        Me.Relations.Add(Me.relationCleni_MimoradneUlovky)
        Me.relationCleni_Ulovky = New Global.System.Data.DataRelation("Cleni_Ulovky", New Global.System.Data.DataColumn() {Me.tableCleni.LegitimaceColumn}, New Global.System.Data.DataColumn() {Me.tableUlovky.IDClenaColumn}, false)
        Me.Relations.Add(Me.relationCleni_Ulovky)
        Me.relationCleni_Brigady = New Global.System.Data.DataRelation("Cleni_Brigady", New Global.System.Data.DataColumn() {Me.tableCleni.LegitimaceColumn}, New Global.System.Data.DataColumn() {Me.tableBrigady.IDClenaColumn}, false)
        Me.Relations.Add(Me.relationCleni_Brigady)
        Me.relationCleni_Povolenky = New Global.System.Data.DataRelation("Cleni_Povolenky", New Global.System.Data.DataColumn() {Me.tableCleni.LegitimaceColumn}, New Global.System.Data.DataColumn() {Me.tablePovolenky.IDClenaColumn}, false)
        Me.Relations.Add(Me.relationCleni_Povolenky)
        Me.relationCleni_Platby = New Global.System.Data.DataRelation("Cleni_Platby", New Global.System.Data.DataColumn() {Me.tableCleni.LegitimaceColumn}, New Global.System.Data.DataColumn() {Me.tablePlatby.IDClenaColumn}, false)
        Me.Relations.Add(Me.relationCleni_Platby)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeCleni() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeKarnaOpatreni() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeVyznamenani() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializePoznamky() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeMimoradneUlovky() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeUlovky() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializeBrigady() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializePovolenky() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Function ShouldSerializePlatby() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As KartyClenuDataSet = New KartyClenuDataSet()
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
    
End Class
