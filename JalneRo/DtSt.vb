' Holds twenty-seven named tables in one DataSet subclass. Each table is stored in a private field
' and exposed through a read-only property. The constructor runs InitClass inside
' BeginInit/EndInit to create and register every table, then listens to the Tables and Relations
' collections so that any removal re-runs InitVars. XML reading rebuilds the tables by name and
' merges in the data, Clone copies the schema, and both end with InitVars, which re-reads each
' field from MyBase.Tables. GetTypedDataSetSchema builds the schema type for XmlSerializer and
' adds the dataset schema to a schema set only when no byte-identical copy is already there.
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Xml.Serialization.XmlRootAttribute("DtSt"), _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Friend Class DtSt
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Each table field caches the instance registered under the matching name in MyBase.Tables.
    ''' InitClass sets it at construction, and InitVars re-reads it after Clone, after XML reading
    ''' and after any removal. It is Nothing whenever no table of that name is present, so callers
    ''' of the property must allow for Nothing.
    ''' </summary>
    Private tableValues As ValuesDataTable

    Private tableMenuRights As MenuRightsDataTable

    Private tableLog As LogDataTable

    ''' <summary>
    ''' Fields such as this one are what the properties return directly, with no name lookup. If
    ''' code replaces a table in MyBase.Tables without going through InitVars, the field and the
    ''' collection disagree until the next refresh.
    ''' </summary>
    Private tableELKopf As ELKopfDataTable

    Private tableELPos As ELPosDataTable

    Private tableELInfo As ELInfoDataTable

    Private tableRETKopf As RETKopfDataTable

    Private tableRETPos As RETPosDataTable

    Private tableRETSubPos As RETSubPosDataTable

    Private tableULInfo As ULInfoDataTable

    Private tableKOKopf As KOKopfDataTable

    Private tableKOPos As KOPosDataTable

    Private tableREPKopf As REPKopfDataTable

    Private tableREPPos As REPPosDataTable

    Private tableKOFKopf As KOFKopfDataTable

    Private tableKOFPos As KOFPosDataTable

    Private tableKOFBom As KOFBomDataTable

    Private tableKOFDef As KOFDefDataTable

    Private tableVEKopf As VEKopfDataTable

    Private tableVEPos As VEPosDataTable

    Private tableVESubPos As VESubPosDataTable

    Private tableREPSubPos As REPSubPosDataTable

    Private tableREPInfo As REPInfoDataTable

    Private tableENTInfo As ENTInfoDataTable

    Private tableIVKopf As IVKopfDataTable

    Private tableIVPos As IVPosDataTable

    Private tableIVInfo As IVInfoDataTable

    ''' <summary>
    ''' Starts as IncludeSchema. InitClass sets it to the same value again, and Clone copies it onto
    ''' the copy, so a clone keeps whatever mode the original was switched to.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        ' BeginInit defers the base DataSet's initialization work until EndInit, so all
        ' twenty-seven tables are added as one batch.
        Me.BeginInit()
        Me.InitClass()
        ' One delegate serves both collections, so removing a table or removing a relation runs
        ' the same full InitVars refresh.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        ' The handlers are attached only after InitClass has added the tables, so the twenty-seven
        ' Add calls during construction do not reach SchemaChanged.
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        ' EndInit closes the block opened above. Code placed between BeginInit and EndInit sees a
        ' dataset whose initialization is still pending.
        Me.EndInit()
    End Sub

    ''' <summary>
    ''' Returns the cached field rather than looking up Tables("Values"). After XML reading that
    ''' lacked a Values table, or after that table was removed, it returns Nothing.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property Values() As ValuesDataTable
        Get
            Return Me.tableValues
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property MenuRights() As MenuRightsDataTable
        Get
            Return Me.tableMenuRights
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property Log() As LogDataTable
        Get
            Return Me.tableLog
        End Get
    End Property

    ''' <summary>
    ''' Like the other table properties, this one is only as current as the last InitClass or
    ''' InitVars run. Adding a table named ELKopf straight to Tables does not update it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property ELKopf() As ELKopfDataTable
        Get
            Return Me.tableELKopf
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property ELPos() As ELPosDataTable
        Get
            Return Me.tableELPos
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property ELInfo() As ELInfoDataTable
        Get
            Return Me.tableELInfo
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property RETKopf() As RETKopfDataTable
        Get
            Return Me.tableRETKopf
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property RETPos() As RETPosDataTable
        Get
            Return Me.tableRETPos
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property RETSubPos() As RETSubPosDataTable
        Get
            Return Me.tableRETSubPos
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property ULInfo() As ULInfoDataTable
        Get
            Return Me.tableULInfo
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property KOKopf() As KOKopfDataTable
        Get
            Return Me.tableKOKopf
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property KOPos() As KOPosDataTable
        Get
            Return Me.tableKOPos
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property REPKopf() As REPKopfDataTable
        Get
            Return Me.tableREPKopf
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property REPPos() As REPPosDataTable
        Get
            Return Me.tableREPPos
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property KOFKopf() As KOFKopfDataTable
        Get
            Return Me.tableKOFKopf
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property KOFPos() As KOFPosDataTable
        Get
            Return Me.tableKOFPos
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property KOFBom() As KOFBomDataTable
        Get
            Return Me.tableKOFBom
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property KOFDef() As KOFDefDataTable
        Get
            Return Me.tableKOFDef
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property VEKopf() As VEKopfDataTable
        Get
            Return Me.tableVEKopf
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property VEPos() As VEPosDataTable
        Get
            Return Me.tableVEPos
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property VESubPos() As VESubPosDataTable
        Get
            Return Me.tableVESubPos
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property REPSubPos() As REPSubPosDataTable
        Get
            Return Me.tableREPSubPos
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property REPInfo() As REPInfoDataTable
        Get
            Return Me.tableREPInfo
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property ENTInfo() As ENTInfoDataTable
        Get
            Return Me.tableENTInfo
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property IVKopf() As IVKopfDataTable
        Get
            Return Me.tableIVKopf
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property IVPos() As IVPosDataTable
        Get
            Return Me.tableIVPos
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property IVInfo() As IVInfoDataTable
        Get
            Return Me.tableIVInfo
        End Get
    End Property

    ''' <summary>
    ''' Overrides the base property with a plain backing field. ReadXmlSerializable does not consult
    ''' it; it asks DetermineSchemaSerializationMode about the incoming reader instead.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As Global.System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    ''' <summary>
    ''' Shadows the base member but returns the very same collection. Code holding a DtSt or a plain
    ''' DataSet reference therefore reaches identical tables.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    ''' <summary>
    ''' Like Tables, this returns the base collection unchanged. Removing a relation here fires
    ''' SchemaChanged and refreshes all table fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    ''' <summary>
    ''' Base DataSet hook that rebuilds the typed schema through the same BeginInit, InitClass and
    ''' EndInit sequence as the constructor. Unlike the constructor, it does not attach the
    ''' SchemaChanged handlers.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        ' The base Clone produces a DtSt holding copies of the schema. The table fields of that
        ' new object are not guaranteed to point at the tables it now holds, so InitVars re-reads
        ' them by name before the clone is handed out.
        Dim cln As DtSt = CType(MyBase.Clone, DtSt)
        cln.InitVars()
        ' Set after InitVars so the copy serializes with the same schema mode as the original,
        ' rather than the IncludeSchema default from its own construction.
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        ' Returning False tells component serialization that follows the ShouldSerialize naming
        ' convention not to persist the Tables collection. The tables are recreated by InitClass
        ' instead.
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        ' The branch depends on the incoming XML, not on this instance's SchemaSerializationMode.
        ' When the XML includes the schema, the existing tables are discarded and rebuilt from
        ' what was read. Otherwise the data is read into the tables already created by the
        ' constructor.
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset empties this dataset's tables and relations. This is what lets the code below
            ' add fresh typed tables under names that would otherwise already exist.
            Me.Reset()
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ' Reads schema and data into a plain, untyped DataSet first. The typed tables below
            ' are then built from its table names and settings.
            ds.ReadXml(reader)
            If (Not (ds.Tables("Values")) Is Nothing) Then
                ' The typed copy constructor takes over only table-level settings such as name,
                ' locale, namespace, prefix and capacity, with no columns or rows. Those arrive in
                ' the Merge further down. For example, XML holding only Values and Log yields just
                ' those two typed tables, and InitVars then leaves the other twenty-five fields
                ' Nothing.
                MyBase.Tables.Add(New ValuesDataTable(ds.Tables("Values")))
            End If
            If (Not (ds.Tables("MenuRights")) Is Nothing) Then
                MyBase.Tables.Add(New MenuRightsDataTable(ds.Tables("MenuRights")))
            End If
            If (Not (ds.Tables("Log")) Is Nothing) Then
                MyBase.Tables.Add(New LogDataTable(ds.Tables("Log")))
            End If
            If (Not (ds.Tables("ELKopf")) Is Nothing) Then
                MyBase.Tables.Add(New ELKopfDataTable(ds.Tables("ELKopf")))
            End If
            If (Not (ds.Tables("ELPos")) Is Nothing) Then
                MyBase.Tables.Add(New ELPosDataTable(ds.Tables("ELPos")))
            End If
            If (Not (ds.Tables("ELInfo")) Is Nothing) Then
                MyBase.Tables.Add(New ELInfoDataTable(ds.Tables("ELInfo")))
            End If
            If (Not (ds.Tables("RETKopf")) Is Nothing) Then
                MyBase.Tables.Add(New RETKopfDataTable(ds.Tables("RETKopf")))
            End If
            If (Not (ds.Tables("RETPos")) Is Nothing) Then
                MyBase.Tables.Add(New RETPosDataTable(ds.Tables("RETPos")))
            End If
            If (Not (ds.Tables("RETSubPos")) Is Nothing) Then
                MyBase.Tables.Add(New RETSubPosDataTable(ds.Tables("RETSubPos")))
            End If
            If (Not (ds.Tables("ULInfo")) Is Nothing) Then
                MyBase.Tables.Add(New ULInfoDataTable(ds.Tables("ULInfo")))
            End If
            If (Not (ds.Tables("KOKopf")) Is Nothing) Then
                MyBase.Tables.Add(New KOKopfDataTable(ds.Tables("KOKopf")))
            End If
            If (Not (ds.Tables("KOPos")) Is Nothing) Then
                MyBase.Tables.Add(New KOPosDataTable(ds.Tables("KOPos")))
            End If
            If (Not (ds.Tables("REPKopf")) Is Nothing) Then
                MyBase.Tables.Add(New REPKopfDataTable(ds.Tables("REPKopf")))
            End If
            If (Not (ds.Tables("REPPos")) Is Nothing) Then
                MyBase.Tables.Add(New REPPosDataTable(ds.Tables("REPPos")))
            End If
            If (Not (ds.Tables("KOFKopf")) Is Nothing) Then
                MyBase.Tables.Add(New KOFKopfDataTable(ds.Tables("KOFKopf")))
            End If
            If (Not (ds.Tables("KOFPos")) Is Nothing) Then
                MyBase.Tables.Add(New KOFPosDataTable(ds.Tables("KOFPos")))
            End If
            If (Not (ds.Tables("KOFBom")) Is Nothing) Then
                MyBase.Tables.Add(New KOFBomDataTable(ds.Tables("KOFBom")))
            End If
            If (Not (ds.Tables("KOFDef")) Is Nothing) Then
                MyBase.Tables.Add(New KOFDefDataTable(ds.Tables("KOFDef")))
            End If
            If (Not (ds.Tables("VEKopf")) Is Nothing) Then
                MyBase.Tables.Add(New VEKopfDataTable(ds.Tables("VEKopf")))
            End If
            If (Not (ds.Tables("VEPos")) Is Nothing) Then
                MyBase.Tables.Add(New VEPosDataTable(ds.Tables("VEPos")))
            End If
            If (Not (ds.Tables("VESubPos")) Is Nothing) Then
                MyBase.Tables.Add(New VESubPosDataTable(ds.Tables("VESubPos")))
            End If
            If (Not (ds.Tables("REPSubPos")) Is Nothing) Then
                MyBase.Tables.Add(New REPSubPosDataTable(ds.Tables("REPSubPos")))
            End If
            If (Not (ds.Tables("REPInfo")) Is Nothing) Then
                MyBase.Tables.Add(New REPInfoDataTable(ds.Tables("REPInfo")))
            End If
            If (Not (ds.Tables("ENTInfo")) Is Nothing) Then
                MyBase.Tables.Add(New ENTInfoDataTable(ds.Tables("ENTInfo")))
            End If
            If (Not (ds.Tables("IVKopf")) Is Nothing) Then
                MyBase.Tables.Add(New IVKopfDataTable(ds.Tables("IVKopf")))
            End If
            If (Not (ds.Tables("IVPos")) Is Nothing) Then
                MyBase.Tables.Add(New IVPosDataTable(ds.Tables("IVPos")))
            End If
            If (Not (ds.Tables("IVInfo")) Is Nothing) Then
                MyBase.Tables.Add(New IVInfoDataTable(ds.Tables("IVInfo")))
            End If
            ' Dataset-level settings are copied from the parsed data before Merge, so the merge
            ' runs under the incoming names, locale, case rule and constraint setting.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            ' Copying EnforceConstraints ahead of Merge means constraint checks during the merge
            ' follow the incoming file's setting rather than the True set by InitClass.
            Me.EnforceConstraints = ds.EnforceConstraints
            ' preserveChanges False lets incoming values replace current ones.
            ' MissingSchemaAction.Add adds the columns and constraints the typed tables do not yet
            ' have. Any table in the XML whose name is not one of the twenty-seven is added as a
            ' plain DataTable that no typed property reaches.
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            ' The tables were replaced after the constructor ran, so every field is re-read from
            ' MyBase.Tables here.
            Me.InitVars()
        Else
            ' Without an included schema, ReadXml fills the tables already present from InitClass,
            ' and InitVars then refreshes the fields against them.
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        ' The schema is produced by writing it as XML into memory and parsing it back. That turns
        ' the dataset's own schema output into an XmlSchema object.
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
        ' An encoding of Nothing lets XmlTextWriter use its default encoding. The same stream is
        ' read back below.
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' The stream must be rewound after writing. Otherwise XmlSchema.Read starts at the end and
        ' finds no content.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Sub InitVars()
        ' The parameterless form always passes True, so each table present also runs its own
        ' InitVars.
        Me.InitVars(True)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Sub InitVars(ByVal initTable As Boolean)
        ' The CType yields Nothing when no table named Values exists. If a table of that name
        ' exists but is a different type, the cast throws InvalidCastException.
        Me.tableValues = CType(MyBase.Tables("Values"), ValuesDataTable)
        ' With initTable False, only the dataset-level references are refreshed, and the per-table
        ' InitVars calls are skipped.
        If (initTable = True) Then
            ' The Nothing check keeps an absent table from causing a call on Nothing. The other
            ' twenty-six blocks below follow the same pattern.
            If (Not (Me.tableValues) Is Nothing) Then
                Me.tableValues.InitVars()
            End If
        End If
        Me.tableMenuRights = CType(MyBase.Tables("MenuRights"), MenuRightsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableMenuRights) Is Nothing) Then
                Me.tableMenuRights.InitVars()
            End If
        End If
        Me.tableLog = CType(MyBase.Tables("Log"), LogDataTable)
        If (initTable = True) Then
            If (Not (Me.tableLog) Is Nothing) Then
                Me.tableLog.InitVars()
            End If
        End If
        ' Each block looks its table up by the same literal name used in InitClass and
        ' ReadXmlSerializable. Renaming a table in one place but not the others leaves its field
        ' Nothing.
        Me.tableELKopf = CType(MyBase.Tables("ELKopf"), ELKopfDataTable)
        If (initTable = True) Then
            If (Not (Me.tableELKopf) Is Nothing) Then
                Me.tableELKopf.InitVars()
            End If
        End If
        Me.tableELPos = CType(MyBase.Tables("ELPos"), ELPosDataTable)
        If (initTable = True) Then
            If (Not (Me.tableELPos) Is Nothing) Then
                Me.tableELPos.InitVars()
            End If
        End If
        Me.tableELInfo = CType(MyBase.Tables("ELInfo"), ELInfoDataTable)
        If (initTable = True) Then
            If (Not (Me.tableELInfo) Is Nothing) Then
                Me.tableELInfo.InitVars()
            End If
        End If
        Me.tableRETKopf = CType(MyBase.Tables("RETKopf"), RETKopfDataTable)
        If (initTable = True) Then
            If (Not (Me.tableRETKopf) Is Nothing) Then
                Me.tableRETKopf.InitVars()
            End If
        End If
        Me.tableRETPos = CType(MyBase.Tables("RETPos"), RETPosDataTable)
        If (initTable = True) Then
            If (Not (Me.tableRETPos) Is Nothing) Then
                Me.tableRETPos.InitVars()
            End If
        End If
        Me.tableRETSubPos = CType(MyBase.Tables("RETSubPos"), RETSubPosDataTable)
        If (initTable = True) Then
            If (Not (Me.tableRETSubPos) Is Nothing) Then
                Me.tableRETSubPos.InitVars()
            End If
        End If
        Me.tableULInfo = CType(MyBase.Tables("ULInfo"), ULInfoDataTable)
        If (initTable = True) Then
            If (Not (Me.tableULInfo) Is Nothing) Then
                Me.tableULInfo.InitVars()
            End If
        End If
        Me.tableKOKopf = CType(MyBase.Tables("KOKopf"), KOKopfDataTable)
        If (initTable = True) Then
            If (Not (Me.tableKOKopf) Is Nothing) Then
                Me.tableKOKopf.InitVars()
            End If
        End If
        Me.tableKOPos = CType(MyBase.Tables("KOPos"), KOPosDataTable)
        If (initTable = True) Then
            If (Not (Me.tableKOPos) Is Nothing) Then
                Me.tableKOPos.InitVars()
            End If
        End If
        Me.tableREPKopf = CType(MyBase.Tables("REPKopf"), REPKopfDataTable)
        If (initTable = True) Then
            If (Not (Me.tableREPKopf) Is Nothing) Then
                Me.tableREPKopf.InitVars()
            End If
        End If
        Me.tableREPPos = CType(MyBase.Tables("REPPos"), REPPosDataTable)
        If (initTable = True) Then
            If (Not (Me.tableREPPos) Is Nothing) Then
                Me.tableREPPos.InitVars()
            End If
        End If
        Me.tableKOFKopf = CType(MyBase.Tables("KOFKopf"), KOFKopfDataTable)
        If (initTable = True) Then
            If (Not (Me.tableKOFKopf) Is Nothing) Then
                Me.tableKOFKopf.InitVars()
            End If
        End If
        Me.tableKOFPos = CType(MyBase.Tables("KOFPos"), KOFPosDataTable)
        If (initTable = True) Then
            If (Not (Me.tableKOFPos) Is Nothing) Then
                Me.tableKOFPos.InitVars()
            End If
        End If
        Me.tableKOFBom = CType(MyBase.Tables("KOFBom"), KOFBomDataTable)
        If (initTable = True) Then
            If (Not (Me.tableKOFBom) Is Nothing) Then
                Me.tableKOFBom.InitVars()
            End If
        End If
        Me.tableKOFDef = CType(MyBase.Tables("KOFDef"), KOFDefDataTable)
        If (initTable = True) Then
            If (Not (Me.tableKOFDef) Is Nothing) Then
                Me.tableKOFDef.InitVars()
            End If
        End If
        Me.tableVEKopf = CType(MyBase.Tables("VEKopf"), VEKopfDataTable)
        If (initTable = True) Then
            If (Not (Me.tableVEKopf) Is Nothing) Then
                Me.tableVEKopf.InitVars()
            End If
        End If
        Me.tableVEPos = CType(MyBase.Tables("VEPos"), VEPosDataTable)
        If (initTable = True) Then
            If (Not (Me.tableVEPos) Is Nothing) Then
                Me.tableVEPos.InitVars()
            End If
        End If
        Me.tableVESubPos = CType(MyBase.Tables("VESubPos"), VESubPosDataTable)
        If (initTable = True) Then
            If (Not (Me.tableVESubPos) Is Nothing) Then
                Me.tableVESubPos.InitVars()
            End If
        End If
        Me.tableREPSubPos = CType(MyBase.Tables("REPSubPos"), REPSubPosDataTable)
        If (initTable = True) Then
            If (Not (Me.tableREPSubPos) Is Nothing) Then
                Me.tableREPSubPos.InitVars()
            End If
        End If
        Me.tableREPInfo = CType(MyBase.Tables("REPInfo"), REPInfoDataTable)
        If (initTable = True) Then
            If (Not (Me.tableREPInfo) Is Nothing) Then
                Me.tableREPInfo.InitVars()
            End If
        End If
        Me.tableENTInfo = CType(MyBase.Tables("ENTInfo"), ENTInfoDataTable)
        If (initTable = True) Then
            If (Not (Me.tableENTInfo) Is Nothing) Then
                Me.tableENTInfo.InitVars()
            End If
        End If
        Me.tableIVKopf = CType(MyBase.Tables("IVKopf"), IVKopfDataTable)
        If (initTable = True) Then
            If (Not (Me.tableIVKopf) Is Nothing) Then
                Me.tableIVKopf.InitVars()
            End If
        End If
        Me.tableIVPos = CType(MyBase.Tables("IVPos"), IVPosDataTable)
        If (initTable = True) Then
            If (Not (Me.tableIVPos) Is Nothing) Then
                Me.tableIVPos.InitVars()
            End If
        End If
        Me.tableIVInfo = CType(MyBase.Tables("IVInfo"), IVInfoDataTable)
        If (initTable = True) Then
            If (Not (Me.tableIVInfo) Is Nothing) Then
                Me.tableIVInfo.InitVars()
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        ' The dataset name matches the XmlRoot attribute on the class, and it is the name the XML
        ' reading and writing methods use for the root element.
        Me.DataSetName = "DtSt"
        Me.Prefix = ""
        ' The namespace set here is the target namespace of the schema that GetSchemaSerializable
        ' produces. GetTypedDataSetSchema also uses it both for the wildcard element and for the
        ' lookup in the schema set.
        Me.Namespace = "http://www.sample-vendor.example/DtSt.xsd"
        ' A fixed en-US locale makes culture-sensitive comparisons, sorting and formatting inside
        ' the dataset independent of the current thread's culture.
        Me.Locale = New Global.System.Globalization.CultureInfo("en-US")
        ' With constraints enforced from the start, any keys or unique constraints the tables
        ' define are checked on every row change.
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        ' Tables are added in a fixed order, so Values sits at index 0 and IVInfo at index 26 of
        ' MyBase.Tables. Code that indexes tables by position depends on this order.
        Me.tableValues = New ValuesDataTable
        ' Each new table is stored in its field before being added, so the field and the
        ' collection entry are the same object right after construction.
        MyBase.Tables.Add(Me.tableValues)
        Me.tableMenuRights = New MenuRightsDataTable
        MyBase.Tables.Add(Me.tableMenuRights)
        Me.tableLog = New LogDataTable
        MyBase.Tables.Add(Me.tableLog)
        Me.tableELKopf = New ELKopfDataTable
        MyBase.Tables.Add(Me.tableELKopf)
        Me.tableELPos = New ELPosDataTable
        MyBase.Tables.Add(Me.tableELPos)
        Me.tableELInfo = New ELInfoDataTable
        MyBase.Tables.Add(Me.tableELInfo)
        Me.tableRETKopf = New RETKopfDataTable
        MyBase.Tables.Add(Me.tableRETKopf)
        Me.tableRETPos = New RETPosDataTable
        MyBase.Tables.Add(Me.tableRETPos)
        Me.tableRETSubPos = New RETSubPosDataTable
        MyBase.Tables.Add(Me.tableRETSubPos)
        Me.tableULInfo = New ULInfoDataTable
        MyBase.Tables.Add(Me.tableULInfo)
        Me.tableKOKopf = New KOKopfDataTable
        MyBase.Tables.Add(Me.tableKOKopf)
        Me.tableKOPos = New KOPosDataTable
        MyBase.Tables.Add(Me.tableKOPos)
        Me.tableREPKopf = New REPKopfDataTable
        MyBase.Tables.Add(Me.tableREPKopf)
        Me.tableREPPos = New REPPosDataTable
        MyBase.Tables.Add(Me.tableREPPos)
        Me.tableKOFKopf = New KOFKopfDataTable
        MyBase.Tables.Add(Me.tableKOFKopf)
        Me.tableKOFPos = New KOFPosDataTable
        MyBase.Tables.Add(Me.tableKOFPos)
        Me.tableKOFBom = New KOFBomDataTable
        MyBase.Tables.Add(Me.tableKOFBom)
        Me.tableKOFDef = New KOFDefDataTable
        MyBase.Tables.Add(Me.tableKOFDef)
        Me.tableVEKopf = New VEKopfDataTable
        MyBase.Tables.Add(Me.tableVEKopf)
        Me.tableVEPos = New VEPosDataTable
        MyBase.Tables.Add(Me.tableVEPos)
        Me.tableVESubPos = New VESubPosDataTable
        MyBase.Tables.Add(Me.tableVESubPos)
        Me.tableREPSubPos = New REPSubPosDataTable
        MyBase.Tables.Add(Me.tableREPSubPos)
        Me.tableREPInfo = New REPInfoDataTable
        MyBase.Tables.Add(Me.tableREPInfo)
        Me.tableENTInfo = New ENTInfoDataTable
        MyBase.Tables.Add(Me.tableENTInfo)
        Me.tableIVKopf = New IVKopfDataTable
        MyBase.Tables.Add(Me.tableIVKopf)
        Me.tableIVPos = New IVPosDataTable
        MyBase.Tables.Add(Me.tableIVPos)
        Me.tableIVInfo = New IVInfoDataTable
        MyBase.Tables.Add(Me.tableIVInfo)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeValues() As Boolean
        ' Component serialization finds ShouldSerialize methods like this one through reflection
        ' by name, even when they are private. Returning False keeps the Values property from
        ' being persisted. The remaining twenty-six methods below do the same for their tables.
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeMenuRights() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeLog() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeELKopf() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeELPos() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeELInfo() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeRETKopf() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeRETPos() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeRETSubPos() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeULInfo() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeKOKopf() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeKOPos() As Boolean
        ' Like its neighbours, this returns a constant False and reads no state, so it gives the
        ' same answer whether or not the table holds rows.
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeREPKopf() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeREPPos() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeKOFKopf() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeKOFPos() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeKOFBom() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeKOFDef() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeVEKopf() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeVEPos() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeVESubPos() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeREPSubPos() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeREPInfo() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeENTInfo() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeIVKopf() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeIVPos() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeIVInfo() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        ' Only removals trigger a refresh. Adding a table or relation does not, so a newly added
        ' table becomes visible through its property only at the next removal or the next InitVars
        ' call. For example, Tables.Remove("Log") runs InitVars, tableLog becomes Nothing, and Log
        ' returns Nothing.
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' A whole new DtSt is built just to obtain its namespace and schema, so each call pays the
        ' full cost of InitClass.
        Dim ds As DtSt = New DtSt
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        ' The complex type is a sequence holding one wildcard element limited to the dataset
        ' namespace. The detailed table definitions live in the schema added to xs, not in this
        ' type.
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        ' The dataset's full schema. Its target namespace decides whether xs may already contain
        ' an equivalent copy.
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' When xs has no schema for this namespace, the comparison is skipped entirely and
        ' dsSchema is added below.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Try
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' The new schema is written once into s1. Each candidate already in xs is written
                ' into s2 and compared against it byte for byte.
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                    ' Truncating s2 lets one stream be reused for every candidate without leftover
                    ' bytes from a longer earlier schema.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Schemas whose serialized lengths differ cannot be equal, so the byte loop
                    ' only runs for same-length pairs. For example, a 4000-byte s1 against a
                    ' 3990-byte s2 moves straight on to the next candidate.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0

                        ' Both streams advance one byte per comparison. The loop ends either when
                        ' s1 is exhausted or when a byte pair differs.
                        Do While ((s1.Position <> s1.Length) _
                                    AndAlso (s1.ReadByte = s2.ReadByte))


                        Loop
                        ' When s1's position has reached its length, the schema already in xs is
                        ' treated as the same one, and type is returned without adding dsSchema
                        ' again.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If

                Loop
            Finally
                ' The Finally block runs on the early Return inside the loop as well, so both
                ' memory streams are closed on every exit path.
                If (Not (s1) Is Nothing) Then
                    s1.Close()
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close()
                End If
            End Try
        End If
        ' Reached when the namespace was absent, or when no same-namespace schema in xs matched
        ' byte for byte. Either way, dsSchema is added to xs before the wildcard type is returned.
        xs.Add(dsSchema)
        Return type
    End Function

    <Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Partial Public Class ValuesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            ' The table name is set before InitClass. It must equal the literal DtSt uses in
            ' InitVars and ReadXmlSerializable, or the dataset will not find this table.
            Me.TableName = "Values"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            ' Reads table.DataSet, so the source table must already belong to a DataSet. A
            ' standalone table would throw NullReferenceException here.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                ' Settings are copied only where the table overrides its dataset. Values that
                ' match are left for the owning DtSt to supply once this table is added.
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their culture names. For example, en-US on both the table
            ' and its dataset leaves this table's Locale unset.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied unconditionally, because this check has no
            ' dataset-level counterpart for them.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property KeyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKey
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SortColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSort
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Count() As Integer
            Get
                ' Row count taken straight from Rows. It includes rows marked Deleted that have
                ' not yet been accepted, since those stay in the Rows collection.
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ValuesRow
            Get
                ' Default property, so table(i) returns a typed row. An index outside 0 to Count-1
                ' throws from the Rows collection, and a row of another type would fail the CType
                ' cast.
                Return CType(Me.Rows(index), ValuesRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed row-change events declared with ValuesRowChangeEventHandler. Subscribers receive
        ''' the change for this table specifically, not through the general DataTable row events.
        ''' </summary>
        Public Event ValuesRowChanging As ValuesRowChangeEventHandler

        Public Event ValuesRowChanged As ValuesRowChangeEventHandler

    End Class

End Class
