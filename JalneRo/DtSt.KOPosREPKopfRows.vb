' Gives typed, column-by-column access to the rows of several tables in a DataSet, with one nested
' DataRow subclass per table. Each row class holds its typed owner table and looks up cells by
' that table's DataColumn objects rather than by name or index. Every property reads and writes a
' String. A getter on a DBNull cell throws StrongTypingException, so callers test the matching
' IsXNull function before reading and call SetXNull to empty a cell. Writes go straight through
' the DataRow indexer, so they raise the table's column-change events and can change the row's
' RowState.
Partial Class DtSt
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RETSubPosRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The getter and the setter both address RefIdPosColumn, so a read returns the last value
        ''' written. If SetRefIdPosNull stored DBNull last, the read throws instead.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RefIdPos() As String
            Get
                Try 
                    ' The indexer returns Object. When the cell holds DBNull, the conversion to
                    ' String fails with InvalidCastException, which the Catch below turns into a
                    ' typed error.
                    Return CType(Me(Me.tableRETSubPos.RefIdPosColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Keeps the cast failure as InnerException, so the original conversion error
                    ' stays available while the message names both the column and the table.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RefIdPos' in table 'RETSubPos' is DBNull.", e)
                End Try
            End Get
            Set
                ' Storing through the indexer lets the DataColumn check and convert the value, and
                ' it raises ColumnChanging and ColumnChanged on the owning table.
                Me(Me.tableRETSubPos.RefIdPosColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' PickStart is typed as String like every other property here, so any other form of its
        ''' value must be parsed by the caller.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PickStart() As String
            Get
                Try 
                    ' Same read path as RefIdPos: a stored string comes back as it is, while a
                    ' DBNull cell ends in the Catch below.
                    Return CType(Me(Me.tableRETSubPos.PickStartColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PickStart' in table 'RETSubPos' is DBNull.", e)
                End Try
            End Get
            Set
                ' Assigning here after SetPickStartNull replaces the DBNull, and IsPickStartNull
                ' then returns False.
                Me(Me.tableRETSubPos.PickStartColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Menge is exposed as text, not as a number. A cell holding "12" reads back as "12", so
        ''' arithmetic on it needs the caller to parse it first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Menge() As String
            Get
                Try 
                    Return CType(Me(Me.tableRETSubPos.MengeColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Trace: for a row whose Menge cell holds DBNull, Me(MengeColumn) returns
                    ' DBNull.Value and CType throws InvalidCastException. This line then throws
                    ' StrongTypingException in its place. Calling IsMengeNull first avoids the
                    ' throw.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Menge' in table 'RETSubPos' is DBNull.", e)
                End Try
            End Get
            Set
                ' No range or format check happens before the store, so any string the column
                ' accepts is kept exactly as given.
                Me(Me.tableRETSubPos.MengeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' SN follows the same pattern as the other properties; IsSNNull and SetSNNull below are
        ''' its null test and its null write.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SN() As String
            Get
                Try 
                    Return CType(Me(Me.tableRETSubPos.SNColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' The message is fixed per column and carries none of the row's other values,
                    ' so the caller must tell which row failed.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN' in table 'RETSubPos' is DBNull.", e)
                End Try
            End Get
            Set
                ' Overwrites whatever the cell held, including DBNull, so IsSNNull returns False
                ' afterwards.
                Me(Me.tableRETSubPos.SNColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataRow.IsNull checks the same column object that the RefIdPos property reads, so True
        ''' here means that reading RefIdPos would throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRefIdPosNull() As Boolean
            Return Me.IsNull(Me.tableRETSubPos.RefIdPosColumn)
        End Function
        
        ''' <summary>
        ''' Stores Convert.DBNull, the DBNull.Value singleton, through the indexer. Afterwards
        ''' IsRefIdPosNull returns True, and the getter throws until a string is assigned again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRefIdPosNull()
            Me(Me.tableRETSubPos.RefIdPosColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Test this before reading PickStart whenever the cell may hold DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPickStartNull() As Boolean
            Return Me.IsNull(Me.tableRETSubPos.PickStartColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPickStartNull()
            ' Clearing goes through the same indexer as the setter, so the table's column-change
            ' events fire for this write as well.
            Me(Me.tableRETSubPos.PickStartColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMengeNull() As Boolean
            ' True exactly when the Menge getter would reach its Catch because of DBNull.
            Return Me.IsNull(Me.tableRETSubPos.MengeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMengeNull()
            ' If MengeColumn disallows DBNull, this store raises an exception instead of clearing
            ' the cell.
            Me(Me.tableRETSubPos.MengeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSNNull() As Boolean
            ' Pairs with the SN property: a False result means the getter can read the cell
            ' without hitting a DBNull cast.
            Return Me.IsNull(Me.tableRETSubPos.SNColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSNNull()
            ' Leaves the other columns of the row untouched; only the SN cell becomes DBNull.
            Me(Me.tableRETSubPos.SNColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class ULInfoRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The typed owner table, assigned once in the constructor. All column lookups in this
        ''' class go through it, and since it is Private it is reached only through the accessors
        ''' below.
        ''' </summary>
        Private tableULInfo As ULInfoDataTable
        
        ''' <summary>
        ''' Callers cannot build rows directly: the constructor is Friend and needs a
        ''' DataRowBuilder, which a DataTable supplies when it creates a row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' The base constructor binds the row to the builder's table, and that must happen
            ' before Me.Table can be read on the next line.
            MyBase.New(rb)
            ' The cast throws InvalidCastException if the builder came from a table that is not a
            ' ULInfoDataTable. Caching the result spares each accessor a repeated cast.
            Me.tableULInfo = CType(Me.Table,ULInfoDataTable)
        End Sub
        
        ''' <summary>
        ''' ArtBez1 and ArtBez2 are separate columns, so setting one leaves the other's value and
        ''' null state unchanged.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ArtBez1() As String
            Get
                Try 
                    ' Reads through the cached tableULInfo, so the cell comes from ArtBez1Column
                    ' of this row's own table.
                    Return CType(Me(Me.tableULInfo.ArtBez1Column),String)
                Catch e As Global.System.InvalidCastException
                    ' Raised for a DBNull cell. Code that treats a missing ArtBez1 as normal
                    ' should call IsArtBez1Null rather than catch this.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ArtBez1' in table 'ULInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableULInfo.ArtBez1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ArtBez2() As String
            Get
                Try 
                    ' Same conversion as ArtBez1, applied to ArtBez2Column.
                    Return CType(Me(Me.tableULInfo.ArtBez2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ArtBez2' in table 'ULInfo' is DBNull.", e)
                End Try
            End Get
            Set
                ' The string is stored as given, with no trimming or length check in this class.
                Me(Me.tableULInfo.ArtBez2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' KOPosRow also declares BME, but each property reads only the column of its own table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BME() As String
            Get
                Try 
                    Return CType(Me(Me.tableULInfo.BMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Only this getter throws on DBNull; IsBMENull lets callers avoid the
                    ' exception entirely.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BME' in table 'ULInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableULInfo.BMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArtBez1Null() As Boolean
            ' True for a cell holding DBNull, whether SetArtBez1Null wrote it or the row arrived
            ' that way. The ArtBez1 getter would throw in either case.
            Return Me.IsNull(Me.tableULInfo.ArtBez1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArtBez1Null()
            ' After this call ArtBez1 is unreadable through the property until a new string is
            ' assigned.
            Me(Me.tableULInfo.ArtBez1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArtBez2Null() As Boolean
            ' Same test as IsArtBez1Null, but on ArtBez2Column.
            Return Me.IsNull(Me.tableULInfo.ArtBez2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArtBez2Null()
            ' Clears only ArtBez2; ArtBez1 keeps its value.
            Me(Me.tableULInfo.ArtBez2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBMENull() As Boolean
            ' Check this before reading BME when the column may be empty.
            Return Me.IsNull(Me.tableULInfo.BMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBMENull()
            ' Writes DBNull into BMEColumn; if that column disallows DBNull, the write fails
            ' instead.
            Me(Me.tableULInfo.BMEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class KOKopfRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Same role as tableULInfo: the typed KOKopf table, cached by the constructor and used for
        ''' both column objects below.
        ''' </summary>
        Private tableKOKopf As KOKopfDataTable
        
        ''' <summary>
        ''' Called with the DataRowBuilder of the owning table; the cast on the next line requires
        ''' that table to be a KOKopfDataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' A mismatched table type fails here with InvalidCastException, before any property
            ' can be used.
            Me.tableKOKopf = CType(Me.Table,KOKopfDataTable)
        End Sub
        
        ''' <summary>
        ''' RefIdKopf is plain text. KOPosRow and REPKopfRow declare a property of the same name,
        ''' but each one reads only the column of its own table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RefIdKopf() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOKopf.RefIdKopfColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' The message names table KOKopf, so it can be told apart from the same-named
                    ' column failing in KOPos or REPKopf.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RefIdKopf' in table 'KOKopf' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOKopf.RefIdKopfColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' AuftragsNr reads and writes its cell as a String, with the same DBNull rule as
        ''' RefIdKopf.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AuftragsNr() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOKopf.AuftragsNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AuftragsNr' in table 'KOKopf' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the value through AuftragsNrColumn of the cached table, which raises that
                ' table's column events.
                Me(Me.tableKOKopf.AuftragsNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRefIdKopfNull() As Boolean
            ' Returns True for DBNull only, so a row can be tested without risking the exception
            ' from RefIdKopf.
            Return Me.IsNull(Me.tableKOKopf.RefIdKopfColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRefIdKopfNull()
            ' The cell stays DBNull until the RefIdKopf setter assigns a string.
            Me(Me.tableKOKopf.RefIdKopfColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAuftragsNrNull() As Boolean
            ' Guard for AuftragsNr: when this is False, the getter returns the stored string.
            Return Me.IsNull(Me.tableKOKopf.AuftragsNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAuftragsNrNull()
            ' Clears AuftragsNr without touching RefIdKopf.
            Me(Me.tableKOKopf.AuftragsNrColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class KOPosRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The typed KOPos table, cached from Me.Table. All fourteen properties below take their
        ''' column objects from it.
        ''' </summary>
        Private tableKOPos As KOPosDataTable
        
        ''' <summary>
        ''' As with the other row classes, only the owning table's DataRowBuilder can create a
        ''' KOPosRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Binds this row's accessors to KOPosDataTable; a wrong table type throws here.
            Me.tableKOPos = CType(Me.Table,KOPosDataTable)
        End Sub
        
        ''' <summary>
        ''' Carries the same column name as KOKopfRow.RefIdKopf, but it reads this row's own KOPos
        ''' cell.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RefIdKopf() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOPos.RefIdKopfColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RefIdKopf' in table 'KOPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOPos.RefIdKopfColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A KOPos row holds both RefIdKopf and RefIdPos, which are two separate reference strings,
        ''' each with its own null test and null write.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RefIdPos() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOPos.RefIdPosColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RefIdPos' in table 'KOPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOPos.RefIdPosColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' PosNr is a String, so ordering rows by it compares text: "10" sorts before "9" unless
        ''' the caller converts the values first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PosNr() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOPos.PosNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PosNr' in table 'KOPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOPos.PosNrColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' ArtikelNr is returned as text, so values that differ only in formatting compare as
        ''' different strings.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ArtikelNr() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOPos.ArtikelNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ArtikelNr' in table 'KOPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOPos.ArtikelNrColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' ArtikelBez1 and ArtikelBez2 are independent cells, each able to be DBNull on its own.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ArtikelBez1() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOPos.ArtikelBez1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ArtikelBez1' in table 'KOPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOPos.ArtikelBez1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ArtikelBez2() As String
            Get
                Try 
                    ' Converts ArtikelBez2Column's cell; DBNull there leads to the
                    ' StrongTypingException below.
                    Return CType(Me(Me.tableKOPos.ArtikelBez2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ArtikelBez2' in table 'KOPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOPos.ArtikelBez2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' SNPflicht is stored and returned as text, not as a Boolean, so its values must be
        ''' compared as strings by the caller.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SNPflicht() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOPos.SNPflichtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SNPflicht' in table 'KOPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOPos.SNPflichtColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Ziel follows the same get, set and null-test pattern as the other KOPos columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ziel() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOPos.ZielColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ziel' in table 'KOPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOPos.ZielColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' SollMenge and IstMenge are separate text cells. Comparing them needs parsing, since as
        ''' strings "9" is greater than "10".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SollMenge() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOPos.SollMengeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SollMenge' in table 'KOPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOPos.SollMengeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IstMenge() As String
            Get
                Try 
                    ' Returns IstMenge exactly as stored; a caller subtracting it from SollMenge
                    ' must parse both values and handle a DBNull in either one.
                    Return CType(Me(Me.tableKOPos.IstMengeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IstMenge' in table 'KOPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOPos.IstMengeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' This BME belongs to KOPos; the ULInfoRow property of the same name reads a different
        ''' table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BME() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOPos.BMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BME' in table 'KOPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOPos.BMEColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Lagerort and Lagerplatz are independent columns with independent null states, so setting
        ''' one does not affect the other.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lagerort() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOPos.LagerortColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lagerort' in table 'KOPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOPos.LagerortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lagerplatz() As String
            Get
                Try 
                    ' Reads LagerplatzColumn of the cached KOPos table; a DBNull cell throws
                    ' below.
                    Return CType(Me(Me.tableKOPos.LagerplatzColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lagerplatz' in table 'KOPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOPos.LagerplatzColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Finished is a String rather than a Boolean, so a check on it compares text and must
        ''' first make sure IsFinishedNull is False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Finished() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOPos.FinishedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Finished' in table 'KOPos' is DBNull.", e)
                End Try
            End Get
            Set
                ' Any string is accepted here; this class does not restrict Finished to particular
                ' values.
                Me(Me.tableKOPos.FinishedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRefIdKopfNull() As Boolean
            ' Lets callers skip rows whose RefIdKopf is DBNull before reading the property.
            Return Me.IsNull(Me.tableKOPos.RefIdKopfColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRefIdKopfNull()
            Me(Me.tableKOPos.RefIdKopfColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRefIdPosNull() As Boolean
            Return Me.IsNull(Me.tableKOPos.RefIdPosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRefIdPosNull()
            ' Clears RefIdPos only; RefIdKopf on the same row is unaffected.
            Me(Me.tableKOPos.RefIdPosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPosNrNull() As Boolean
            Return Me.IsNull(Me.tableKOPos.PosNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPosNrNull()
            Me(Me.tableKOPos.PosNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArtikelNrNull() As Boolean
            ' Guard for ArtikelNr: True means the getter would throw.
            Return Me.IsNull(Me.tableKOPos.ArtikelNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArtikelNrNull()
            Me(Me.tableKOPos.ArtikelNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArtikelBez1Null() As Boolean
            Return Me.IsNull(Me.tableKOPos.ArtikelBez1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArtikelBez1Null()
            Me(Me.tableKOPos.ArtikelBez1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArtikelBez2Null() As Boolean
            Return Me.IsNull(Me.tableKOPos.ArtikelBez2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArtikelBez2Null()
            Me(Me.tableKOPos.ArtikelBez2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSNPflichtNull() As Boolean
            ' Test this before comparing SNPflicht, because reading a DBNull cell throws instead
            ' of returning Nothing.
            Return Me.IsNull(Me.tableKOPos.SNPflichtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSNPflichtNull()
            Me(Me.tableKOPos.SNPflichtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsZielNull() As Boolean
            Return Me.IsNull(Me.tableKOPos.ZielColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetZielNull()
            Me(Me.tableKOPos.ZielColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSollMengeNull() As Boolean
            ' If this is True, the row has no SollMenge, and the getter cannot be used to read it.
            Return Me.IsNull(Me.tableKOPos.SollMengeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSollMengeNull()
            Me(Me.tableKOPos.SollMengeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIstMengeNull() As Boolean
            Return Me.IsNull(Me.tableKOPos.IstMengeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIstMengeNull()
            ' Clearing IstMenge writes DBNull through the indexer, so the change is visible to the
            ' table's column-change handlers.
            Me(Me.tableKOPos.IstMengeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBMENull() As Boolean
            Return Me.IsNull(Me.tableKOPos.BMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBMENull()
            Me(Me.tableKOPos.BMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLagerortNull() As Boolean
            ' Same DBNull test, applied to LagerortColumn.
            Return Me.IsNull(Me.tableKOPos.LagerortColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLagerortNull()
            Me(Me.tableKOPos.LagerortColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLagerplatzNull() As Boolean
            Return Me.IsNull(Me.tableKOPos.LagerplatzColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLagerplatzNull()
            Me(Me.tableKOPos.LagerplatzColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFinishedNull() As Boolean
            ' True when Finished holds DBNull; callers that treat that as not finished must test
            ' it explicitly.
            Return Me.IsNull(Me.tableKOPos.FinishedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFinishedNull()
            ' Resets Finished to DBNull; the Finished getter throws until a new string is stored.
            Me(Me.tableKOPos.FinishedColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class REPKopfRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The typed REPKopf table cached by the constructor; all four properties below resolve
        ''' their columns through it.
        ''' </summary>
        Private tableREPKopf As REPKopfDataTable
        
        ''' <summary>
        ''' Rows come only from the REPKopf table via its DataRowBuilder, since the constructor is
        ''' Friend.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Fails with InvalidCastException if the owning table is not a REPKopfDataTable.
            Me.tableREPKopf = CType(Me.Table,REPKopfDataTable)
        End Sub
        
        ''' <summary>
        ''' RefIdKopf here reads REPKopf's own column, not the same-named column in KOKopf or KOPos.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RefIdKopf() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPKopf.RefIdKopfColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RefIdKopf' in table 'REPKopf' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPKopf.RefIdKopfColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' RepNr is text; the usual DBNull rule applies to it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RepNr() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPKopf.RepNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RepNr' in table 'REPKopf' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPKopf.RepNrColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' KundNr is kept as a String, so leading characters such as zeros are preserved exactly as
        ''' stored.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KundNr() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPKopf.KundNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KundNr' in table 'REPKopf' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPKopf.KundNrColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' KundName is read and written unchanged, with no trimming or case change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KundName() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPKopf.KundNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KundName' in table 'REPKopf' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPKopf.KundNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRefIdKopfNull() As Boolean
            ' True means reading RefIdKopf on this row would throw StrongTypingException.
            Return Me.IsNull(Me.tableREPKopf.RefIdKopfColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRefIdKopfNull()
            Me(Me.tableREPKopf.RefIdKopfColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRepNrNull() As Boolean
            Return Me.IsNull(Me.tableREPKopf.RepNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRepNrNull()
            ' After this call IsRepNrNull returns True.
            Me(Me.tableREPKopf.RepNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKundNrNull() As Boolean
            ' Guard for KundNr before the getter is used.
            Return Me.IsNull(Me.tableREPKopf.KundNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKundNrNull()
            Me(Me.tableREPKopf.KundNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKundNameNull() As Boolean
            Return Me.IsNull(Me.tableREPKopf.KundNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKundNameNull()
            ' Clears KundName only; the other three columns keep their values.
            Me(Me.tableREPKopf.KundNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class REPPosRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Follows the same creation path as the other row classes: only a DataRowBuilder from the
        ''' owning table can construct it, and the constructor stores the typed table for the
        ''' accessor below.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Caches the REPPos table so that RefIdPos can reach RefIdPosColumn without casting on
            ' every call.
            Me.tableREPPos = CType(Me.Table,REPPosDataTable)
        End Sub
        
        ''' <summary>
        ''' Reads and writes RefIdPos of the REPPos table as a String; a DBNull cell makes the
        ''' getter throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RefIdPos() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPPos.RefIdPosColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' The message names table REPPos, which tells this failure apart from the
                    ' RefIdPos columns of RETSubPos and KOPos.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RefIdPos' in table 'REPPos' is DBNull.", e)
                End Try
            End Get
            Set
                ' Overwrites the cell through the indexer, so a previous DBNull is replaced and
                ' the table's column events fire.
                Me(Me.tableREPPos.RefIdPosColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
