' Gives typed, per-column access to rows of the DtSt dataset and defines the argument objects that
' report changes to its rows. Each row class wraps a System.Data.DataRow: its getters read a
' column through the row's own typed table and convert the value to String, its setters write
' through the same column object, and paired IsXNull and SetXNull methods test for or store
' DBNull. A DBNull cell cannot be read as a String, so callers must check IsXNull before reading a
' column that may be empty. The event argument classes only capture a row and the DataRowAction
' that happened to it, and both stay fixed once the object is built.
Option Strict Off
Option Explicit On

Imports System.Data


Partial Class DtSt
    Inherits System.Data.DataSet

    Partial Public Class ENTInfoRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' ENTInfoRow reaches every column through tableENTInfo, its typed reference to the owning
        ''' table, so the accessors below never look a column up by name. ArtBez1 reads and writes
        ''' the ArtBez1 column of this row as a String. The attribute marks the member as non-user
        ''' code, so the debugger steps over it by default.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ArtBez1() As String
            Get
                ' A DBNull cell makes the String conversion throw InvalidCastException. The Catch
                ' turns that into a StrongTypingException that names the column and table and
                ' keeps the original exception as its inner exception. Example: after
                ' SetArtBez1Null, reading ArtBez1 throws, while IsArtBez1Null returns True.
                Try
                    Return CType(Me(Me.tableENTInfo.ArtBez1Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'ArtBez1' in table 'ENTInfo' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' The write follows the normal DataRow rules: the table's column-change events
                ' fire, and between BeginEdit and EndEdit the value is held as the proposed
                ' version. A read-only column rejects the write with ReadOnlyException.
                Me(Me.tableENTInfo.ArtBez1Column) = value
            End Set
        End Property

        ''' <summary>
        ''' ArtBez2 works like ArtBez1 but on its own column. The two cells are independent, so one
        ''' can be DBNull while the other holds text.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ArtBez2() As String
            Get
                ' Only InvalidCastException is translated here. Any other exception from the
                ' indexer passes through unchanged, for example DeletedRowInaccessibleException
                ' when the row has been deleted.
                Try
                    Return CType(Me(Me.tableENTInfo.ArtBez2Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'ArtBez2' in table 'ENTInfo' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Storing any String that is not Nothing replaces whatever the cell held, DBNull
                ' included, so IsArtBez2Null returns False afterwards.
                Me(Me.tableENTInfo.ArtBez2Column) = value
            End Set
        End Property

        ''' <summary>
        ''' IsArtBez1Null is the guard to call before the ArtBez1 getter. DataRow.IsNull tests the
        ''' cell for DBNull without attempting any String conversion, so this check cannot raise
        ''' StrongTypingException.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsArtBez1Null() As Boolean
            Return Me.IsNull(Me.tableENTInfo.ArtBez1Column)
        End Function

        ''' <summary>
        ''' System.Convert.DBNull is the same value as DBNull.Value, which is how a DataRow marks an
        ''' empty cell. If the column does not allow nulls, this assignment throws
        ''' NoNullAllowedException.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetArtBez1Null()
            Me(Me.tableENTInfo.ArtBez1Column) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' This is the same DBNull test as IsArtBez1Null, applied to ArtBez2, so each column must
        ''' be checked on its own.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsArtBez2Null() As Boolean
            Return Me.IsNull(Me.tableENTInfo.ArtBez2Column)
        End Function

        ''' <summary>
        ''' Clearing ArtBez2 leaves ArtBez1 untouched. After this call, reading ArtBez2 throws
        ''' StrongTypingException until a String is assigned again.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetArtBez2Null()
            Me(Me.tableENTInfo.ArtBez2Column) = System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class IVKopfRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Typed reference to the owning IVKopfDataTable. The constructor sets it once, so each
        ''' accessor reaches column objects such as RefIdKopfColumn without casting Me.Table again.
        ''' </summary>
        Private tableIVKopf As IVKopfDataTable

        ''' <summary>
        ''' A row can only be built from a DataRowBuilder, which the DataTable machinery supplies
        ''' when it creates a row, for example through NewRow. For that reason the constructor is
        ''' Friend rather than Public.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' This line must follow MyBase.New, because the base constructor binds the row to its
            ' table and only then does Me.Table return that table. The cast throws
            ' InvalidCastException if the table is not an IVKopfDataTable.
            Me.tableIVKopf = CType(Me.Table, IVKopfDataTable)
        End Sub

        ''' <summary>
        ''' RefIdKopf reads and writes the RefIdKopf column as a String. Like every getter in this
        ''' class, it throws when the cell is DBNull, so check IsRefIdKopfNull first when the value
        ''' may be missing.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property RefIdKopf() As String
            Get
                ' Worked case: a freshly created IVKopfRow whose column has no default value holds
                ' DBNull here. The conversion therefore fails, and the caller receives a
                ' StrongTypingException rather than Nothing.
                Try
                    Return CType(Me(Me.tableIVKopf.RefIdKopfColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'RefIdKopf' in table 'IVKopf' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIVKopf.RefIdKopfColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' LO follows the same get and set pattern on the LO column of the IVKopf table.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property LO() As String
            Get
                Try
                    Return CType(Me(Me.tableIVKopf.LOColumn), String)
                Catch e As InvalidCastException
                    ' The message text is fixed, so it names the column even when the inner
                    ' exception carries the detail.
                    Throw New StrongTypingException("The value for column 'LO' in table 'IVKopf' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIVKopf.LOColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' InvList reads and writes the InvList column as a String, with the same DBNull rule as
        ''' RefIdKopf and LO.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property InvList() As String
            Get
                Try
                    Return CType(Me(Me.tableIVKopf.InvListColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'InvList' in table 'IVKopf' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIVKopf.InvListColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' IsRefIdKopfNull returns True only when the cell holds DBNull. A stored String of any
        ''' content, empty included, gives False.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsRefIdKopfNull() As Boolean
            Return Me.IsNull(Me.tableIVKopf.RefIdKopfColumn)
        End Function

        ''' <summary>
        ''' This stores DBNull in RefIdKopf, which returns the cell to the state that
        ''' IsRefIdKopfNull reports as True.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetRefIdKopfNull()
            Me(Me.tableIVKopf.RefIdKopfColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' IsLONull guards the LO getter in the same way that IsRefIdKopfNull guards RefIdKopf.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLONull() As Boolean
            Return Me.IsNull(Me.tableIVKopf.LOColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLONull()
            Me(Me.tableIVKopf.LOColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' IsInvListNull and SetInvListNull together are the only way to test or store an empty
        ''' InvList cell without catching exceptions.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsInvListNull() As Boolean
            Return Me.IsNull(Me.tableIVKopf.InvListColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetInvListNull()
            Me(Me.tableIVKopf.InvListColumn) = System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class IVPosRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Typed reference to the owning IVPosDataTable. The constructor sets it, and all ten
        ''' column accessors below read their column objects from it.
        ''' </summary>
        Private tableIVPos As IVPosDataTable

        ''' <summary>
        ''' Like the IVKopfRow constructor, this one receives its builder from the table, which is
        ''' why it is Friend.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The cast depends on MyBase.New having already attached the row to its table. If the
            ' table is not an IVPosDataTable, construction fails with InvalidCastException.
            Me.tableIVPos = CType(Me.Table, IVPosDataTable)
        End Sub

        ''' <summary>
        ''' RefIdPos reads and writes the RefIdPos column of IVPos as a String. Reading it while the
        ''' cell is DBNull throws StrongTypingException.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property RefIdPos() As String
            Get
                Try
                    Return CType(Me(Me.tableIVPos.RefIdPosColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'RefIdPos' in table 'IVPos' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIVPos.RefIdPosColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' ArtikelNr is stored and returned as a String, so any formatting inside the value is kept
        ''' exactly as written.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ArtikelNr() As String
            Get
                Try
                    Return CType(Me(Me.tableIVPos.ArtikelNrColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'ArtikelNr' in table 'IVPos' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIVPos.ArtikelNrColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' ArtikelText1 and ArtikelText2 are separate columns, each with its own null test and null
        ''' setter further down.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ArtikelText1() As String
            Get
                Try
                    Return CType(Me(Me.tableIVPos.ArtikelText1Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'ArtikelText1' in table 'IVPos' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIVPos.ArtikelText1Column) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ArtikelText2() As String
            Get
                Try
                    Return CType(Me(Me.tableIVPos.ArtikelText2Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'ArtikelText2' in table 'IVPos' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIVPos.ArtikelText2Column) = value
            End Set
        End Property

        ''' <summary>
        ''' SollMenge is exposed as a String, so callers that need a number must parse it
        ''' themselves. A DBNull cell throws on read instead of yielding zero.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SollMenge() As String
            Get
                Try
                    Return CType(Me(Me.tableIVPos.SollMengeColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'SollMenge' in table 'IVPos' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIVPos.SollMengeColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' BME here belongs to the IVPos table and is read through tableIVPos. It shares no storage
        ''' with the BME property of IVInfoRow.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BME() As String
            Get
                Try
                    Return CType(Me(Me.tableIVPos.BMEColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'BME' in table 'IVPos' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIVPos.BMEColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Pos reads and writes the Pos column as a String. Any ordering or numeric meaning has to
        ''' be derived by the caller.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Pos() As String
            Get
                Try
                    Return CType(Me(Me.tableIVPos.PosColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Pos' in table 'IVPos' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIVPos.PosColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' LP follows the same String get and set pattern on the LP column of IVPos.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property LP() As String
            Get
                Try
                    Return CType(Me(Me.tableIVPos.LPColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'LP' in table 'IVPos' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIVPos.LPColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Finished is a String accessor, not a Boolean. Whatever text is stored is returned
        ''' unchanged, and DBNull throws on read.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Finished() As String
            Get
                Try
                    Return CType(Me(Me.tableIVPos.FinishedColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Finished' in table 'IVPos' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIVPos.FinishedColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' IsNew is also a String accessor. Its null test is named IsIsNewNull because the
        ''' Is...Null pattern is applied to the column name IsNew.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property IsNew() As String
            Get
                Try
                    Return CType(Me(Me.tableIVPos.IsNewColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'IsNew' in table 'IVPos' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIVPos.IsNewColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' IsRefIdPosNull tests the RefIdPos cell for DBNull without converting it, so it is safe
        ''' to call before reading RefIdPos.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsRefIdPosNull() As Boolean
            Return Me.IsNull(Me.tableIVPos.RefIdPosColumn)
        End Function

        ''' <summary>
        ''' This stores DBNull in RefIdPos and throws NoNullAllowedException if the column disallows
        ''' nulls.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetRefIdPosNull()
            Me(Me.tableIVPos.RefIdPosColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsArtikelNrNull() As Boolean
            Return Me.IsNull(Me.tableIVPos.ArtikelNrColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetArtikelNrNull()
            Me(Me.tableIVPos.ArtikelNrColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsArtikelText1Null() As Boolean
            Return Me.IsNull(Me.tableIVPos.ArtikelText1Column)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetArtikelText1Null()
            Me(Me.tableIVPos.ArtikelText1Column) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsArtikelText2Null() As Boolean
            Return Me.IsNull(Me.tableIVPos.ArtikelText2Column)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetArtikelText2Null()
            Me(Me.tableIVPos.ArtikelText2Column) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Check IsSollMengeNull before parsing SollMenge. Example: after SetSollMengeNull this
        ''' returns True, and after assigning SollMenge = "5" it returns False.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSollMengeNull() As Boolean
            Return Me.IsNull(Me.tableIVPos.SollMengeColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSollMengeNull()
            Me(Me.tableIVPos.SollMengeColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsBMENull() As Boolean
            Return Me.IsNull(Me.tableIVPos.BMEColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetBMENull()
            Me(Me.tableIVPos.BMEColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' IsPosNull guards the Pos getter. Both the test and the getter read through the same
        ''' cached PosColumn.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPosNull() As Boolean
            Return Me.IsNull(Me.tableIVPos.PosColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPosNull()
            Me(Me.tableIVPos.PosColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLPNull() As Boolean
            Return Me.IsNull(Me.tableIVPos.LPColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLPNull()
            Me(Me.tableIVPos.LPColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' IsFinishedNull tells an unset Finished cell apart from one that holds text. The getter
        ''' alone cannot do this without throwing.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFinishedNull() As Boolean
            Return Me.IsNull(Me.tableIVPos.FinishedColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFinishedNull()
            Me(Me.tableIVPos.FinishedColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The doubled prefix is not a typo. This is the null test for the IsNew column, not a test
        ''' on the row's own state.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsIsNewNull() As Boolean
            Return Me.IsNull(Me.tableIVPos.IsNewColumn)
        End Function

        ''' <summary>
        ''' This clears only the IsNew column. The row's RowState is a separate DataRow property and
        ''' is not set by this call.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetIsNewNull()
            Me(Me.tableIVPos.IsNewColumn) = System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class IVInfoRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Typed reference to the owning IVInfoDataTable, cached by the constructor for the three
        ''' column accessors.
        ''' </summary>
        Private tableIVInfo As IVInfoDataTable

        ''' <summary>
        ''' As with the other row classes, only the table machinery can supply the builder, so this
        ''' constructor is Friend.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Me.Table is valid only after MyBase.New has run. The cast fails if the row belongs
            ' to a different table type.
            Me.tableIVInfo = CType(Me.Table, IVInfoDataTable)
        End Sub

        ''' <summary>
        ''' These column names match those of ENTInfoRow, but the accessors read the IVInfo table
        ''' through tableIVInfo, so the two row types never share values.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ArtBez1() As String
            Get
                Try
                    Return CType(Me(Me.tableIVInfo.ArtBez1Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'ArtBez1' in table 'IVInfo' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIVInfo.ArtBez1Column) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ArtBez2() As String
            Get
                Try
                    Return CType(Me(Me.tableIVInfo.ArtBez2Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'ArtBez2' in table 'IVInfo' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIVInfo.ArtBez2Column) = value
            End Set
        End Property

        ''' <summary>
        ''' BME in IVInfo is a String column with the same DBNull rule as every other accessor in
        ''' this file.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BME() As String
            Get
                Try
                    Return CType(Me(Me.tableIVInfo.BMEColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'BME' in table 'IVInfo' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableIVInfo.BMEColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' IsArtBez1Null looks only at this row's IVInfo cell. It says nothing about any ENTInfo
        ''' row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsArtBez1Null() As Boolean
            Return Me.IsNull(Me.tableIVInfo.ArtBez1Column)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetArtBez1Null()
            Me(Me.tableIVInfo.ArtBez1Column) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsArtBez2Null() As Boolean
            Return Me.IsNull(Me.tableIVInfo.ArtBez2Column)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetArtBez2Null()
            Me(Me.tableIVInfo.ArtBez2Column) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' IsBMENull guards the IVInfo BME getter, and SetBMENull below resets that same cell to
        ''' DBNull.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsBMENull() As Boolean
            Return Me.IsNull(Me.tableIVInfo.BMEColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetBMENull()
            Me(Me.tableIVInfo.BMEColumn) = System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class ValuesRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' The row the event refers to. It is held by reference, so reading it later shows the
        ''' row's current state, not a snapshot taken when the event was created.
        ''' </summary>
        Private eventRow As ValuesRow

        ''' <summary>
        ''' What happened to the row, as a DataRowAction value such as Add, Change or Delete. It is
        ''' stored exactly as passed, with no check.
        ''' </summary>
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Both values are fixed here and the class has no setters, so handlers that share one
        ''' argument object all see the same row and action. Passing Nothing for row is accepted,
        ''' and Row then returns Nothing.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As ValuesRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' When Action is Delete, the row may already be deleted. Reading its columns through the
        ''' typed getters then throws DeletedRowInaccessibleException.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As ValuesRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Handlers can branch on this value. For example, Commit and Rollback report the outcome
        ''' of AcceptChanges or RejectChanges rather than a change to the data.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class MenuRightsRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' Same row-and-action pairing as ValuesRowChangeEvent, typed as MenuRightsRow so handlers
        ''' can use its members without a cast.
        ''' </summary>
        Private eventRow As MenuRightsRow

        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' The constructor does not validate its arguments. Whoever raises the event decides which
        ''' row and action are reported.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As MenuRightsRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As MenuRightsRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class LogRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' Holds the LogRow that changed. Like every Row property here, it refers to the live row
        ''' object.
        ''' </summary>
        Private eventRow As LogRow

        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Both fields are assigned once, so the pair can be passed to several handlers without
        ''' being altered.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As LogRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As LogRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class ELKopfRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' Holds the changed ELKopfRow, typed for direct access to that row class.
        ''' </summary>
        Private eventRow As ELKopfRow

        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Captures the ELKopfRow and its DataRowAction together, so a handler receives both in one
        ''' argument.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As ELKopfRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As ELKopfRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class ELPosRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' Holds the changed ELPosRow. Its Action has the same meaning as in the other argument
        ''' classes.
        ''' </summary>
        Private eventRow As ELPosRow

        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' No copy of the row is made. Later edits to the row are visible through Row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As ELPosRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As ELPosRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class ELInfoRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' Holds the changed ELInfoRow together with its DataRowAction.
        ''' </summary>
        Private eventRow As ELInfoRow

        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' The constructor only stores its arguments and leaves any check on a Nothing row to the
        ''' handlers.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As ELInfoRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As ELInfoRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class RETKopfRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' Holds the changed RETKopfRow, typed so that handlers need no cast from DataRow.
        ''' </summary>
        Private eventRow As RETKopfRow

        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' The row and action are stored once and exposed read-only through Row and Action.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As RETKopfRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As RETKopfRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class RETPosRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' Holds the changed RETPosRow together with the action applied to it.
        ''' </summary>
        Private eventRow As RETPosRow

        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Same structure as the other argument classes: one row field, one action field, both set
        ''' only here.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As RETPosRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As RETPosRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class RETSubPosRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' Holds the changed RETSubPosRow. Row returns it exactly as it was passed to the
        ''' constructor.
        ''' </summary>
        Private eventRow As RETSubPosRow

        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' A handler that receives Delete should not read columns from this row unless it knows the
        ''' row is still accessible.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As RETSubPosRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As RETSubPosRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class ULInfoRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' Holds the changed ULInfoRow together with its DataRowAction.
        ''' </summary>
        Private eventRow As ULInfoRow

        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Stores the row reference and the action unchanged. Neither can be replaced after
        ''' construction.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As ULInfoRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As ULInfoRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class KOKopfRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' Holds the changed KOKopfRow, typed so that its accessors can be called directly.
        ''' </summary>
        Private eventRow As KOKopfRow

        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Captures the KOKopfRow and its action for handlers of that table's row events.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As KOKopfRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As KOKopfRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class KOPosRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' Holds the changed KOPosRow together with the action applied to it.
        ''' </summary>
        Private eventRow As KOPosRow

        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Assignment only, with no validation, so a Nothing row is passed through to Row
        ''' unchanged.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As KOPosRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As KOPosRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class REPKopfRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' Holds the changed REPKopfRow and exposes it through the read-only Row property.
        ''' </summary>
        Private eventRow As REPKopfRow

        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' The pair is fixed here, so every handler reading this argument sees the same REPKopfRow
        ''' and action.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As REPKopfRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As REPKopfRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class REPPosRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' Holds the changed REPPosRow together with its DataRowAction.
        ''' </summary>
        Private eventRow As REPPosRow

        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Stores the row reference and the action, with the same read-only exposure as the other
        ''' classes.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As REPPosRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As REPPosRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class KOFKopfRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' Holds the changed KOFKopfRow, typed for access without a cast.
        ''' </summary>
        Private eventRow As KOFKopfRow

        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Captures the KOFKopfRow and its action once. There is no way to change either later.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As KOFKopfRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As KOFKopfRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class KOFPosRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' Holds the changed KOFPosRow together with the action applied to it.
        ''' </summary>
        Private eventRow As KOFPosRow

        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Only assigns the two fields. Any check for a Nothing row or for a particular action is
        ''' left to handlers.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As KOFPosRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As KOFPosRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class KOFBomRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' Holds the changed KOFBomRow. Row refers to the live row, not a copy.
        ''' </summary>
        Private eventRow As KOFBomRow

        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Last of the argument classes, built the same way: the row and action are set once here
        ''' and read back through Row and Action.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As KOFBomRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As KOFBomRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Action carries the DataRowAction exactly as given to the constructor, so its meaning
        ''' depends entirely on the code that raised the event.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

End Class
