' Gives typed access to the rows of the DtSt data set and supplies an XML schema type for the
' IVInfo table. GetTypedTableSchema builds a complex type that describes IVInfoDataTable and adds
' the data set's own schema to the caller's XmlSchemaSet, unless its byte comparison finds that
' schema already there. Each row class casts its owning table to the typed table once, in its
' constructor. Every property then reads or writes one column through that cached table's column
' object. Getters turn an InvalidCastException, such as the one a DBNull value causes, into a
' StrongTypingException, so a caller should check IsXNull before reading a column that may be
' empty.
Option Strict Off
Option Explicit On

Partial Class DtSt
    Inherits Global.System.Data.DataSet
    
    Partial Public Class IVInfoDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Returns a complex type with a sequence of wildcard elements and two attributes whose
        ''' values are fixed: the data set's namespace and the literal table type name, which lets a
        ''' schema reader map the type back to IVInfoDataTable. It also makes sure xs can resolve
        ''' that namespace by adding the DtSt schema when no matching copy is found. Both return
        ''' paths hand back the same finished type object.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A new, empty DtSt is created only so that its Namespace and its serializable schema
            ' can be read; no data is loaded into it.
            Dim ds As DtSt = New DtSt()
            ' The first wildcard takes elements from the XML Schema namespace, zero or more times;
            ' Decimal.MaxValue is how XmlSchemaParticle represents unbounded. With Lax processing,
            ' an element is validated only when a declaration for it is known.
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' The second wildcard takes DiffGram-namespace elements with MinOccurs 1 and the
            ' default MaxOccurs of 1, so exactly one such element must follow the schema elements.
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' The namespace attribute is fixed to ds.Namespace. This ties the type to the same
            ' target namespace that dsSchema declares, which is why the schema set must end up
            ' holding that schema.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "IVInfoDataTable"
            type.Attributes.Add(attribute2)
            ' The sequence is attached only after both wildcards are in it, so the type is
            ' complete before the schema set is inspected or changed.
            type.Particle = sequence
            ' GetSchemaSerializable produces the schema that is compared against, and possibly
            ' added to, xs.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' The duplicate check runs only when xs already has schemas under this target
            ' namespace. Otherwise control skips straight to the Add below.
            If xs.Contains(dsSchema.TargetNamespace) Then
                ' s1 receives dsSchema's bytes once, and s2 is reused for each candidate schema.
                ' Both are created before the Try, so the Finally block can always reach them.
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    ' Walks every schema xs holds for this target namespace, serializing each one
                    ' so it can be compared byte by byte against dsSchema.
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' Truncating s2 before each Write makes every candidate's bytes replace
                        ' the previous ones rather than being appended. Without it, s2 would grow
                        ' past s1's length after the first candidate and no later candidate could
                        ' ever match.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Only equal lengths go on to the byte walk. For example, a 2,048-byte
                        ' dsSchema and a 2,050-byte candidate skip straight to the next candidate.
                        If (s1.Length = s2.Length) Then
                            ' Write left both streams positioned at their ends, so they are
                            ' rewound before the comparison reads them.
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' The loop body is empty on purpose. The condition reads one byte from
                            ' each stream per pass, which advances both positions in step. The
                            ' loop stops when s1 reaches its end or when a pair of bytes read in
                            ' that pass differs.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' When s1's position has reached its length, the candidate counts as a
                            ' match. The type is returned without adding dsSchema, so the same
                            ' schema is not registered twice.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block runs both on the early Return inside the loop and on
                    ' normal exit, so both memory streams are closed whichever path is taken.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when xs had no schema for the namespace or when no candidate passed the
            ' comparison. The data set schema is added so the fixed namespace attribute can be
            ' resolved.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class ValuesRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The row's own table, already cast to ValuesDataTable. Every accessor below asks it for a
        ''' column object such as KeyColumn, instead of casting Me.Table again on each access.
        ''' </summary>
        Private tableValues As ValuesDataTable
        
        ''' <summary>
        ''' Rows are built by their table from a DataRowBuilder, which is why this constructor is
        ''' Friend. MyBase.New must come first and attaches the row to its table, so Me.Table can be
        ''' read on the next line. The CType throws InvalidCastException if that table is not a
        ''' ValuesDataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableValues = CType(Me.Table,ValuesDataTable)
        End Sub
        
        ''' <summary>
        ''' A DBNull in Key makes CType raise InvalidCastException, which is rethrown as
        ''' StrongTypingException with the original as the inner exception. The setter passes the
        ''' value straight to the DataRow indexer, which applies the column's own type and
        ''' constraint checks.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Key() As String
            Get
                Try 
                    Return CType(Me(Me.tableValues.KeyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Key' in table 'Values' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableValues.KeyColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Works like Key, against IDColumn. Reading a null ID throws StrongTypingException, so
        ''' check IsIDNull first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableValues.IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'Values' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableValues.IDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same read and write pattern on NameColumn of the Values table. This is a different
        ''' column from MenuRightsRow.Name, even though the name is shared.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableValues.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'Values' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableValues.NameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike the three string properties, Sort converts to Integer. Any stored value that
        ''' cannot become an Integer raises InvalidCastException too, and it surfaces as the same
        ''' StrongTypingException, whose message still says DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sort() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableValues.SortColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sort' in table 'Values' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableValues.SortColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataRow.IsNull returns True when the Key column holds DBNull. It is the check to make
        ''' before reading Key so that the getter does not throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKeyNull() As Boolean
            Return Me.IsNull(Me.tableValues.KeyColumn)
        End Function
        
        ''' <summary>
        ''' Convert.DBNull is DBNull.Value. After this call, IsKeyNull returns True and the Key
        ''' getter throws until a real value is assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKeyNull()
            Me(Me.tableValues.KeyColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for the ID column, the companion to the ID getter's exception.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableValues.IDColumn)
        End Function
        
        ''' <summary>
        ''' Clears ID to DBNull. The value counts as absent until the ID setter stores one again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDNull()
            Me(Me.tableValues.IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for Name in the Values table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tableValues.NameColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in Name, so a later Name read throws StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tableValues.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Sort is an Integer property, so this check is the only way to tell an empty Sort apart
        ''' from a stored value without catching an exception.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSortNull() As Boolean
            Return Me.IsNull(Me.tableValues.SortColumn)
        End Function
        
        ''' <summary>
        ''' Clears Sort to DBNull. No default number is substituted; reading Sort afterwards throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSortNull()
            Me(Me.tableValues.SortColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class MenuRightsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' MenuRightsDataTable cached by the constructor. Name and Status take their column objects
        ''' from it.
        ''' </summary>
        Private tableMenuRights As MenuRightsDataTable
        
        ''' <summary>
        ''' Same construction rule as the other row classes: MyBase.New binds the row to its table,
        ''' then the table is cast once. The cast throws if the row belongs to a table of another
        ''' type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMenuRights = CType(Me.Table,MenuRightsDataTable)
        End Sub
        
        ''' <summary>
        ''' Reads Name as a String from the MenuRights table. DBNull, or any value that fails the
        ''' cast, becomes a StrongTypingException that names this table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableMenuRights.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'MenuRights' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMenuRights.NameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Status is held as a String, not as a flag or a number. Callers compare its text, and
        ''' must check IsStatusNull first when the status may be unset.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Status() As String
            Get
                Try 
                    Return CType(Me(Me.tableMenuRights.StatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Status' in table 'MenuRights' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMenuRights.StatusColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' True when Name holds DBNull in this MenuRights row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tableMenuRights.NameColumn)
        End Function
        
        ''' <summary>
        ''' Writes DBNull into Name. The row keeps its other values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tableMenuRights.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when Status holds DBNull. This avoids the exception the Status getter would raise.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStatusNull() As Boolean
            Return Me.IsNull(Me.tableMenuRights.StatusColumn)
        End Function
        
        ''' <summary>
        ''' Resets Status to DBNull, which makes IsStatusNull return True.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStatusNull()
            Me(Me.tableMenuRights.StatusColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class LogRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' LogDataTable cached at construction. All six Log accessors and their null helpers
        ''' resolve columns through it.
        ''' </summary>
        Private tableLog As LogDataTable
        
        ''' <summary>
        ''' Binds the row to its table through MyBase.New, then casts Me.Table to LogDataTable once,
        ''' so later accessors need no cast.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLog = CType(Me.Table,LogDataTable)
        End Sub
        
        ''' <summary>
        ''' Type is a plain String column. A DBNull read is reported as a StrongTypingException that
        ''' names the Log table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Type() As String
            Get
                Try 
                    Return CType(Me(Me.tableLog.TypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Type' in table 'Log' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLog.TypeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' UserId is read and written as a String, with the same DBNull handling as the other
        ''' getters.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserId() As String
            Get
                Try 
                    Return CType(Me(Me.tableLog.UserIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserId' in table 'Log' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLog.UserIdColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' ProcessId follows the same String pattern. Writes go through the DataRow indexer
        ''' unchanged.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProcessId() As String
            Get
                Try 
                    Return CType(Me(Me.tableLog.ProcessIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProcessId' in table 'Log' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLog.ProcessIdColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' TransDate is exposed as a String. No date parsing or format check happens here, so any
        ''' text the column accepts is stored as given.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableLog.TransDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransDate' in table 'Log' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLog.TransDateColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Message reads the column as a String. A null message throws StrongTypingException rather
        ''' than returning an empty string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Message() As String
            Get
                Try 
                    Return CType(Me(Me.tableLog.MessageColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Message' in table 'Log' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLog.MessageColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Id is the Log table's own column, separate from ValuesRow.ID. Its getter throws the same
        ''' way when the column is null.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Id() As String
            Get
                Try 
                    Return CType(Me(Me.tableLog.IdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Id' in table 'Log' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLog.IdColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' True when Type holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTypeNull() As Boolean
            Return Me.IsNull(Me.tableLog.TypeColumn)
        End Function
        
        ''' <summary>
        ''' Clears Type to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTypeNull()
            Me(Me.tableLog.TypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when UserId holds DBNull. Check it before reading UserId to avoid the exception.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUserIdNull() As Boolean
            Return Me.IsNull(Me.tableLog.UserIdColumn)
        End Function
        
        ''' <summary>
        ''' Clears UserId to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUserIdNull()
            Me(Me.tableLog.UserIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when ProcessId holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProcessIdNull() As Boolean
            Return Me.IsNull(Me.tableLog.ProcessIdColumn)
        End Function
        
        ''' <summary>
        ''' Clears ProcessId to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProcessIdNull()
            Me(Me.tableLog.ProcessIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when TransDate holds DBNull. An empty string is a stored value, so it does not
        ''' count as null here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransDateNull() As Boolean
            Return Me.IsNull(Me.tableLog.TransDateColumn)
        End Function
        
        ''' <summary>
        ''' Clears TransDate to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransDateNull()
            Me(Me.tableLog.TransDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when Message holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMessageNull() As Boolean
            Return Me.IsNull(Me.tableLog.MessageColumn)
        End Function
        
        ''' <summary>
        ''' Clears Message to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMessageNull()
            Me(Me.tableLog.MessageColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when Id holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIdNull() As Boolean
            Return Me.IsNull(Me.tableLog.IdColumn)
        End Function
        
        ''' <summary>
        ''' Clears Id to DBNull. The Id getter throws StrongTypingException until a new value is
        ''' set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIdNull()
            Me(Me.tableLog.IdColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class ELKopfRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' ELKopfDataTable cached at construction. The four ELKopf properties resolve their columns
        ''' through it.
        ''' </summary>
        Private tableELKopf As ELKopfDataTable
        
        ''' <summary>
        ''' Calls MyBase.New, then casts the owning table once. The cast throws InvalidCastException
        ''' if the builder came from a table that is not an ELKopfDataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableELKopf = CType(Me.Table,ELKopfDataTable)
        End Sub
        
        ''' <summary>
        ''' RefIdKopf is read as a String. A null value throws StrongTypingException, so check
        ''' IsRefIdKopfNull first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RefIdKopf() As String
            Get
                Try 
                    Return CType(Me(Me.tableELKopf.RefIdKopfColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RefIdKopf' in table 'ELKopf' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableELKopf.RefIdKopfColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' BestellNr is held as a String, so any leading zeros or letters are kept exactly as
        ''' stored.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BestellNr() As String
            Get
                Try 
                    Return CType(Me(Me.tableELKopf.BestellNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BestellNr' in table 'ELKopf' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableELKopf.BestellNrColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' LieferantNr is also a String column, with the same DBNull-to-StrongTypingException
        ''' handling.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LieferantNr() As String
            Get
                Try 
                    Return CType(Me(Me.tableELKopf.LieferantNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LieferantNr' in table 'ELKopf' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableELKopf.LieferantNrColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' LieferantName reads and writes its column as a String, with no trimming or validation in
        ''' this accessor.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LieferantName() As String
            Get
                Try 
                    Return CType(Me(Me.tableELKopf.LieferantNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LieferantName' in table 'ELKopf' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableELKopf.LieferantNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' True when RefIdKopf holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRefIdKopfNull() As Boolean
            Return Me.IsNull(Me.tableELKopf.RefIdKopfColumn)
        End Function
        
        ''' <summary>
        ''' Clears RefIdKopf to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRefIdKopfNull()
            Me(Me.tableELKopf.RefIdKopfColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when BestellNr holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBestellNrNull() As Boolean
            Return Me.IsNull(Me.tableELKopf.BestellNrColumn)
        End Function
        
        ''' <summary>
        ''' Clears BestellNr to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBestellNrNull()
            Me(Me.tableELKopf.BestellNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when LieferantNr holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLieferantNrNull() As Boolean
            Return Me.IsNull(Me.tableELKopf.LieferantNrColumn)
        End Function
        
        ''' <summary>
        ''' Clears LieferantNr to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLieferantNrNull()
            Me(Me.tableELKopf.LieferantNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when LieferantName holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLieferantNameNull() As Boolean
            Return Me.IsNull(Me.tableELKopf.LieferantNameColumn)
        End Function
        
        ''' <summary>
        ''' Clears LieferantName to DBNull, after which the getter throws until the column is
        ''' assigned again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLieferantNameNull()
            Me(Me.tableELKopf.LieferantNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class ELPosRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Sets the tableELPos field that every ELPosRow accessor below relies on. The field must
        ''' be assigned here, because each property dereferences it on its first use.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableELPos = CType(Me.Table,ELPosDataTable)
        End Sub
        
        ''' <summary>
        ''' RefIdPos is read as a String. DBNull becomes a StrongTypingException that names the
        ''' ELPos table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RefIdPos() As String
            Get
                Try 
                    Return CType(Me(Me.tableELPos.RefIdPosColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RefIdPos' in table 'ELPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableELPos.RefIdPosColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' PosNr is a String, so any ordering by position number compares text: for example "10"
        ''' sorts before "9".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PosNr() As String
            Get
                Try 
                    Return CType(Me(Me.tableELPos.PosNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PosNr' in table 'ELPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableELPos.PosNrColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' ArtikelNr uses the same String read and write pattern as the other ELPos properties.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ArtikelNr() As String
            Get
                Try 
                    Return CType(Me(Me.tableELPos.ArtikelNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ArtikelNr' in table 'ELPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableELPos.ArtikelNrColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' LiefArtikelNr is a separate String column from ArtikelNr. Setting one does not change
        ''' the other.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LiefArtikelNr() As String
            Get
                Try 
                    Return CType(Me(Me.tableELPos.LiefArtikelNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LiefArtikelNr' in table 'ELPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableELPos.LiefArtikelNrColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' ArtikelBez1 is read as a String and throws StrongTypingException when null.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ArtikelBez1() As String
            Get
                Try 
                    Return CType(Me(Me.tableELPos.ArtikelBez1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ArtikelBez1' in table 'ELPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableELPos.ArtikelBez1Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' ArtikelBez2 is an independent column with the same handling as ArtikelBez1.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ArtikelBez2() As String
            Get
                Try 
                    Return CType(Me(Me.tableELPos.ArtikelBez2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ArtikelBez2' in table 'ELPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableELPos.ArtikelBez2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' SNPflicht is held as a String, not a Boolean, so callers test its text value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SNPflicht() As String
            Get
                Try 
                    Return CType(Me(Me.tableELPos.SNPflichtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SNPflicht' in table 'ELPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableELPos.SNPflichtColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' EttPflicht is likewise a String column, with no conversion to a flag in this accessor.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EttPflicht() As String
            Get
                Try 
                    Return CType(Me(Me.tableELPos.EttPflichtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EttPflicht' in table 'ELPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableELPos.EttPflichtColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' AnzEtt is exposed as a String. A count stored here must be parsed by the caller before
        ''' any arithmetic.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AnzEtt() As String
            Get
                Try 
                    Return CType(Me(Me.tableELPos.AnzEttColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AnzEtt' in table 'ELPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableELPos.AnzEttColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' SollMenge is returned as text. No numeric conversion happens here, so the format is
        ''' whatever the column holds.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SollMenge() As String
            Get
                Try 
                    Return CType(Me(Me.tableELPos.SollMengeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SollMenge' in table 'ELPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableELPos.SollMengeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' IstMenge is also text. Comparing it with SollMenge as strings does not compare
        ''' quantities: for example "10" is less than "9" as text.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IstMenge() As String
            Get
                Try 
                    Return CType(Me(Me.tableELPos.IstMengeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IstMenge' in table 'ELPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableELPos.IstMengeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' BME reads its column as a String, with the usual DBNull-to-StrongTypingException
        ''' handling.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BME() As String
            Get
                Try 
                    Return CType(Me(Me.tableELPos.BMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BME' in table 'ELPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableELPos.BMEColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Lagerort is read and written as a String through the cached table's column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lagerort() As String
            Get
                Try 
                    Return CType(Me(Me.tableELPos.LagerortColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lagerort' in table 'ELPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableELPos.LagerortColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Lagerplatz is a separate String column from Lagerort, with the same null handling.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lagerplatz() As String
            Get
                Try 
                    Return CType(Me(Me.tableELPos.LagerplatzColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lagerplatz' in table 'ELPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableELPos.LagerplatzColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Finished is a String. Its getter throws when the column is DBNull instead of returning a
        ''' default.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Finished() As String
            Get
                Try 
                    Return CType(Me(Me.tableELPos.FinishedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Finished' in table 'ELPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableELPos.FinishedColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' True when RefIdPos holds DBNull, so callers can test it before reading RefIdPos.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRefIdPosNull() As Boolean
            Return Me.IsNull(Me.tableELPos.RefIdPosColumn)
        End Function
        
    End Class
    
End Class
