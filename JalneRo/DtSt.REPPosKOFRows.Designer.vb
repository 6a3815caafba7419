Partial Class DtSt
    Inherits Global.System.Data.DataSet
    
    Partial Public Class REPPosRow
        Inherits Global.System.Data.DataRow
        
        Private tableREPPos As REPPosDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PosNr() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPPos.PosNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PosNr' in table 'REPPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPPos.PosNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ArtikelNr() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPPos.ArtikelNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ArtikelNr' in table 'REPPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPPos.ArtikelNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ArtikelBez1() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPPos.ArtikelBez1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ArtikelBez1' in table 'REPPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPPos.ArtikelBez1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ArtikelBez2() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPPos.ArtikelBez2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ArtikelBez2' in table 'REPPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPPos.ArtikelBez2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SNPflicht() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPPos.SNPflichtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SNPflicht' in table 'REPPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPPos.SNPflichtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EttPflicht() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPPos.EttPflichtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EttPflicht' in table 'REPPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPPos.EttPflichtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AnzEtt() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPPos.AnzEttColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AnzEtt' in table 'REPPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPPos.AnzEttColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SollMenge() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPPos.SollMengeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SollMenge' in table 'REPPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPPos.SollMengeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IstMenge() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPPos.IstMengeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IstMenge' in table 'REPPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPPos.IstMengeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BME() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPPos.BMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BME' in table 'REPPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPPos.BMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lagerort() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPPos.LagerortColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lagerort' in table 'REPPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPPos.LagerortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lagerplatz() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPPos.LagerplatzColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lagerplatz' in table 'REPPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPPos.LagerplatzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Finished() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPPos.FinishedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Finished' in table 'REPPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPPos.FinishedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRefIdPosNull() As Boolean
            Return Me.IsNull(Me.tableREPPos.RefIdPosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRefIdPosNull()
            Me(Me.tableREPPos.RefIdPosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPosNrNull() As Boolean
            Return Me.IsNull(Me.tableREPPos.PosNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPosNrNull()
            Me(Me.tableREPPos.PosNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArtikelNrNull() As Boolean
            Return Me.IsNull(Me.tableREPPos.ArtikelNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArtikelNrNull()
            Me(Me.tableREPPos.ArtikelNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArtikelBez1Null() As Boolean
            Return Me.IsNull(Me.tableREPPos.ArtikelBez1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArtikelBez1Null()
            Me(Me.tableREPPos.ArtikelBez1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArtikelBez2Null() As Boolean
            Return Me.IsNull(Me.tableREPPos.ArtikelBez2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArtikelBez2Null()
            Me(Me.tableREPPos.ArtikelBez2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSNPflichtNull() As Boolean
            Return Me.IsNull(Me.tableREPPos.SNPflichtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSNPflichtNull()
            Me(Me.tableREPPos.SNPflichtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEttPflichtNull() As Boolean
            Return Me.IsNull(Me.tableREPPos.EttPflichtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEttPflichtNull()
            Me(Me.tableREPPos.EttPflichtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAnzEttNull() As Boolean
            Return Me.IsNull(Me.tableREPPos.AnzEttColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAnzEttNull()
            Me(Me.tableREPPos.AnzEttColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSollMengeNull() As Boolean
            Return Me.IsNull(Me.tableREPPos.SollMengeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSollMengeNull()
            Me(Me.tableREPPos.SollMengeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIstMengeNull() As Boolean
            Return Me.IsNull(Me.tableREPPos.IstMengeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIstMengeNull()
            Me(Me.tableREPPos.IstMengeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBMENull() As Boolean
            Return Me.IsNull(Me.tableREPPos.BMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBMENull()
            Me(Me.tableREPPos.BMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLagerortNull() As Boolean
            Return Me.IsNull(Me.tableREPPos.LagerortColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLagerortNull()
            Me(Me.tableREPPos.LagerortColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLagerplatzNull() As Boolean
            Return Me.IsNull(Me.tableREPPos.LagerplatzColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLagerplatzNull()
            Me(Me.tableREPPos.LagerplatzColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFinishedNull() As Boolean
            Return Me.IsNull(Me.tableREPPos.FinishedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFinishedNull()
            Me(Me.tableREPPos.FinishedColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class KOFKopfRow
        Inherits Global.System.Data.DataRow
        
        Private tableKOFKopf As KOFKopfDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableKOFKopf = CType(Me.Table,KOFKopfDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RefIdKopf() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOFKopf.RefIdKopfColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RefIdKopf' in table 'KOFKopf' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOFKopf.RefIdKopfColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AuftragsNr() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOFKopf.AuftragsNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AuftragsNr' in table 'KOFKopf' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOFKopf.AuftragsNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRefIdKopfNull() As Boolean
            Return Me.IsNull(Me.tableKOFKopf.RefIdKopfColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRefIdKopfNull()
            Me(Me.tableKOFKopf.RefIdKopfColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAuftragsNrNull() As Boolean
            Return Me.IsNull(Me.tableKOFKopf.AuftragsNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAuftragsNrNull()
            Me(Me.tableKOFKopf.AuftragsNrColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class KOFPosRow
        Inherits Global.System.Data.DataRow
        
        Private tableKOFPos As KOFPosDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableKOFPos = CType(Me.Table,KOFPosDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RefIdPos() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOFPos.RefIdPosColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RefIdPos' in table 'KOFPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOFPos.RefIdPosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PosNr() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOFPos.PosNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PosNr' in table 'KOFPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOFPos.PosNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ArtikelNr() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOFPos.ArtikelNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ArtikelNr' in table 'KOFPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOFPos.ArtikelNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ArtikelBez1() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOFPos.ArtikelBez1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ArtikelBez1' in table 'KOFPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOFPos.ArtikelBez1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ArtikelBez2() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOFPos.ArtikelBez2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ArtikelBez2' in table 'KOFPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOFPos.ArtikelBez2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SollMenge() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOFPos.SollMengeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SollMenge' in table 'KOFPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOFPos.SollMengeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BME() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOFPos.BMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BME' in table 'KOFPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOFPos.BMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SNPflicht() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOFPos.SNPflichtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SNPflicht' in table 'KOFPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOFPos.SNPflichtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRefIdPosNull() As Boolean
            Return Me.IsNull(Me.tableKOFPos.RefIdPosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRefIdPosNull()
            Me(Me.tableKOFPos.RefIdPosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPosNrNull() As Boolean
            Return Me.IsNull(Me.tableKOFPos.PosNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPosNrNull()
            Me(Me.tableKOFPos.PosNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArtikelNrNull() As Boolean
            Return Me.IsNull(Me.tableKOFPos.ArtikelNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArtikelNrNull()
            Me(Me.tableKOFPos.ArtikelNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArtikelBez1Null() As Boolean
            Return Me.IsNull(Me.tableKOFPos.ArtikelBez1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArtikelBez1Null()
            Me(Me.tableKOFPos.ArtikelBez1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArtikelBez2Null() As Boolean
            Return Me.IsNull(Me.tableKOFPos.ArtikelBez2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArtikelBez2Null()
            Me(Me.tableKOFPos.ArtikelBez2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSollMengeNull() As Boolean
            Return Me.IsNull(Me.tableKOFPos.SollMengeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSollMengeNull()
            Me(Me.tableKOFPos.SollMengeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBMENull() As Boolean
            Return Me.IsNull(Me.tableKOFPos.BMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBMENull()
            Me(Me.tableKOFPos.BMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSNPflichtNull() As Boolean
            Return Me.IsNull(Me.tableKOFPos.SNPflichtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSNPflichtNull()
            Me(Me.tableKOFPos.SNPflichtColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class KOFBomRow
        Inherits Global.System.Data.DataRow
        
        Private tableKOFBom As KOFBomDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableKOFBom = CType(Me.Table,KOFBomDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RefIdPosHaupt() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOFBom.RefIdPosHauptColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RefIdPosHaupt' in table 'KOFBom' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOFBom.RefIdPosHauptColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RefIdPosKomp() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOFBom.RefIdPosKompColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RefIdPosKomp' in table 'KOFBom' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOFBom.RefIdPosKompColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SnNrHaput() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOFBom.SnNrHaputColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SnNrHaput' in table 'KOFBom' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOFBom.SnNrHaputColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SnNrKomp() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOFBom.SnNrKompColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SnNrKomp' in table 'KOFBom' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOFBom.SnNrKompColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRefIdPosHauptNull() As Boolean
            Return Me.IsNull(Me.tableKOFBom.RefIdPosHauptColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRefIdPosHauptNull()
            Me(Me.tableKOFBom.RefIdPosHauptColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRefIdPosKompNull() As Boolean
            Return Me.IsNull(Me.tableKOFBom.RefIdPosKompColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRefIdPosKompNull()
            Me(Me.tableKOFBom.RefIdPosKompColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSnNrHaputNull() As Boolean
            Return Me.IsNull(Me.tableKOFBom.SnNrHaputColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSnNrHaputNull()
            Me(Me.tableKOFBom.SnNrHaputColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSnNrKompNull() As Boolean
            Return Me.IsNull(Me.tableKOFBom.SnNrKompColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSnNrKompNull()
            Me(Me.tableKOFBom.SnNrKompColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class KOFDefRow
        Inherits Global.System.Data.DataRow
        
        Private tableKOFDef As KOFDefDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableKOFDef = CType(Me.Table,KOFDefDataTable)
        End Sub
        
    End Class
    
End Class
