' Defines the strongly typed REPInfo, ENTInfo and IVKopf tables nested in the DtSt dataset class.
' Each table holds string columns and hands out typed row objects. A table builds its columns in
' InitClass and keeps them in private fields, which InitVars looks up again by name after a clone.
' Each table overrides NewRowFromBuilder so that the rows the base DataTable creates are of the
' typed row class, and the CType casts on NewRow and on event arguments depend on this. Row
' notifications go through the base DataTable handlers first and are then raised again as typed
' events, and GetTypedTableSchema describes a table for XML serialization while putting the DtSt
' schema into the shared schema set.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Partial Class DtSt
    Inherits DataSet
    
    Partial Public Class REPInfoDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable
        
        ''' <summary>
        ''' Returns the row at a zero-based position in Rows, cast to REPInfoRow; an index outside 0
        ''' to Count - 1 throws from the underlying row collection.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As REPInfoRow
            Get
                Return CType(Me.Rows(index),REPInfoRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Raised after the base RowChanging handling, with the row typed as REPInfoRow and the
        ''' action being applied.
        ''' </summary>
        Public Event REPInfoRowChanging As REPInfoRowChangeEventHandler
        
        ''' <summary>
        ''' Raised after the base RowChanged handling, once the change is in place.
        ''' </summary>
        Public Event REPInfoRowChanged As REPInfoRowChangeEventHandler
        
        ''' <summary>
        ''' Raised before a deletion takes effect.
        ''' </summary>
        Public Event REPInfoRowDeleting As REPInfoRowChangeEventHandler
        
        ''' <summary>
        ''' Raised after the row has been deleted.
        ''' </summary>
        Public Event REPInfoRowDeleted As REPInfoRowChangeEventHandler
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddREPInfoRow(ByVal row As REPInfoRow)
            ' Takes a row made by NewREPInfoRow; the base collection throws if the row already
            ' belongs to this or another table.
            Me.Rows.Add(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddREPInfoRow(ByVal AuftragsNr As String, ByVal BewDatum As String) As REPInfoRow
            ' NewRow goes through NewRowFromBuilder, which is why this cast to REPInfoRow holds.
            Dim rowREPInfoRow As REPInfoRow = CType(Me.NewRow,REPInfoRow)
            ' Values are matched by position to the column order set in InitClass:
            ' AddREPInfoRow("A1", "B2") stores "A1" in AuftragsNr and "B2" in BewDatum, so
            ' reordering the columns there swaps the values here without an error.
            Dim columnValuesArray() As Object = New Object() {AuftragsNr, BewDatum}
            rowREPInfoRow.ItemArray = columnValuesArray
            ' The row stays detached until this Add, which raises the Changing and Changed events
            ' with action Add.
            Me.Rows.Add(rowREPInfoRow)
            Return rowREPInfoRow
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' Hands out the Rows enumerator, so For Each over the table yields REPInfoRow objects
            ' typed as Object.
            Return Me.Rows.GetEnumerator
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As DataTable
            ' The base Clone copies the schema without data into an instance from CreateInstance,
            ' so the cast succeeds; InitVars then points the column fields at the clone's own
            ' columns instead of this table's.
            Dim cln As REPInfoDataTable = CType(MyBase.Clone,REPInfoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As DataTable
            ' Lets base operations such as Clone build this typed class instead of a plain
            ' DataTable.
            Return New REPInfoDataTable
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            ' Looks the columns up by name, so the names must match those created in InitClass or
            ' the fields become Nothing.
            Me.columnAuftragsNr = Me.Columns("AuftragsNr")
            Me.columnBewDatum = Me.Columns("BewDatum")
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' Both columns hold strings and map to XML elements; the order of the Columns.Add
            ' calls fixes the ItemArray positions that AddREPInfoRow relies on.
            Me.columnAuftragsNr = New DataColumn("AuftragsNr", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnAuftragsNr)
            Me.columnBewDatum = New DataColumn("BewDatum", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnBewDatum)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewREPInfoRow() As REPInfoRow
            ' Creates a detached row with this table's schema; it joins the table only when passed
            ' to AddREPInfoRow.
            Return CType(Me.NewRow,REPInfoRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            ' This hook is used by the base NewRow; returning the typed row here is what every
            ' CType to REPInfoRow in this class relies on.
            Return New REPInfoRow(builder)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As System.Type
            ' Reported to the base table as the row class.
            Return GetType(REPInfoRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            ' The base handler runs first, so plain RowChanged subscribers are notified before
            ' typed ones; the cast assumes the row came from NewRowFromBuilder.
            MyBase.OnRowChanged(e)
            RaiseEvent REPInfoRowChanged(Me, New REPInfoRowChangeEvent(CType(e.Row,REPInfoRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            ' Runs before the change is applied; an exception thrown by a handler travels back to
            ' the code that made the change.
            MyBase.OnRowChanging(e)
            RaiseEvent REPInfoRowChanging(Me, New REPInfoRowChangeEvent(CType(e.Row,REPInfoRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            ' The row has already been deleted here, so handlers should not expect its current
            ' values.
            MyBase.OnRowDeleted(e)
            RaiseEvent REPInfoRowDeleted(Me, New REPInfoRowChangeEvent(CType(e.Row,REPInfoRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            ' Runs while the row's values can still be read, before the deletion takes effect.
            MyBase.OnRowDeleting(e)
            RaiseEvent REPInfoRowDeleting(Me, New REPInfoRowChangeEvent(CType(e.Row,REPInfoRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveREPInfoRow(ByVal row As REPInfoRow)
            ' Removes the row outright instead of marking it Deleted, so no deleted row remains
            ' behind for change tracking.
            Me.Rows.Remove(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence
            ' A fresh DtSt supplies the namespace and the full dataset schema that the returned
            ' type refers to.
            Dim ds As DtSt = New DtSt
            ' First particle: zero to unbounded elements from the XML Schema namespace, processed
            ' laxly, which leaves room for an inline schema.
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' Second particle: one required element from the diffgram namespace; MaxOccurs keeps
            ' its default of 1.
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' These fixed attributes let a reader identify the dataset namespace and the typed
            ' table class.
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "REPInfoDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' From here on, dsSchema is added to xs unless xs already holds a schema under the
            ' same target namespace whose serialized bytes match it.
            Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream
                Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream
                Try 
                    Dim schema As System.Xml.Schema.XmlSchema = Nothing
                    ' The dataset schema is written once into s1; each candidate is written into
                    ' s2, which SetLength(0) empties first so that no bytes from the previous
                    ' candidate remain.
                    dsSchema.Write(s1)
                    Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' A length mismatch rules a candidate out without reading it; with equal
                        ' lengths, both streams are rewound and read in step.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' The body is empty on purpose: each ReadByte pair advances both
                            ' streams, and the loop stops at the end of s1 or after the first
                            ' unequal pair.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 counts as a match, so the type is returned
                            ' and dsSchema is not added to xs again.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' Both streams are closed whether a match returned early or the candidates ran
                    ' out.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when the namespace was absent or no candidate matched, so the dataset schema
            ' is registered before returning.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class ENTInfoDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable
        
        ''' <summary>
        ''' Set by InitClass or InitVars and returned by ArtBez1Column; a table made through the
        ''' Friend constructor leaves it Nothing until InitVars runs.
        ''' </summary>
        Private columnArtBez1 As DataColumn
        
        ''' <summary>
        ''' Has the same lifecycle as columnArtBez1, for the ArtBez2 column.
        ''' </summary>
        Private columnArtBez2 As DataColumn
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            ' The table name is set before InitClass adds the columns, and BeginInit and EndInit
            ' bracket the whole setup.
            MyBase.New
            Me.TableName = "ENTInfo"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As DataTable)
            ' Copies settings from an existing table, which must belong to a DataSet because its
            ' DataSet is read; no columns are created here.
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only where the source differs from
            ' its dataset, so otherwise the new table keeps following the dataset; Locale is
            ' compared by culture name.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied in every case.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ArtBez1Column() As DataColumn
            Get
                ' Returns the field filled by InitClass or InitVars, so it is Nothing before
                ' either has run.
                Return Me.columnArtBez1
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ArtBez2Column() As DataColumn
            Get
                Return Me.columnArtBez2
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Count() As Integer
            Get
                ' Counts every entry in Rows, including rows marked Deleted that have not been
                ' accepted yet.
                Return Me.Rows.Count
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ENTInfoRow
            Get
                ' Typed positional access; an out-of-range index throws from Rows.
                Return CType(Me.Rows(index),ENTInfoRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Raised after the base RowChanging handling, with the row as ENTInfoRow.
        ''' </summary>
        Public Event ENTInfoRowChanging As ENTInfoRowChangeEventHandler
        
        ''' <summary>
        ''' Raised after the base RowChanged handling.
        ''' </summary>
        Public Event ENTInfoRowChanged As ENTInfoRowChangeEventHandler
        
        ''' <summary>
        ''' Raised before a deletion takes effect.
        ''' </summary>
        Public Event ENTInfoRowDeleting As ENTInfoRowChangeEventHandler
        
        ''' <summary>
        ''' Raised after the deletion.
        ''' </summary>
        Public Event ENTInfoRowDeleted As ENTInfoRowChangeEventHandler
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddENTInfoRow(ByVal row As ENTInfoRow)
            ' Throws from the base collection if the row already belongs to a table.
            Me.Rows.Add(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddENTInfoRow(ByVal ArtBez1 As String, ByVal ArtBez2 As String) As ENTInfoRow
            Dim rowENTInfoRow As ENTInfoRow = CType(Me.NewRow,ENTInfoRow)
            ' Positional fill: AddENTInfoRow("x", "y") puts "x" in ArtBez1 and "y" in ArtBez2,
            ' following the order in InitClass.
            Dim columnValuesArray() As Object = New Object() {ArtBez1, ArtBez2}
            rowENTInfoRow.ItemArray = columnValuesArray
            ' Attaching the row raises the Changing and Changed events with action Add.
            Me.Rows.Add(rowENTInfoRow)
            Return rowENTInfoRow
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' Yields the rows as Object, so callers cast each item to ENTInfoRow.
            Return Me.Rows.GetEnumerator
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As DataTable
            ' CreateInstance makes this cast valid; InitVars rebinds the column fields to the
            ' clone's columns.
            Dim cln As ENTInfoDataTable = CType(MyBase.Clone,ENTInfoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As DataTable
            ' Used by base copy operations to keep the typed class.
            Return New ENTInfoDataTable
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            ' The names must match InitClass, or the fields end up Nothing.
            Me.columnArtBez1 = Me.Columns("ArtBez1")
            Me.columnArtBez2 = Me.Columns("ArtBez2")
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' String columns written as XML elements; this order defines the ItemArray positions.
            Me.columnArtBez1 = New DataColumn("ArtBez1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnArtBez1)
            Me.columnArtBez2 = New DataColumn("ArtBez2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnArtBez2)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewENTInfoRow() As ENTInfoRow
            ' The row stays detached until it is added.
            Return CType(Me.NewRow,ENTInfoRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            ' Makes base-created rows ENTInfoRow, which the casts in this class depend on.
            Return New ENTInfoRow(builder)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As System.Type
            ' Reported to the base table as the row class.
            Return GetType(ENTInfoRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            ' Base subscribers are notified first, then typed ones.
            MyBase.OnRowChanged(e)
            RaiseEvent ENTInfoRowChanged(Me, New ENTInfoRowChangeEvent(CType(e.Row,ENTInfoRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            ' A handler exception here travels back to the caller that made the change.
            MyBase.OnRowChanging(e)
            RaiseEvent ENTInfoRowChanging(Me, New ENTInfoRowChangeEvent(CType(e.Row,ENTInfoRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            ' The row is already deleted when this fires.
            RaiseEvent ENTInfoRowDeleted(Me, New ENTInfoRowChangeEvent(CType(e.Row,ENTInfoRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            ' The values are still readable at this point.
            RaiseEvent ENTInfoRowDeleting(Me, New ENTInfoRowChangeEvent(CType(e.Row,ENTInfoRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveENTInfoRow(ByVal row As ENTInfoRow)
            ' Removes the row immediately rather than marking it Deleted.
            Me.Rows.Remove(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence
            Dim ds As DtSt = New DtSt
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny
            ' Zero or more lax XML Schema elements come first.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny
            ' One required diffgram element follows.
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            ' Identifies this table class to readers of the schema.
            attribute2.FixedValue = "ENTInfoDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' The serialized dataset schema is compared against each schema already held under its
            ' target namespace.
            Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream
                Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream
                Try 
                    Dim schema As System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,System.Xml.Schema.XmlSchema)
                        ' s2 is cleared so each candidate is written into an empty stream.
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Reads both streams in step until s1 ends or a byte pair differs.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' The end of s1 means a match, so nothing is added to xs.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The streams are released on every exit path.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' No copy was found, so the dataset schema is added.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class IVKopfDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable
        
        ''' <summary>
        ''' Filled by InitClass or InitVars; it stays Nothing after the Friend constructor until
        ''' InitVars runs.
        ''' </summary>
        Private columnRefIdKopf As DataColumn
        
        ''' <summary>
        ''' Has the same lifecycle, for the LO column.
        ''' </summary>
        Private columnLO As DataColumn
        
        ''' <summary>
        ''' Has the same lifecycle, for the InvList column.
        ''' </summary>
        Private columnInvList As DataColumn
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            ' Names the table before InitClass creates its three columns inside the BeginInit and
            ' EndInit bracket.
            Me.TableName = "IVKopf"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As DataTable)
            ' Takes settings from a table that must belong to a DataSet; no columns are made here.
            MyBase.New
            Me.TableName = table.TableName
            ' Copies only the settings that differ from the source's dataset, leaving the others
            ' inherited.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are always taken over.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RefIdKopfColumn() As DataColumn
            Get
                ' Returns Nothing until InitClass or InitVars has set the field.
                Return Me.columnRefIdKopf
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LOColumn() As DataColumn
            Get
                ' Same rule as RefIdKopfColumn.
                Return Me.columnLO
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InvListColumn() As DataColumn
            Get
                ' Same rule as RefIdKopfColumn.
                Return Me.columnInvList
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Count() As Integer
            Get
                ' Includes rows marked Deleted that have not been accepted yet.
                Return Me.Rows.Count
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As IVKopfRow
            Get
                ' An index outside 0 to Count - 1 throws from Rows.
                Return CType(Me.Rows(index),IVKopfRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Raised after base RowChanging handling, with the row as IVKopfRow.
        ''' </summary>
        Public Event IVKopfRowChanging As IVKopfRowChangeEventHandler
        
        ''' <summary>
        ''' Raised after base RowChanged handling.
        ''' </summary>
        Public Event IVKopfRowChanged As IVKopfRowChangeEventHandler
        
        ''' <summary>
        ''' Raised before a deletion takes effect.
        ''' </summary>
        Public Event IVKopfRowDeleting As IVKopfRowChangeEventHandler
        
        ''' <summary>
        ''' Raised after the deletion.
        ''' </summary>
        Public Event IVKopfRowDeleted As IVKopfRowChangeEventHandler
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddIVKopfRow(ByVal row As IVKopfRow)
            ' The base collection throws if the row already sits in a table.
            Me.Rows.Add(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddIVKopfRow(ByVal RefIdKopf As String, ByVal LO As String, ByVal InvList As String) As IVKopfRow
            Dim rowIVKopfRow As IVKopfRow = CType(Me.NewRow,IVKopfRow)
            ' Three values by position: AddIVKopfRow("r", "l", "i") stores them in RefIdKopf, LO
            ' and InvList in that order, matching InitClass.
            Dim columnValuesArray() As Object = New Object() {RefIdKopf, LO, InvList}
            rowIVKopfRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowIVKopfRow)
            Return rowIVKopfRow
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' For Each yields rows as Object to be cast to IVKopfRow.
            Return Me.Rows.GetEnumerator
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As DataTable
            ' The clone's column fields are re-resolved so they refer to its own columns.
            Dim cln As IVKopfDataTable = CType(MyBase.Clone,IVKopfDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As DataTable
            ' Keeps copies and clones as IVKopfDataTable.
            Return New IVKopfDataTable
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            ' The three names must match those created in InitClass.
            Me.columnRefIdKopf = Me.Columns("RefIdKopf")
            Me.columnLO = Me.Columns("LO")
            Me.columnInvList = Me.Columns("InvList")
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' Three string element columns; their order fixes the ItemArray layout.
            Me.columnRefIdKopf = New DataColumn("RefIdKopf", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnRefIdKopf)
            Me.columnLO = New DataColumn("LO", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnLO)
            Me.columnInvList = New DataColumn("InvList", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnInvList)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewIVKopfRow() As IVKopfRow
            ' Returns a detached row for AddIVKopfRow.
            Return CType(Me.NewRow,IVKopfRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            ' Makes base-created rows IVKopfRow, which the casts here require.
            Return New IVKopfRow(builder)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As System.Type
            ' Reported to the base table as the row class.
            Return GetType(IVKopfRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            ' Base subscribers first, then the typed IVKopfRowChanged event.
            MyBase.OnRowChanged(e)
            RaiseEvent IVKopfRowChanged(Me, New IVKopfRowChangeEvent(CType(e.Row,IVKopfRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            ' A handler exception reaches the caller that made the change.
            MyBase.OnRowChanging(e)
            RaiseEvent IVKopfRowChanging(Me, New IVKopfRowChangeEvent(CType(e.Row,IVKopfRow), e.Action))
        End Sub
        
    End Class
    
End Class
