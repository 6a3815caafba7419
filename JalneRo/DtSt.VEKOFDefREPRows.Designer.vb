Partial Friend Class DtSt
    Inherits Global.System.Data.DataSet
    
    Partial Public Class KOFDefRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RefIdPos() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOFDef.RefIdPosColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RefIdPos' in table 'KOFDef' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOFDef.RefIdPosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SnNr() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOFDef.SnNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SnNr' in table 'KOFDef' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOFDef.SnNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LagerOrt() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOFDef.LagerOrtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LagerOrt' in table 'KOFDef' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOFDef.LagerOrtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LagerPlatz() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOFDef.LagerPlatzColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LagerPlatz' in table 'KOFDef' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOFDef.LagerPlatzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Defekt() As String
            Get
                Try 
                    Return CType(Me(Me.tableKOFDef.DefektColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Defekt' in table 'KOFDef' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableKOFDef.DefektColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRefIdPosNull() As Boolean
            Return Me.IsNull(Me.tableKOFDef.RefIdPosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRefIdPosNull()
            Me(Me.tableKOFDef.RefIdPosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSnNrNull() As Boolean
            Return Me.IsNull(Me.tableKOFDef.SnNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSnNrNull()
            Me(Me.tableKOFDef.SnNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLagerOrtNull() As Boolean
            Return Me.IsNull(Me.tableKOFDef.LagerOrtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLagerOrtNull()
            Me(Me.tableKOFDef.LagerOrtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLagerPlatzNull() As Boolean
            Return Me.IsNull(Me.tableKOFDef.LagerPlatzColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLagerPlatzNull()
            Me(Me.tableKOFDef.LagerPlatzColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDefektNull() As Boolean
            Return Me.IsNull(Me.tableKOFDef.DefektColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDefektNull()
            Me(Me.tableKOFDef.DefektColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class VEKopfRow
        Inherits Global.System.Data.DataRow
        
        Private tableVEKopf As VEKopfDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVEKopf = CType(Me.Table,VEKopfDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RefIdKopf() As String
            Get
                Try 
                    Return CType(Me(Me.tableVEKopf.RefIdKopfColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RefIdKopf' in table 'VEKopf' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVEKopf.RefIdKopfColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AuftragsNr() As String
            Get
                Try 
                    Return CType(Me(Me.tableVEKopf.AuftragsNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AuftragsNr' in table 'VEKopf' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVEKopf.AuftragsNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Empfanger() As String
            Get
                Try 
                    Return CType(Me(Me.tableVEKopf.EmpfangerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Empfanger' in table 'VEKopf' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVEKopf.EmpfangerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Versandart() As String
            Get
                Try 
                    Return CType(Me(Me.tableVEKopf.VersandartColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Versandart' in table 'VEKopf' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVEKopf.VersandartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRefIdKopfNull() As Boolean
            Return Me.IsNull(Me.tableVEKopf.RefIdKopfColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRefIdKopfNull()
            Me(Me.tableVEKopf.RefIdKopfColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAuftragsNrNull() As Boolean
            Return Me.IsNull(Me.tableVEKopf.AuftragsNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAuftragsNrNull()
            Me(Me.tableVEKopf.AuftragsNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmpfangerNull() As Boolean
            Return Me.IsNull(Me.tableVEKopf.EmpfangerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmpfangerNull()
            Me(Me.tableVEKopf.EmpfangerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVersandartNull() As Boolean
            Return Me.IsNull(Me.tableVEKopf.VersandartColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVersandartNull()
            Me(Me.tableVEKopf.VersandartColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class VEPosRow
        Inherits Global.System.Data.DataRow
        
        Private tableVEPos As VEPosDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVEPos = CType(Me.Table,VEPosDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RefIdPos() As String
            Get
                Try 
                    Return CType(Me(Me.tableVEPos.RefIdPosColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RefIdPos' in table 'VEPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVEPos.RefIdPosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PosNr() As String
            Get
                Try 
                    Return CType(Me(Me.tableVEPos.PosNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PosNr' in table 'VEPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVEPos.PosNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ArtikelNr() As String
            Get
                Try 
                    Return CType(Me(Me.tableVEPos.ArtikelNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ArtikelNr' in table 'VEPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVEPos.ArtikelNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ArtikelBez1() As String
            Get
                Try 
                    Return CType(Me(Me.tableVEPos.ArtikelBez1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ArtikelBez1' in table 'VEPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVEPos.ArtikelBez1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ArtikelBez2() As String
            Get
                Try 
                    Return CType(Me(Me.tableVEPos.ArtikelBez2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ArtikelBez2' in table 'VEPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVEPos.ArtikelBez2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SollMenge() As String
            Get
                Try 
                    Return CType(Me(Me.tableVEPos.SollMengeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SollMenge' in table 'VEPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVEPos.SollMengeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BME() As String
            Get
                Try 
                    Return CType(Me(Me.tableVEPos.BMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BME' in table 'VEPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVEPos.BMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SNPflicht() As String
            Get
                Try 
                    Return CType(Me(Me.tableVEPos.SNPflichtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SNPflicht' in table 'VEPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVEPos.SNPflichtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IstMenge() As String
            Get
                Try 
                    Return CType(Me(Me.tableVEPos.IstMengeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IstMenge' in table 'VEPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVEPos.IstMengeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Finished() As String
            Get
                Try 
                    Return CType(Me(Me.tableVEPos.FinishedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Finished' in table 'VEPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVEPos.FinishedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRefIdPosNull() As Boolean
            Return Me.IsNull(Me.tableVEPos.RefIdPosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRefIdPosNull()
            Me(Me.tableVEPos.RefIdPosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPosNrNull() As Boolean
            Return Me.IsNull(Me.tableVEPos.PosNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPosNrNull()
            Me(Me.tableVEPos.PosNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArtikelNrNull() As Boolean
            Return Me.IsNull(Me.tableVEPos.ArtikelNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArtikelNrNull()
            Me(Me.tableVEPos.ArtikelNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArtikelBez1Null() As Boolean
            Return Me.IsNull(Me.tableVEPos.ArtikelBez1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArtikelBez1Null()
            Me(Me.tableVEPos.ArtikelBez1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArtikelBez2Null() As Boolean
            Return Me.IsNull(Me.tableVEPos.ArtikelBez2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArtikelBez2Null()
            Me(Me.tableVEPos.ArtikelBez2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSollMengeNull() As Boolean
            Return Me.IsNull(Me.tableVEPos.SollMengeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSollMengeNull()
            Me(Me.tableVEPos.SollMengeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBMENull() As Boolean
            Return Me.IsNull(Me.tableVEPos.BMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBMENull()
            Me(Me.tableVEPos.BMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSNPflichtNull() As Boolean
            Return Me.IsNull(Me.tableVEPos.SNPflichtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSNPflichtNull()
            Me(Me.tableVEPos.SNPflichtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIstMengeNull() As Boolean
            Return Me.IsNull(Me.tableVEPos.IstMengeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIstMengeNull()
            Me(Me.tableVEPos.IstMengeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFinishedNull() As Boolean
            Return Me.IsNull(Me.tableVEPos.FinishedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFinishedNull()
            Me(Me.tableVEPos.FinishedColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class VESubPosRow
        Inherits Global.System.Data.DataRow
        
        Private tableVESubPos As VESubPosDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVESubPos = CType(Me.Table,VESubPosDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PickStart() As String
            Get
                Try 
                    Return CType(Me(Me.tableVESubPos.PickStartColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PickStart' in table 'VESubPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVESubPos.PickStartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SN() As String
            Get
                Try 
                    Return CType(Me(Me.tableVESubPos.SNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN' in table 'VESubPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVESubPos.SNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPickStartNull() As Boolean
            Return Me.IsNull(Me.tableVESubPos.PickStartColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPickStartNull()
            Me(Me.tableVESubPos.PickStartColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSNNull() As Boolean
            Return Me.IsNull(Me.tableVESubPos.SNColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSNNull()
            Me(Me.tableVESubPos.SNColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class REPSubPosRow
        Inherits Global.System.Data.DataRow
        
        Private tableREPSubPos As REPSubPosDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableREPSubPos = CType(Me.Table,REPSubPosDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RefIdPos() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPSubPos.RefIdPosColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RefIdPos' in table 'REPSubPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPSubPos.RefIdPosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PickStart() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPSubPos.PickStartColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PickStart' in table 'REPSubPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPSubPos.PickStartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Menge() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPSubPos.MengeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Menge' in table 'REPSubPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPSubPos.MengeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SN() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPSubPos.SNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN' in table 'REPSubPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPSubPos.SNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRefIdPosNull() As Boolean
            Return Me.IsNull(Me.tableREPSubPos.RefIdPosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRefIdPosNull()
            Me(Me.tableREPSubPos.RefIdPosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPickStartNull() As Boolean
            Return Me.IsNull(Me.tableREPSubPos.PickStartColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPickStartNull()
            Me(Me.tableREPSubPos.PickStartColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMengeNull() As Boolean
            Return Me.IsNull(Me.tableREPSubPos.MengeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMengeNull()
            Me(Me.tableREPSubPos.MengeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSNNull() As Boolean
            Return Me.IsNull(Me.tableREPSubPos.SNColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSNNull()
            Me(Me.tableREPSubPos.SNColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class REPInfoRow
        Inherits Global.System.Data.DataRow
        
        Private tableREPInfo As REPInfoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableREPInfo = CType(Me.Table,REPInfoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AuftragsNr() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPInfo.AuftragsNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AuftragsNr' in table 'REPInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPInfo.AuftragsNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BewDatum() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPInfo.BewDatumColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BewDatum' in table 'REPInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPInfo.BewDatumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAuftragsNrNull() As Boolean
            Return Me.IsNull(Me.tableREPInfo.AuftragsNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAuftragsNrNull()
            Me(Me.tableREPInfo.AuftragsNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBewDatumNull() As Boolean
            Return Me.IsNull(Me.tableREPInfo.BewDatumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBewDatumNull()
            Me(Me.tableREPInfo.BewDatumColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class ENTInfoRow
        Inherits Global.System.Data.DataRow
        
        Private tableENTInfo As ENTInfoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableENTInfo = CType(Me.Table,ENTInfoDataTable)
        End Sub
        
    End Class
    
End Class
