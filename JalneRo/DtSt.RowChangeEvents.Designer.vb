Partial Friend Class DtSt
    Inherits Global.System.Data.DataSet

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class KOFDefRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As KOFDefRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As KOFDefRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row As KOFDefRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class VEKopfRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As VEKopfRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As VEKopfRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row As VEKopfRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class VEPosRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As VEPosRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As VEPosRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row As VEPosRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class VESubPosRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As VESubPosRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As VESubPosRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row As VESubPosRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class REPSubPosRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As REPSubPosRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As REPSubPosRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row As REPSubPosRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class REPInfoRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As REPInfoRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As REPInfoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row As REPInfoRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class ENTInfoRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As ENTInfoRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ENTInfoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row As ENTInfoRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class IVKopfRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As IVKopfRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As IVKopfRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row As IVKopfRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class IVPosRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As IVPosRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As IVPosRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row As IVPosRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class IVInfoRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As IVInfoRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As IVInfoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row As IVInfoRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Public Delegate Sub ELInfoRowChangeEventHandler(ByVal sender As Object, ByVal e As ELInfoRowChangeEvent)

    Public Delegate Sub ELKopfRowChangeEventHandler(ByVal sender As Object, ByVal e As ELKopfRowChangeEvent)

    Public Delegate Sub ELPosRowChangeEventHandler(ByVal sender As Object, ByVal e As ELPosRowChangeEvent)

    Public Delegate Sub ENTInfoRowChangeEventHandler(ByVal sender As Object, ByVal e As ENTInfoRowChangeEvent)

    Public Delegate Sub IVInfoRowChangeEventHandler(ByVal sender As Object, ByVal e As IVInfoRowChangeEvent)

    Public Delegate Sub IVKopfRowChangeEventHandler(ByVal sender As Object, ByVal e As IVKopfRowChangeEvent)

    Public Delegate Sub IVPosRowChangeEventHandler(ByVal sender As Object, ByVal e As IVPosRowChangeEvent)

    Public Delegate Sub KOFBomRowChangeEventHandler(ByVal sender As Object, ByVal e As KOFBomRowChangeEvent)

    Public Delegate Sub KOFDefRowChangeEventHandler(ByVal sender As Object, ByVal e As KOFDefRowChangeEvent)

    Public Delegate Sub KOFKopfRowChangeEventHandler(ByVal sender As Object, ByVal e As KOFKopfRowChangeEvent)

    Public Delegate Sub KOFPosRowChangeEventHandler(ByVal sender As Object, ByVal e As KOFPosRowChangeEvent)

    Public Delegate Sub KOKopfRowChangeEventHandler(ByVal sender As Object, ByVal e As KOKopfRowChangeEvent)

    Public Delegate Sub KOPosRowChangeEventHandler(ByVal sender As Object, ByVal e As KOPosRowChangeEvent)

    Public Delegate Sub LogRowChangeEventHandler(ByVal sender As Object, ByVal e As LogRowChangeEvent)

    Public Delegate Sub MenuRightsRowChangeEventHandler(ByVal sender As Object, ByVal e As MenuRightsRowChangeEvent)

    Public Delegate Sub REPInfoRowChangeEventHandler(ByVal sender As Object, ByVal e As REPInfoRowChangeEvent)

    Public Delegate Sub REPKopfRowChangeEventHandler(ByVal sender As Object, ByVal e As REPKopfRowChangeEvent)

    Public Delegate Sub REPPosRowChangeEventHandler(ByVal sender As Object, ByVal e As REPPosRowChangeEvent)

    Public Delegate Sub REPSubPosRowChangeEventHandler(ByVal sender As Object, ByVal e As REPSubPosRowChangeEvent)

    Public Delegate Sub RETKopfRowChangeEventHandler(ByVal sender As Object, ByVal e As RETKopfRowChangeEvent)

    Public Delegate Sub RETPosRowChangeEventHandler(ByVal sender As Object, ByVal e As RETPosRowChangeEvent)

    Public Delegate Sub RETSubPosRowChangeEventHandler(ByVal sender As Object, ByVal e As RETSubPosRowChangeEvent)

    Public Delegate Sub ULInfoRowChangeEventHandler(ByVal sender As Object, ByVal e As ULInfoRowChangeEvent)

    Public Delegate Sub VEKopfRowChangeEventHandler(ByVal sender As Object, ByVal e As VEKopfRowChangeEvent)

    Public Delegate Sub VEPosRowChangeEventHandler(ByVal sender As Object, ByVal e As VEPosRowChangeEvent)

    Public Delegate Sub VESubPosRowChangeEventHandler(ByVal sender As Object, ByVal e As VESubPosRowChangeEvent)

    Public Delegate Sub ValuesRowChangeEventHandler(ByVal sender As Object, ByVal e As ValuesRowChangeEvent)
End Class

Namespace DtStUtil
Public Class DesignerUtil
    Public Shared Function IsDesignTime() As Boolean
        Dim MyAssembly As Reflection.Assembly = GetType(Integer).Assembly
        If MyAssembly IsNot Nothing Then
            If MyAssembly.FullName.ToUpper().EndsWith("B77A5C561934E089") Then
                Return True
            End If
        End If

        Return False
    End Function
    Public Shared Function IsRunTime() As Boolean
        Dim MyAssembly As Reflection.Assembly = GetType(Integer).Assembly
        If MyAssembly IsNot Nothing Then
            If MyAssembly.FullName.ToUpper().EndsWith("969DB8053D3322AC") Then
                Return True
            End If
        End If

        Return False
    End Function
End Class
End Namespace
