' Adds a public Tag field to the OpenNETCF SmartListItem so each list entry can carry any object;
' the constructors only forward to the base.
Imports OpenNETCF.Windows.Forms
Public Class SmartListItemWithTag
    Inherits SmartListItem
    Public Tag As Object

    Public Sub New()
        MyBase.new()
    End Sub

    Public Sub New(ByVal text As String)
        MyBase.new(text)
    End Sub

    Public Sub New(ByVal text As String, ByVal imageIndex As Int32)
        MyBase.new(text, imageIndex)
    End Sub
End Class
