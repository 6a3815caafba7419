''' <summary>
''' Namespace doc class.
''' </summary>
Friend Class NamespaceDoc
End Class
