Imports System.Xml

Namespace Global.DalleTro.Configuration

  ''' <summary>
  ''' Settings stored in an XML file. Each child element of the root is a section, and each
  ''' attribute of a section is a value: &lt;Configuration&gt;&lt;General Language="de" /&gt;&lt;/Configuration&gt;.
  ''' </summary>
  Public Class Configer

    Private sFileName As String
    Private sGeneralSection As String
    Private xmlDoc As New XmlDocument

    ''' <summary>
    ''' Nothing is read until Load is called.
    ''' </summary>
    ''' <param name="FileName">Full path of the settings file.</param>
    ''' <param name="GeneralSection">Section used when a value is read or written without one.</param>
    Public Sub New(ByVal FileName As String, ByVal GeneralSection As String)
      sFileName = FileName
      sGeneralSection = GeneralSection
      xmlDoc.AppendChild(xmlDoc.CreateElement("Configuration"))
    End Sub

    Public Sub New(ByVal FileName As String)
      Me.New(FileName, "General")
    End Sub

    ''' <summary>
    ''' Reads the file. A file that does not exist yet leaves the settings empty, and Save creates it.
    ''' </summary>
    Public Sub Load()
      If IO.File.Exists(sFileName) Then xmlDoc.Load(sFileName)
    End Sub

    Public Sub Save()
      xmlDoc.Save(sFileName)
    End Sub

    Public ReadOnly Property FileName() As String
      Get
        Return sFileName
      End Get
    End Property

    Public ReadOnly Property GeneralSection() As String
      Get
        Return sGeneralSection
      End Get
    End Property

    Public ReadOnly Property Document() As XmlDocument
      Get
        Return xmlDoc
      End Get
    End Property

    ''' <summary>
    ''' A value of the settings. Without a section the general section is used. Reading a missing
    ''' value gives DefaultValue; writing creates the section and the value when they are missing.
    ''' </summary>
    Default Public Property Item(ByVal Key As String, Optional ByVal Section As String = Nothing, Optional ByVal DefaultValue As String = "") As String
      Get
        If Section = "" Then Section = sGeneralSection
        Dim xmlSection As XmlElement = xmlDoc.DocumentElement(Section)
        If xmlSection Is Nothing OrElse Not xmlSection.HasAttribute(Key) Then Return DefaultValue
        Return xmlSection.GetAttribute(Key)
      End Get
      Set(ByVal Value As String)
        If Section = "" Then Section = sGeneralSection
        Dim xmlSection As XmlElement = xmlDoc.DocumentElement(Section)
        If xmlSection Is Nothing Then xmlSection = xmlDoc.DocumentElement.AppendChild(xmlDoc.CreateElement(Section))
        xmlSection.SetAttribute(Key, Value)
      End Set
    End Property

  End Class

End Namespace
