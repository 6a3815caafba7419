' Defines typed DataTable classes nested in the DtSt DataSet, each holding only String columns.
' Each table creates its columns in InitClass, keeps them in fields, and rebinds those fields by
' name in InitVars after Clone. Rows are always built through NewRow, which calls
' NewRowFromBuilder, so every row in Rows is the table's typed row class. The Add…Row overloads
' therefore fill ItemArray in column order before adding the row. The OnRow… overrides run the
' base handlers first and then raise matching typed events. GetTypedTableSchema builds an XML
' complex type with wildcard content and adds the DataSet's schema to the given set unless a
' matching serialized copy is already there.
Partial Friend Class DtSt
    Inherits Global.System.Data.DataSet
    
    Partial Public Class KOPosDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Raised from OnRowDeleting after the base handlers, while the row is not yet marked
        ''' deleted, so handlers can still read its current values.
        ''' </summary>
        Public Event KOPosRowDeleting As KOPosRowChangeEventHandler
        
        ''' <summary>
        ''' Raised from OnRowDeleted once the row is marked deleted; reading current values of such
        ''' a row throws, so handlers that need the data should read DataRowVersion.Original or use
        ''' the Deleting event.
        ''' </summary>
        Public Event KOPosRowDeleted As KOPosRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a KOPosRow that was already built; it must come from this table's NewRow or
        ''' NewKOPosRow and must not already belong to a table, otherwise Rows.Add throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddKOPosRow(ByVal row As KOPosRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Parameter order must match the column order created in InitClass, because the values are
        ''' assigned by position through ItemArray.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddKOPosRow( _
                    ByVal RefIdKopf As String,  _
                    ByVal RefIdPos As String,  _
                    ByVal PosNr As String,  _
                    ByVal ArtikelNr As String,  _
                    ByVal ArtikelBez1 As String,  _
                    ByVal ArtikelBez2 As String,  _
                    ByVal SNPflicht As String,  _
                    ByVal Ziel As String,  _
                    ByVal SollMenge As String,  _
                    ByVal IstMenge As String,  _
                    ByVal BME As String,  _
                    ByVal Lagerort As String,  _
                    ByVal Lagerplatz As String,  _
                    ByVal Finished As String) As KOPosRow
            ' NewRow goes through NewRowFromBuilder, so this cast always holds; the row stays
            ' detached until Rows.Add.
            Dim rowKOPosRow As KOPosRow = CType(Me.NewRow,KOPosRow)
            ' Index 0 goes to RefIdKopf, index 9 to IstMenge, and so on; passing Nothing for
            ' IstMenge or Finished leaves that column's "0" default in place, while DBNull.Value
            ' stores a null.
            Dim columnValuesArray() As Object = New Object() {RefIdKopf, RefIdPos, PosNr, ArtikelNr, ArtikelBez1, ArtikelBez2, SNPflicht, Ziel, SollMenge, IstMenge, BME, Lagerort, Lagerplatz, Finished}
            ' An array with more entries than the table has columns throws here, before the row is
            ' added.
            rowKOPosRow.ItemArray = columnValuesArray
            ' Adding raises OnRowChanging and OnRowChanged with action Add, so typed change
            ' subscribers run before this returns.
            Me.Rows.Add(rowKOPosRow)
            Return rowKOPosRow
        End Function
        
        ''' <summary>
        ''' Enumerates the untyped Rows collection; every item is a KOPosRow, so callers can loop
        ''' with a KOPosRow variable, and rows marked Deleted are included.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone copies the schema but no rows and gets its instance from
            ' CreateInstance, which is why the cast to KOPosDataTable succeeds.
            Dim cln As KOPosDataTable = CType(MyBase.Clone,KOPosDataTable)
            ' The column fields of the new instance may not point at the columns in its collection
            ' after the base copy; InitVars looks them up again by name so the typed accessors use
            ' the clone's own columns.
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Called by the base DataTable whenever it needs a new empty table of the same type, as in
        ''' Clone.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New KOPosDataTable()
        End Function
        
        ''' <summary>
        ''' Only looks columns up by name and never creates them; when a name is absent the
        ''' collection indexer returns Nothing and that field stays Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            ' Each name here must match the ColumnName used in InitClass exactly; renaming a
            ' column in only one of the two places leaves the field Nothing after Clone.
            Me.columnRefIdKopf = MyBase.Columns("RefIdKopf")
            Me.columnRefIdPos = MyBase.Columns("RefIdPos")
            Me.columnPosNr = MyBase.Columns("PosNr")
            Me.columnArtikelNr = MyBase.Columns("ArtikelNr")
            Me.columnArtikelBez1 = MyBase.Columns("ArtikelBez1")
            Me.columnArtikelBez2 = MyBase.Columns("ArtikelBez2")
            Me.columnSNPflicht = MyBase.Columns("SNPflicht")
            Me.columnZiel = MyBase.Columns("Ziel")
            Me.columnSollMenge = MyBase.Columns("SollMenge")
            Me.columnIstMenge = MyBase.Columns("IstMenge")
            Me.columnBME = MyBase.Columns("BME")
            Me.columnLagerort = MyBase.Columns("Lagerort")
            Me.columnLagerplatz = MyBase.Columns("Lagerplatz")
            Me.columnFinished = MyBase.Columns("Finished")
        End Sub
        
        ''' <summary>
        ''' Creates the fourteen columns in the fixed order that AddKOPosRow's value array depends
        ''' on; all are String, stored without an expression and written as XML child elements.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' Passing Nothing as the expression makes a plain stored column, and
            ' MappingType.Element writes its value as a child element in WriteXml.
            Me.columnRefIdKopf = New Global.System.Data.DataColumn("RefIdKopf", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefIdKopf)
            Me.columnRefIdPos = New Global.System.Data.DataColumn("RefIdPos", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefIdPos)
            Me.columnPosNr = New Global.System.Data.DataColumn("PosNr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPosNr)
            Me.columnArtikelNr = New Global.System.Data.DataColumn("ArtikelNr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArtikelNr)
            Me.columnArtikelBez1 = New Global.System.Data.DataColumn("ArtikelBez1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArtikelBez1)
            Me.columnArtikelBez2 = New Global.System.Data.DataColumn("ArtikelBez2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArtikelBez2)
            Me.columnSNPflicht = New Global.System.Data.DataColumn("SNPflicht", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSNPflicht)
            Me.columnZiel = New Global.System.Data.DataColumn("Ziel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZiel)
            Me.columnSollMenge = New Global.System.Data.DataColumn("SollMenge", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSollMenge)
            Me.columnIstMenge = New Global.System.Data.DataColumn("IstMenge", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIstMenge)
            Me.columnBME = New Global.System.Data.DataColumn("BME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBME)
            Me.columnLagerort = New Global.System.Data.DataColumn("Lagerort", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLagerort)
            Me.columnLagerplatz = New Global.System.Data.DataColumn("Lagerplatz", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLagerplatz)
            Me.columnFinished = New Global.System.Data.DataColumn("Finished", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFinished)
            ' Captions change only display text; InitVars and all lookups go by ColumnName, so
            ' these values do not affect column access.
            Me.columnArtikelBez2.Caption = "ArtikelBez1"
            Me.columnZiel.Caption = "EttPflicht"
            ' New rows start with the string "0" here rather than DBNull; since the column type is
            ' String, this is text, not a number.
            Me.columnIstMenge.DefaultValue = CType("0",String)
            ' Finished also defaults to the string "0", so a freshly created row reads "0" in this
            ' column until it is set.
            Me.columnFinished.DefaultValue = CType("0",String)
        End Sub
        
        ''' <summary>
        ''' Returns a detached row with the defaults already applied; it joins the table only when
        ''' passed to AddKOPosRow or Rows.Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewKOPosRow() As KOPosRow
            Return CType(Me.NewRow,KOPosRow)
        End Function
        
        ''' <summary>
        ''' The base table calls this for every new row, including rows created while loading or
        ''' merging, which keeps every entry in Rows a KOPosRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New KOPosRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base table which row class to use when it creates row arrays.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(KOPosRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base handler runs first, so untyped RowChanged subscribers see the change before
            ' the typed event fires; the cast is valid because every row is a KOPosRow.
            MyBase.OnRowChanged(e)
            RaiseEvent KOPosRowChanged(Me, New KOPosRowChangeEvent(CType(e.Row,KOPosRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' An exception thrown by a RowChanging handler propagates out of the change and
            ' cancels it, for both the untyped and the typed subscribers.
            MyBase.OnRowChanging(e)
            RaiseEvent KOPosRowChanging(Me, New KOPosRowChangeEvent(CType(e.Row,KOPosRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' e.Action is Delete here; the row object is still valid but its current version can
            ' no longer be read.
            MyBase.OnRowDeleted(e)
            RaiseEvent KOPosRowDeleted(Me, New KOPosRowChangeEvent(CType(e.Row,KOPosRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' As with changing, a handler that throws here stops the deletion.
            MyBase.OnRowDeleting(e)
            RaiseEvent KOPosRowDeleting(Me, New KOPosRowChangeEvent(CType(e.Row,KOPosRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Rows.Remove deletes the row and accepts the change at once, so no Deleted row remains
        ''' for GetChanges or an adapter update; use the row's Delete when that record is needed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveKOPosRow(ByVal row As KOPosRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Referenced through XmlSchemaProviderAttribute when the typed table is serialized;
        ''' besides returning the type, it makes sure the DataSet's schema is present in xs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A new DtSt is created only to read its Namespace and its serializable schema; it
            ' holds no data.
            Dim ds As DtSt = New DtSt()
            ' The first wildcard accepts zero or more elements from the XML Schema namespace;
            ' Decimal.MaxValue stands for unbounded, and Lax validates only elements whose
            ' declarations are known.
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' The second wildcard requires at least one element from the diffgram namespace;
            ' MaxOccurs keeps its default of 1, so exactly one is allowed.
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            ' The fixed namespace attribute carries the DataSet's namespace, so it must be read
            ' from the same DtSt whose schema is added below.
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            ' Records the typed table class name as a fixed attribute value.
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "KOPosDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' A duplicate check is needed only when xs already holds schemas for this target
            ' namespace; otherwise the schema is simply added below.
            If xs.Contains(dsSchema.TargetNamespace) Then
                ' s1 holds the DataSet schema serialized once; s2 is reused for each candidate
                ' schema in the set.
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' Clearing s2 stops a shorter candidate from keeping trailing bytes left
                        ' over from an earlier, longer one.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Comparing lengths first is a cheap filter; only buffers of equal length
                        ' are compared byte by byte.
                        If (s1.Length = s2.Length) Then
                            ' Write left both streams positioned at their end, so both are rewound
                            ' before reading.
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Each ReadByte call advances its stream, so the loop needs no body;
                            ' with two matching 4-byte buffers, four reads move s1.Position from 0
                            ' to 4 and the loop stops on the length test.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 is taken as a match, so the existing schema
                            ' is kept and the type is returned without adding another copy.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block closes both buffers on every path, including the early
                    ' Return inside the loop.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when the namespace had no schemas or none matched; adding the schema makes
            ' it part of the set the serializer writes.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class REPKopfDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' The four column fields are set by InitClass in the constructor and reset by InitVars
        ''' after Clone; the typed properties read them directly.
        ''' </summary>
        Private columnRefIdKopf As Global.System.Data.DataColumn
        
        Private columnRepNr As Global.System.Data.DataColumn
        
        Private columnKundNr As Global.System.Data.DataColumn
        
        Private columnKundName As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            ' BeginInit and EndInit bracket InitClass, so the table finishes initializing once,
            ' after all its columns exist.
            MyBase.New
            Me.TableName = "REPKopf"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only where the source differs from
            ' its DataSet; otherwise the new table keeps inheriting them from whatever DataSet it
            ' joins.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by name, so a de-DE table in an en-US DataSet gets its own
            ' Locale set, while matching names leave it inherited.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are always copied; neither columns nor rows are copied
            ' here.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' Returns the cached field; on a cloned table it is valid only because Clone calls
        ''' InitVars.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RefIdKopfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRefIdKopf
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RepNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRepNr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KundNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKundNr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KundNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKundName
            End Get
        End Property
        
        ''' <summary>
        ''' Counts every entry in Rows, including rows marked Deleted, which stay until
        ''' AcceptChanges.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' The index is zero-based into Rows; an index outside 0 to Count - 1 throws from the Rows
        ''' indexer.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As REPKopfRow
            Get
                Return CType(Me.Rows(index),REPKopfRow)
            End Get
        End Property
        
        ''' <summary>
        ''' These four events are raised by the OnRow… overrides below, each after the matching
        ''' untyped event.
        ''' </summary>
        Public Event REPKopfRowChanging As REPKopfRowChangeEventHandler
        
        Public Event REPKopfRowChanged As REPKopfRowChangeEventHandler
        
        Public Event REPKopfRowDeleting As REPKopfRowChangeEventHandler
        
        Public Event REPKopfRowDeleted As REPKopfRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddREPKopfRow(ByVal row As REPKopfRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Values are placed by position, so a call with "K1", "R7", "C3", "Name" stores them in
        ''' RefIdKopf, RepNr, KundNr and KundName in that order.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddREPKopfRow(ByVal RefIdKopf As String, ByVal RepNr As String, ByVal KundNr As String, ByVal KundName As String) As REPKopfRow
            ' The cast holds because NewRowFromBuilder creates every row as a REPKopfRow.
            Dim rowREPKopfRow As REPKopfRow = CType(Me.NewRow,REPKopfRow)
            Dim columnValuesArray() As Object = New Object() {RefIdKopf, RepNr, KundNr, KundName}
            rowREPKopfRow.ItemArray = columnValuesArray
            ' Adding raises the typed Changing and Changed events with action Add before the row
            ' is returned.
            Me.Rows.Add(rowREPKopfRow)
            Return rowREPKopfRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The instance comes from CreateInstance, so the cast to REPKopfDataTable holds.
            Dim cln As REPKopfDataTable = CType(MyBase.Clone,REPKopfDataTable)
            ' Without this, the clone's column fields might not refer to the columns in its own
            ' collection.
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New REPKopfDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            ' These names must match the ColumnName values used in InitClass; a name that is not
            ' found leaves its field Nothing.
            Me.columnRefIdKopf = MyBase.Columns("RefIdKopf")
            Me.columnRepNr = MyBase.Columns("RepNr")
            Me.columnKundNr = MyBase.Columns("KundNr")
            Me.columnKundName = MyBase.Columns("KundName")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' No DefaultValue is set on any of the four columns, so new rows start with DBNull in
            ' every column.
            Me.columnRefIdKopf = New Global.System.Data.DataColumn("RefIdKopf", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefIdKopf)
            Me.columnRepNr = New Global.System.Data.DataColumn("RepNr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRepNr)
            Me.columnKundNr = New Global.System.Data.DataColumn("KundNr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKundNr)
            Me.columnKundName = New Global.System.Data.DataColumn("KundName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKundName)
            ' Captions affect only display; lookups go by the column names RepNr, KundNr and
            ' KundName.
            Me.columnRepNr.Caption = "BestellNr"
            Me.columnKundNr.Caption = "LieferantNr"
            Me.columnKundName.Caption = "LieferantName"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewREPKopfRow() As REPKopfRow
            ' Returns a detached row; call AddREPKopfRow or Rows.Add to make it part of the table.
            Return CType(Me.NewRow,REPKopfRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New REPKopfRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(REPKopfRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base handler runs first, then the typed event carries the same row and action.
            MyBase.OnRowChanged(e)
            RaiseEvent REPKopfRowChanged(Me, New REPKopfRowChangeEvent(CType(e.Row,REPKopfRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' A handler that throws during Changing cancels the change.
            MyBase.OnRowChanging(e)
            RaiseEvent REPKopfRowChanging(Me, New REPKopfRowChangeEvent(CType(e.Row,REPKopfRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent REPKopfRowDeleted(Me, New REPKopfRowChangeEvent(CType(e.Row,REPKopfRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' A handler that throws during Deleting cancels the deletion.
            MyBase.OnRowDeleting(e)
            RaiseEvent REPKopfRowDeleting(Me, New REPKopfRowChangeEvent(CType(e.Row,REPKopfRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveREPKopfRow(ByVal row As REPKopfRow)
            ' Remove deletes and accepts in one step, so the row leaves no Deleted state behind.
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Builds the same wildcard-based complex type as the other tables, with tableTypeName set
        ''' to REPKopfDataTable, and adds the DataSet schema to xs when no matching copy is found.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DtSt = New DtSt()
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
            attribute2.FixedValue = "REPKopfDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' The byte comparison is needed only when schemas for this target namespace already
            ' exist in xs.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' Truncating s2 keeps leftover bytes from an earlier candidate from
                        ' affecting the length check.
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' ReadByte advances both streams, so the empty loop body is intended;
                            ' the result is judged by where s1 ends up.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The buffers are closed on the early Return path as well as at the normal
                    ' exit.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Adds the schema when no stored schema for the namespace matched its serialized
            ' bytes.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class REPPosDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            ' The name is set before InitClass runs, so the columns are added to a table that
            ' already has its final name.
            Me.TableName = "REPPos"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' Settings equal to the DataSet's values are left unset, so they keep following the
            ' owning DataSet.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are taken over unchanged.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' The column properties return the cached fields, which are Nothing until InitClass or
        ''' InitVars has set them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RefIdPosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRefIdPos
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PosNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPosNr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ArtikelNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnArtikelNr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ArtikelBez1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnArtikelBez1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ArtikelBez2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnArtikelBez2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SNPflichtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSNPflicht
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EttPflichtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEttPflicht
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AnzEttColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAnzEtt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SollMengeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSollMenge
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IstMengeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIstMenge
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LagerortColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLagerort
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LagerplatzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLagerplatz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FinishedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFinished
            End Get
        End Property
        
        ''' <summary>
        ''' Includes rows marked Deleted, as Rows keeps them until AcceptChanges.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' The index is zero-based, and the cast assumes every row was created through this table's
        ''' row builder.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As REPPosRow
            Get
                Return CType(Me.Rows(index),REPPosRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed counterpart of RowChanging for this table.
        ''' </summary>
        Public Event REPPosRowChanging As REPPosRowChangeEventHandler
        
    End Class
    
End Class
