' Translates the captions of registered Windows Forms from an XML language file. The file's root
' element language holds one element per form, and under each form one element per control key,
' with the text as its content. Setting FileName loads every entry into the shared container
' m_cont through cXmlLanFile.GetAllInfo. SwitchLanguage then walks each form added by AddForm and,
' through ApplyLanguage, asks GetTxt for every control whose name ends in ML plus optional digits.
' On a miss, GetTxt caches the entry and writes the control's current caption to the file as its
' default, so the file grows with each untranslated control. MLGenerator builds such a file from
' scratch out of live forms.
Imports System.ComponentModel
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Runtime.InteropServices
Partial Public Class ML
#Region " Member-Variablen UI-Language "
    ''' <summary>
    ''' Shared path of the language file; both constructors and the FileName setter assign it, and
    ''' only the setter also reloads the texts from it.
    ''' </summary>
    Friend Shared m_filename As String
    ''' <summary>
    ''' Reader and writer for that file; it must be set by New(fn) or FileName before GetTxt meets a
    ''' missing key, since GetTxt writes through it.
    ''' </summary>
    Friend Shared m_xml As cXmlLanFile
    ''' <summary>
    ''' In-memory cache, keyed by section plus name, that GetTxt searches before touching the file;
    ''' the FileName setter fills it.
    ''' </summary>
    Friend Shared m_cont As New TxtContainer()
    ''' <summary>
    ''' Matches names that end in ML, optionally followed by digits; the digits are left out of the
    ''' match. For example, "lblNameML2" matches with the value "lblNameML", and that value is
    ''' the key used.
    ''' </summary>
    Friend Shared rgeLanguageSupported As New Regex(".*ML(?=\d*$)")
    ''' <summary>
    ''' Forms that SwitchLanguage retranslates; only AddForm adds to it.
    ''' </summary>
    Friend Shared alForms As New ArrayList

    Friend Shared m_TxtList As ArrayList

    ''' <summary>
    ''' Registers a form once for later SwitchLanguage calls; a Temporary form is never stored, so
    ''' language switches skip it, and a form already in the list is not added twice.
    ''' </summary>
    Friend Shared Sub AddForm(ByRef Form As Form, Optional ByVal Temporary As Boolean = False)
        If Not (alForms.Contains(Form)) And Not Temporary Then alForms.Add(Form)
    End Sub
#End Region


