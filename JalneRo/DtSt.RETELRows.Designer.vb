Option Strict Off
Option Explicit On

Partial Class DtSt
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ELPosRow
        Inherits Global.System.Data.DataRow
        
        Private tableELPos As ELPosDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRefIdPosNull()
            Me(Me.tableELPos.RefIdPosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPosNrNull() As Boolean
            Return Me.IsNull(Me.tableELPos.PosNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPosNrNull()
            Me(Me.tableELPos.PosNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArtikelNrNull() As Boolean
            Return Me.IsNull(Me.tableELPos.ArtikelNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArtikelNrNull()
            Me(Me.tableELPos.ArtikelNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLiefArtikelNrNull() As Boolean
            Return Me.IsNull(Me.tableELPos.LiefArtikelNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLiefArtikelNrNull()
            Me(Me.tableELPos.LiefArtikelNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArtikelBez1Null() As Boolean
            Return Me.IsNull(Me.tableELPos.ArtikelBez1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArtikelBez1Null()
            Me(Me.tableELPos.ArtikelBez1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArtikelBez2Null() As Boolean
            Return Me.IsNull(Me.tableELPos.ArtikelBez2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArtikelBez2Null()
            Me(Me.tableELPos.ArtikelBez2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSNPflichtNull() As Boolean
            Return Me.IsNull(Me.tableELPos.SNPflichtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSNPflichtNull()
            Me(Me.tableELPos.SNPflichtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEttPflichtNull() As Boolean
            Return Me.IsNull(Me.tableELPos.EttPflichtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEttPflichtNull()
            Me(Me.tableELPos.EttPflichtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAnzEttNull() As Boolean
            Return Me.IsNull(Me.tableELPos.AnzEttColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAnzEttNull()
            Me(Me.tableELPos.AnzEttColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSollMengeNull() As Boolean
            Return Me.IsNull(Me.tableELPos.SollMengeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSollMengeNull()
            Me(Me.tableELPos.SollMengeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIstMengeNull() As Boolean
            Return Me.IsNull(Me.tableELPos.IstMengeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIstMengeNull()
            Me(Me.tableELPos.IstMengeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBMENull() As Boolean
            Return Me.IsNull(Me.tableELPos.BMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBMENull()
            Me(Me.tableELPos.BMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLagerortNull() As Boolean
            Return Me.IsNull(Me.tableELPos.LagerortColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLagerortNull()
            Me(Me.tableELPos.LagerortColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLagerplatzNull() As Boolean
            Return Me.IsNull(Me.tableELPos.LagerplatzColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLagerplatzNull()
            Me(Me.tableELPos.LagerplatzColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFinishedNull() As Boolean
            Return Me.IsNull(Me.tableELPos.FinishedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFinishedNull()
            Me(Me.tableELPos.FinishedColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class ELInfoRow
        Inherits Global.System.Data.DataRow
        
        Private tableELInfo As ELInfoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableELInfo = CType(Me.Table,ELInfoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LO() As String
            Get
                Try 
                    Return CType(Me(Me.tableELInfo.LOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LO' in table 'ELInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableELInfo.LOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LP() As String
            Get
                Try 
                    Return CType(Me(Me.tableELInfo.LPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LP' in table 'ELInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableELInfo.LPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Menge() As String
            Get
                Try 
                    Return CType(Me(Me.tableELInfo.MengeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Menge' in table 'ELInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableELInfo.MengeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BME() As String
            Get
                Try 
                    Return CType(Me(Me.tableELInfo.BMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BME' in table 'ELInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableELInfo.BMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLONull() As Boolean
            Return Me.IsNull(Me.tableELInfo.LOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLONull()
            Me(Me.tableELInfo.LOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLPNull() As Boolean
            Return Me.IsNull(Me.tableELInfo.LPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLPNull()
            Me(Me.tableELInfo.LPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMengeNull() As Boolean
            Return Me.IsNull(Me.tableELInfo.MengeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMengeNull()
            Me(Me.tableELInfo.MengeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBMENull() As Boolean
            Return Me.IsNull(Me.tableELInfo.BMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBMENull()
            Me(Me.tableELInfo.BMEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class RETKopfRow
        Inherits Global.System.Data.DataRow
        
        Private tableRETKopf As RETKopfDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRETKopf = CType(Me.Table,RETKopfDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RefIdKopf() As String
            Get
                Try 
                    Return CType(Me(Me.tableRETKopf.RefIdKopfColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RefIdKopf' in table 'RETKopf' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRETKopf.RefIdKopfColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RetNr() As String
            Get
                Try 
                    Return CType(Me(Me.tableRETKopf.RetNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RetNr' in table 'RETKopf' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRETKopf.RetNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KundNr() As String
            Get
                Try 
                    Return CType(Me(Me.tableRETKopf.KundNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KundNr' in table 'RETKopf' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRETKopf.KundNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KundName() As String
            Get
                Try 
                    Return CType(Me(Me.tableRETKopf.KundNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KundName' in table 'RETKopf' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRETKopf.KundNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRefIdKopfNull() As Boolean
            Return Me.IsNull(Me.tableRETKopf.RefIdKopfColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRefIdKopfNull()
            Me(Me.tableRETKopf.RefIdKopfColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRetNrNull() As Boolean
            Return Me.IsNull(Me.tableRETKopf.RetNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRetNrNull()
            Me(Me.tableRETKopf.RetNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKundNrNull() As Boolean
            Return Me.IsNull(Me.tableRETKopf.KundNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKundNrNull()
            Me(Me.tableRETKopf.KundNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKundNameNull() As Boolean
            Return Me.IsNull(Me.tableRETKopf.KundNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKundNameNull()
            Me(Me.tableRETKopf.KundNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class RETPosRow
        Inherits Global.System.Data.DataRow
        
        Private tableRETPos As RETPosDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRETPos = CType(Me.Table,RETPosDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RefIdPos() As String
            Get
                Try 
                    Return CType(Me(Me.tableRETPos.RefIdPosColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RefIdPos' in table 'RETPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRETPos.RefIdPosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PosNr() As String
            Get
                Try 
                    Return CType(Me(Me.tableRETPos.PosNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PosNr' in table 'RETPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRETPos.PosNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ArtikelNr() As String
            Get
                Try 
                    Return CType(Me(Me.tableRETPos.ArtikelNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ArtikelNr' in table 'RETPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRETPos.ArtikelNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ArtikelBez1() As String
            Get
                Try 
                    Return CType(Me(Me.tableRETPos.ArtikelBez1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ArtikelBez1' in table 'RETPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRETPos.ArtikelBez1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ArtikelBez2() As String
            Get
                Try 
                    Return CType(Me(Me.tableRETPos.ArtikelBez2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ArtikelBez2' in table 'RETPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRETPos.ArtikelBez2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SNPflicht() As String
            Get
                Try 
                    Return CType(Me(Me.tableRETPos.SNPflichtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SNPflicht' in table 'RETPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRETPos.SNPflichtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EttPflicht() As String
            Get
                Try 
                    Return CType(Me(Me.tableRETPos.EttPflichtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EttPflicht' in table 'RETPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRETPos.EttPflichtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AnzEtt() As String
            Get
                Try 
                    Return CType(Me(Me.tableRETPos.AnzEttColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AnzEtt' in table 'RETPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRETPos.AnzEttColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SollMenge() As String
            Get
                Try 
                    Return CType(Me(Me.tableRETPos.SollMengeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SollMenge' in table 'RETPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRETPos.SollMengeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IstMenge() As String
            Get
                Try 
                    Return CType(Me(Me.tableRETPos.IstMengeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IstMenge' in table 'RETPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRETPos.IstMengeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BME() As String
            Get
                Try 
                    Return CType(Me(Me.tableRETPos.BMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BME' in table 'RETPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRETPos.BMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lagerort() As String
            Get
                Try 
                    Return CType(Me(Me.tableRETPos.LagerortColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lagerort' in table 'RETPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRETPos.LagerortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lagerplatz() As String
            Get
                Try 
                    Return CType(Me(Me.tableRETPos.LagerplatzColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lagerplatz' in table 'RETPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRETPos.LagerplatzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Finished() As String
            Get
                Try 
                    Return CType(Me(Me.tableRETPos.FinishedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Finished' in table 'RETPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRETPos.FinishedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRefIdPosNull() As Boolean
            Return Me.IsNull(Me.tableRETPos.RefIdPosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRefIdPosNull()
            Me(Me.tableRETPos.RefIdPosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPosNrNull() As Boolean
            Return Me.IsNull(Me.tableRETPos.PosNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPosNrNull()
            Me(Me.tableRETPos.PosNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArtikelNrNull() As Boolean
            Return Me.IsNull(Me.tableRETPos.ArtikelNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArtikelNrNull()
            Me(Me.tableRETPos.ArtikelNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArtikelBez1Null() As Boolean
            Return Me.IsNull(Me.tableRETPos.ArtikelBez1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArtikelBez1Null()
            Me(Me.tableRETPos.ArtikelBez1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArtikelBez2Null() As Boolean
            Return Me.IsNull(Me.tableRETPos.ArtikelBez2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArtikelBez2Null()
            Me(Me.tableRETPos.ArtikelBez2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSNPflichtNull() As Boolean
            Return Me.IsNull(Me.tableRETPos.SNPflichtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSNPflichtNull()
            Me(Me.tableRETPos.SNPflichtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEttPflichtNull() As Boolean
            Return Me.IsNull(Me.tableRETPos.EttPflichtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEttPflichtNull()
            Me(Me.tableRETPos.EttPflichtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAnzEttNull() As Boolean
            Return Me.IsNull(Me.tableRETPos.AnzEttColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAnzEttNull()
            Me(Me.tableRETPos.AnzEttColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSollMengeNull() As Boolean
            Return Me.IsNull(Me.tableRETPos.SollMengeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSollMengeNull()
            Me(Me.tableRETPos.SollMengeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIstMengeNull() As Boolean
            Return Me.IsNull(Me.tableRETPos.IstMengeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIstMengeNull()
            Me(Me.tableRETPos.IstMengeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBMENull() As Boolean
            Return Me.IsNull(Me.tableRETPos.BMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBMENull()
            Me(Me.tableRETPos.BMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLagerortNull() As Boolean
            Return Me.IsNull(Me.tableRETPos.LagerortColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLagerortNull()
            Me(Me.tableRETPos.LagerortColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLagerplatzNull() As Boolean
            Return Me.IsNull(Me.tableRETPos.LagerplatzColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLagerplatzNull()
            Me(Me.tableRETPos.LagerplatzColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFinishedNull() As Boolean
            Return Me.IsNull(Me.tableRETPos.FinishedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFinishedNull()
            Me(Me.tableRETPos.FinishedColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class RETSubPosRow
        Inherits Global.System.Data.DataRow
        
        Private tableRETSubPos As RETSubPosDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRETSubPos = CType(Me.Table,RETSubPosDataTable)
        End Sub
        
    End Class
    
End Class