#Region " Sub-Class UI-Language "
    ''' <summary>
    ''' Minimal ISite for a text component: it is never in design mode, offers no services because
    ''' GetService always returns Nothing, and starts with a Nothing name that callers may set.
    ''' </summary>
    Friend Class cTxtSite
        Implements ISite
        Private m_curComponent As IComponent
        Private m_curContainer As IContainer
        Private m_bDesignMode As Boolean
        Private m_EditID As String

        Public ReadOnly Property Component() As System.ComponentModel.IComponent Implements System.ComponentModel.ISite.Component
            Get
                Return m_curComponent
            End Get
        End Property

        Public ReadOnly Property Container() As System.ComponentModel.IContainer Implements System.ComponentModel.ISite.Container
            Get
                Return m_curContainer
            End Get
        End Property

        Public ReadOnly Property DesignMode() As Boolean Implements System.ComponentModel.ISite.DesignMode
            Get
                Return m_bDesignMode
            End Get
        End Property

        Public Property Name() As String Implements System.ComponentModel.ISite.Name
            Get
                Return m_EditID
            End Get
            Set(ByVal Value As String)
                m_EditID = Value
            End Set
        End Property

        Public Function GetService(ByVal serviceType As System.Type) As Object Implements System.IServiceProvider.GetService
            Return Nothing
        End Function

        Public Sub New(ByVal actvCntr As IContainer, ByVal prntCmpnt As IComponent)
            m_curComponent = prntCmpnt
            m_curContainer = actvCntr
            m_bDesignMode = False
            m_EditID = Nothing
        End Sub
    End Class
    ''' <summary>
    ''' IComponent wrapper carrying one cTxtItem, so a text entry can be added to the TxtContainer
    ''' as ML.GetTxt and cXmlLanFile.GetAllInfo do; after Dispose its TxtItem is Nothing.
    ''' </summary>
    Friend Class cTxtComponent
        Implements IComponent

        Public Event Disposed As EventHandler Implements System.ComponentModel.IComponent.Disposed
        Private m_curEditSite As ISite
        Private m_TxtItem As New cTxtItem
        ' get cmpont. item
        Public ReadOnly Property TxtItem() As cTxtItem
            Get
                Return m_TxtItem
            End Get
        End Property

        'dispose
        Public Sub Dispose() Implements IComponent.Dispose
            ' The item is dropped before Disposed is raised, so handlers already see TxtItem as
            ' Nothing.
            m_TxtItem = Nothing
            RaiseEvent Disposed(Me, EventArgs.Empty)
        End Sub
        ' get, set component site
        Public Property Site() As ISite Implements IComponent.Site
            Get
                Return m_curEditSite
            End Get
            Set(ByVal Value As ISite)
                m_curEditSite = Value
            End Set
        End Property

        'Equals
        Public Overloads Function Equals(ByVal cmp As Object) As Boolean
            ' Equality is by the content of the wrapped items; the argument must be a non-Nothing
            ' cTxtComponent for the cast and the member access to succeed.
            Dim ccmp As cTxtComponent = CType(cmp, cTxtComponent)
            Return m_TxtItem.IsEqual(ccmp.m_TxtItem)
        End Function

        'GetHashCode
        Public Overloads Overrides Function GetHashCode() As Integer
            Return MyBase.GetHashCode()
        End Function
        'new component
        Public Sub New()
            m_curEditSite = Nothing
        End Sub
        'new
        Public Sub New(ByVal iItem As cTxtItem)
            m_TxtItem = Nothing
            m_curEditSite = Nothing
            ' Keeps the caller's item reference, so later changes to that item show through this
            ' component.
            m_TxtItem = iItem
        End Sub
        'new
        Public Sub New(ByVal sSection As String, ByVal sName As String, ByVal sValue As String)
            m_TxtItem = Nothing
            m_curEditSite = Nothing
            m_TxtItem = New cTxtItem(sSection, sName, sValue)
        End Sub
    End Class
    ''' <summary>
    ''' One text entry as ML uses it: tSection is the form name, tName the control key and tTxt the
    ''' caption.
    ''' </summary>
    Friend Class cTxtItem
#Region "Variablen"
        Private iSection As String = "", iName As String = "", iText As String = ""
        Private iError As String = ""
#End Region

#Region "Properties"
        Public ReadOnly Property Error_Message() As String
            Get
                Return iError
            End Get
        End Property

        Public Property tTxt() As String
            Get
                Return iText
            End Get
            Set(ByVal Value As String)
                iText = Value
            End Set
        End Property

        Public Property tSection() As String
            Get
                Return iSection
            End Get
            Set(ByVal Value As String)
                iSection = Value
            End Set
        End Property

        Public Property tName() As String
            Get
                Return iName
            End Get
            Set(ByVal Value As String)
                iName = Value
            End Set
        End Property

        ''' <summary>
        ''' Matches the lookup key ML.GetTxt builds: trimmed section and name joined without a
        ''' separator, so section "frmMain " and name "btnOkML" give "frmMainbtnOkML".
        ''' </summary>
        Public ReadOnly Property tKey() As String
            Get
                Return iSection.Trim + iName.Trim
            End Get
        End Property
#End Region

#Region "Methods und Functions"

        Public Sub New()
            MyBase.New()
        End Sub
        'new item with field info
        Public Sub New(ByVal tSection As String, ByVal tName As String, ByVal tText As String)
            MyBase.New()
            iSection = tSection
            iName = tName
            iText = tText
        End Sub
        'new item with other item
        Public Sub New(ByVal tItem As cTxtItem)
            MyBase.New()
            iSection = tItem.tSection
            iName = tItem.tName
            iText = tItem.tTxt
        End Sub
        'compares current iTem field with other eTxtItem fields
        Public Function IsEqual(ByVal tItem As cTxtItem) As Boolean
            ' Compares all three fields untrimmed, so items differing only in surrounding spaces
            ' are unequal even though their tKey values match.
            If (iSection = tItem.tSection And iName = tItem.tName And iText = tItem.tTxt) Then
                Return True
            Else
                Return False
            End If
        End Function
#End Region
    End Class
#End Region

#Region "Constructors & Destructors"
    ''' <summary>
    ''' Only clears the shared file name; m_xml and m_cont keep whatever an earlier instance or the
    ''' FileName setter left there.
    ''' </summary>
    Public Sub New()
        m_filename = ""
    End Sub

    ''' <summary>
    ''' Prepares m_xml for this file but does not fill m_cont; only the FileName setter loads the
    ''' entries.
    ''' </summary>
    Public Sub New(ByVal fn As String)
        m_filename = fn
        m_xml = New cXmlLanFile(m_filename)
    End Sub
#End Region

#Region "Properties"
    Public Shared Property FileName() As String
        Get
            FileName = m_filename
        End Get
        Set(ByVal Value As String)
            ' The old texts are disposed only when a file was set before; the new file's entries
            ' then go into the same m_cont, with startnew True so the file is actually read.
            If Not m_filename Is Nothing AndAlso m_filename.Length > 0 Then
                m_cont.Dispose()
            End If
            m_filename = Value
            m_xml = New cXmlLanFile(m_filename)
            m_xml.GetAllInfo(m_cont, True)
        End Set
    End Property

    ''' <summary>
    ''' Instance access to the shared cache, so every ML instance returns the same container.
    ''' </summary>
    Public ReadOnly Property GetContainer() As TxtContainer
        Get
            Return (m_cont)
        End Get
    End Property
#End Region

#Region "Methods"
    ''' <summary>
    ''' Passes Nothing as FormName so that each form's own Name becomes the section for all of its
    ''' controls.
    ''' </summary>
    Public Shared Sub SwitchLanguage()
        Dim MyForm As Form
        For Each MyForm In alForms
            ApplyLanguage(Nothing, MyForm)
        Next
    End Sub
    ''' <summary>
    ''' Translates a control tree in place. FormName is Nothing only on the top call; each recursive
    ''' call passes the form name down, so a label inside a panel on frmMain is still looked up
    ''' under section frmMain. The Text of the control passed in is not changed here, only that of
    ''' its children.
    ''' </summary>
    Private Shared Sub ApplyLanguage(ByVal FormName As String, ByRef Control As Control)
        ' This call is reached only for the form and for children that have child controls of
        ' their own, since only those are passed back into this method.
        If TypeOf Control Is ILanguageSupportable Then
            CType(Control, ILanguageSupportable).ApplyLanguage()
        End If
        For Each MyCtl As Control In Control.Controls
            If rgeLanguageSupported.IsMatch(MyCtl.Name) Then
                ' The current Text is the default, so a key missing from the file keeps its
                ' caption and is written to the file with it; controls named lblNameML and
                ' lblNameML2 both read the lblNameML entry.
                MyCtl.Text = GetTxt(IIf(FormName Is Nothing, Control.Name, FormName), rgeLanguageSupported.Matches(MyCtl.Name)(0).Value, MyCtl.Text)
            End If
            If MyCtl.Controls.Count > 0 Then
                ApplyLanguage(IIf(FormName Is Nothing, Control.Name, FormName), MyCtl)
            End If
            'Column
            If TypeOf MyCtl Is ListView Then
                Dim cListView As ListView = MyCtl
                Dim i As Integer = 0
                For Each MyCol As ColumnHeader In cListView.Columns
                    ' Columns are keyed by position: the second column of "lvItems" uses
                    ' "lvItemsColumn1". Their default is empty, so a missing column text is not
                    ' written to the file, and the current caption is kept.
                    Dim ColTxt As String = GetTxt(IIf(FormName Is Nothing, Control.Name, FormName), cListView.Name + "Column" + i.ToString(), "")
                    If ColTxt <> "" Then MyCol.Text = ColTxt
                    i += 1
                Next
                cListView = Nothing
            End If
        Next
    End Sub

    Public Shared Function GetTxt(ByVal m_mod As String, ByVal m_name As String, Optional ByVal m_default As String = "") As String
        ' Without a cache the result is an empty string and the file is not touched.
        If IsNothing(m_cont) Then
            GetTxt = ""
            Exit Function
        End If
        ' Only Nothing from the container marks a missing key; any string, even an empty one,
        ' counts as found.
        GetTxt = m_cont.GetTxt(m_mod.Trim + m_name.Trim, m_default)
        If IsNothing(GetTxt) Then
            ' On a miss the default is cached so later calls find it, and written to the file
            ' under section m_mod; an empty default makes WriteInfo remove the key rather than
            ' store it.
            Dim m_txt As New cTxtComponent(m_mod, m_name, m_default)
            m_cont.Add(m_txt)
            m_xml.WriteInfo(m_mod, m_name, m_default)
            GetTxt = m_default
        End If
    End Function
#End Region

End Class
''' <summary>
''' Reads and edits the language file through paths of the form language/section/key. Every public
''' method reloads the file from disk, and WriteInfo saves the whole document after each change.
''' </summary>
Friend Class cXmlLanFile
    Private Const prfx As String = "language"
    Private m_Filename As String

    ' Properties
    Public Property FileName() As String
        Get
            Return m_Filename
        End Get
        Set(ByVal Value As String)
            m_Filename = Value
        End Set
    End Property

    ' constructors
    Public Sub New()
        m_Filename = ""
    End Sub

    Public Sub New(ByVal fn As String)
        m_Filename = fn
    End Sub

    ''' <summary>
    ''' Adds one cTxtComponent per key element under each section element of the root. With startnew
    ''' False nothing is loaded, so nothing is added, and the container is never cleared here, only
    ''' added to.
    ''' </summary>
    Public Sub GetAllInfo(ByVal cont As ML.TxtContainer, Optional ByVal startnew As Boolean = True)
        Dim oXMLDoc As New Xml.XmlDocument, oFh As Xml.XmlNode, oGh As Xml.XmlNode
        Dim apCol As Xml.XmlNodeList, gpCol As Xml.XmlNodeList
        Dim fileIO As Boolean = False
        Dim Pfad As String = m_Filename
        If startnew Then
            Try
                oXMLDoc.Load(Pfad)
                fileIO = True
            Catch ex As Exception
                ' Only Err.Number 53 (file not found) or 5 create a new file holding an empty
                ' root, and only where no file stands. Any other failure, or a malformed file,
                ' leaves the document empty, and nothing is added.
                If (Err.Number = 53 Or Err.Number = 5) And Not IO.File.Exists(Pfad) Then
                    oXMLDoc.LoadXml("<language></language>")
                    oXMLDoc.Save(Pfad)
                End If
            End Try
        End If
        ' On the document, this matches only a root element named language, so a file with any
        ' other root adds nothing.
        apCol = oXMLDoc.SelectNodes(prfx)
        For Each oFh In apCol
            If oFh.HasChildNodes Then
                gpCol = oFh.ChildNodes
                For Each oGh In gpCol
                    If Not oGh.Name = "" Then
                        Dim vsection As String = oGh.Name
                        Dim apCol2 As Xml.XmlNodeList
                        apCol2 = oGh.ChildNodes
                        For Each oHh As Xml.XmlNode In apCol2
                            Dim iName As String = oHh.Name
                            ' InnerText flattens any markup inside the key element into plain
                            ' text.
                            Dim iValue As String = oHh.InnerText
                            Dim xItem As New ML.cTxtItem(vsection, iName, iValue)
                            Dim xTxt As New ML.cTxtComponent(xItem)
                            cont.Add(xTxt)
                        Next
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns a 1-based Collection holding the key's text, or aDefaultValue when the key, its
    ''' section or the file is missing. With an empty aKey it returns the child names of the
    ''' section, or of the root when aSection is empty too; GetInfo("frmMain", "", "") lists the
    ''' keys of frmMain.
    ''' </summary>
    Public Function GetInfo(ByVal aSection As String, ByVal aKey As String, ByVal aDefaultValue As String) As Collection
        ' Variablen
        Dim col As New Collection
        Dim oDa As New Xml.XmlDocument
        Dim strPfad As String
        Dim fileIO As Boolean
        Dim currentNode As Xml.XmlNode
        Dim XMLPath As New System.Text.StringBuilder()

        strPfad = m_Filename
        ' get xml
        Try
            oDa.Load(strPfad)
            fileIO = True
        Catch Ex As Exception
            If (Err.Number = 53 Or Err.Number = 5) And Not IO.File.Exists(strPfad) Then
                oDa.LoadXml("<language></language>")
                oDa.Save(strPfad)
            End If
        End Try
        ' check within xml
        If Not fileIO Then
            If aKey <> "" Then
                col.Add(aDefaultValue)
            End If
            Return col
        End If
        ' Prepare XMLpath with given parameters
        XMLPath.Append(prfx)
        ' The key is appended only after a section, so an empty section with a key looks up the
        ' root alone, whose name differs from the key, and the default is returned.
        If aSection <> "" Then
            XMLPath.Append("/" + aSection)
            If aKey <> "" Then
                XMLPath.Append("/" + aKey)
            End If
        End If
        'get node von xml file
        currentNode = GetNode(XMLPath.ToString(), False, oDa)
        If currentNode Is Nothing Then
            If aKey <> "" Then
                col.Add(aDefaultValue)
            End If
            Return col
        End If
        If currentNode.Name = aKey Then
            col.Add(currentNode.InnerText)
            Return col
        Else
            If aKey <> "" Then
                col.Add(aDefaultValue)
                Return col
            End If
            ' Get's Section Content 
            Return (ChildNodeNamesAsCollection(currentNode))
        End If
    End Function
    ''' <summary>
    ''' Works in one of three modes: an empty aKey removes the whole section, an empty aValue
    ''' removes the key, otherwise the key is created or updated. Removing something absent returns
    ''' True without saving. False means RemoveChild failed or the deepest existing node was none of
    ''' root, section or key.
    ''' </summary>
    Public Function WriteInfo(ByVal aSection As String, ByVal aKey As String, ByVal aValue As String) As Boolean
        ' declarations
        Dim oDa As New Xml.XmlDocument
        Dim xNode As Xml.XmlNode
        Dim rNode As Xml.XmlNode

        ' load XmlDocument
        Try
            oDa.Load(FileName)
        Catch Ex As Exception
            If (Err.Number = 53 Or Err.Number = 5) And Not IO.File.Exists(FileName) Then
                oDa.LoadXml("<language></language>")
                oDa.Save(FileName)
            End If
        End Try

        If aKey = "" Then
            ' check within xml
            xNode = GetNode("language/" + aSection, False, oDa)
            If xNode Is Nothing Then Return True
            ' clear node
            xNode.RemoveAll()
            rNode = xNode.ParentNode
            If rNode.RemoveChild(xNode) Is Nothing Then
                Return False
            End If
        ElseIf aValue = "" Then
            ' check within xml
            xNode = GetNode("language/" + aSection + "/" + aKey, False, oDa)
            If xNode Is Nothing Then Return True
            rNode = xNode.ParentNode
            If rNode.RemoveChild(xNode) Is Nothing Then
                Return False
            End If
        Else
            ' The partial lookup returns the deepest node that exists on the path, and the Select
            ' Case builds only the missing levels; for language/frmMain/btnML with frmMain
            ' present, frmMain comes back and only btnML is added.
            xNode = GetNode("language/" + aSection + "/" + aKey, True, oDa)
            Select Case xNode.Name
                Case prfx
                    rNode = oDa.CreateElement(aSection)
                    xNode.AppendChild(rNode)
                    xNode = oDa.CreateElement(aKey)
                    xNode.InnerText = aValue
                    rNode.AppendChild(xNode)
                Case aSection
                    rNode = oDa.CreateElement(aKey)
                    rNode.InnerText = aValue
                    xNode.AppendChild(rNode)
                Case aKey
                    xNode.InnerText = aValue
                ' Reached, for example, when the root language element is missing, because the
                ' lookup then stops at the document node, whose name is #document.
                Case Else
                    Return False
            End Select
        End If
        ' write xml file
        oDa.Save(FileName)
        WriteInfo = True
    End Function

    ''' <summary>
    ''' Walks the slash-separated path from the document node one child name at a time. At a missing
    ''' step it returns Nothing, or the last node found when partialx is set; an empty path segment
    ''' counts as missing.
    ''' </summary>
    Private Shared Function GetNode(ByVal aName As String, ByVal partialx As Boolean, ByVal aXMLDoc As Xml.XmlDocument) As Xml.XmlNode
        ' declarations
        Dim currentNode As Xml.XmlNode = aXMLDoc
        Dim lastNode As Xml.XmlNode
        Dim nameArray As String()

        ' split name
        nameArray = Split(aName, "/", , CompareMethod.Text)

        ' get child node
        For Each subName As String In nameArray
            lastNode = currentNode
            currentNode = GetChildNode(currentNode, subName)
            If currentNode Is Nothing Then
                If partialx Then Return lastNode
                Return Nothing
            End If
        Next
        Return currentNode
    End Function

    ''' <summary>
    ''' Returns the first child whose name matches exactly, so with duplicate elements only the
    ''' first is ever read or updated.
    ''' </summary>
    Private Shared Function GetChildNode(ByVal aNode As Xml.XmlNode, ByVal aName As String) As Xml.XmlNode
        If aName = "" Then Return Nothing
        If Not aNode.HasChildNodes Then Return Nothing

        For Each cNode As Xml.XmlNode In aNode.ChildNodes()
            If cNode.Name = aName Then Return cNode
        Next
        Return Nothing
    End Function

    Private Shared Function ChildNodeNamesAsCollection(ByVal aNode As Xml.XmlNode) As Collection
        ' deklarationen
        Dim col As New Collection        ' return value

        If Not aNode.HasChildNodes Then Return (col)
        ' get subsection content
        For Each cNode As Xml.XmlNode In aNode.ChildNodes()
            col.Add(cNode.Name)
        Next
        Return (col)
    End Function

    ' spezial XMLfunds

    Public Function ReadTxtAndSaveDefault(ByVal Section As String, ByVal Key As String, ByVal DefaulValue As String) As String
        ' Item(1) needs a non-empty Key, because an empty Key makes GetInfo list child names,
        ' which may be none. A stored empty text is treated like a missing one and gets
        ' overwritten by the default; the second read returns what the file now holds.
        Dim TxtValue As New Collection()
        TxtValue = GetInfo(Section, Key, "")
        If TxtValue.Item(1) = "" Then
            WriteInfo(Section, Key, DefaulValue)
        End If
        TxtValue = GetInfo(Section, Key, DefaulValue)
        Return CStr(TxtValue.Item(1))
    End Function
End Class
''' <summary>
''' Writes a fresh language file from live forms, replacing any file at the path. Each form becomes
''' a section holding a Text element with the form caption, plus one element per control whose name
''' ends exactly in ML; digits after ML are not accepted here, unlike in ML.rgeLanguageSupported.
''' </summary>
Public Class MLGenerator
    Private Shared reRegex As New Regex("ML$")

    Public Shared Sub Generate(ByVal Forms As ArrayList, ByVal File As String)
        ' Create an XmlDocument object.
        Dim doc As New Xml.XmlDocument()
        ' Create a few XmlElement objects and
        ' add them to the document.
        Dim Lang As Xml.XmlElement = doc.CreateElement("language")

        For Each objForm As Form In Forms
            Dim Form As Xml.XmlElement = doc.CreateElement(objForm.Name)
            Dim FormText As Xml.XmlElement = doc.CreateElement("Text")
            Dim FormTextText As Xml.XmlText = doc.CreateTextNode(objForm.Text)
            FormText.AppendChild(FormTextText)
            Form.AppendChild(FormText)
            For Each ctlControl As Control In objForm.Controls
                UpdateRecursive(ctlControl, Form)
            Next
            Lang.AppendChild(Form)
        Next
        doc.AppendChild(Lang)
        ' Save the document to a file.
        doc.Save(File)
    End Sub

    ''' <summary>
    ''' Matching controls go directly under the form element at any nesting depth, which fits
    ''' ApplyLanguage's use of the form name as the section; two controls with the same name give
    ''' two elements, and the reader uses the first.
    ''' </summary>
    Private Shared Sub UpdateRecursive(ByVal Control As Control, ByVal XmlElement As Xml.XmlElement)
        If reRegex.IsMatch(Control.Name) Then
            Dim CtrElement As Xml.XmlElement = XmlElement.OwnerDocument.CreateElement(Control.Name)
            Dim CtrText As Xml.XmlText = XmlElement.OwnerDocument.CreateTextNode(Control.Text)
            CtrElement.AppendChild(CtrText)
            XmlElement.AppendChild(CtrElement)
        End If
        For Each ctlControl As Control In Control.Controls
            UpdateRecursive(ctlControl, XmlElement)
        Next
    End Sub
End Class
