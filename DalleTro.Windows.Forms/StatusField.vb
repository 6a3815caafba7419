' Draws a status bar that docks itself along the bottom of its parent and shows a row of panels
' holding text, an icon, both, or a progress bar. StatusField paints straight onto a Graphics it
' creates itself, and its panels measure their text with that same Graphics and font.
' StatusPanelsCollection links each panel back to itself and recomputes panel widths after every
' change, letting at most one panel stretch over the spare width. StatusPanel shortens its text
' with "..." to fit its width and can show a value for a few seconds before going back to its
' default. Redraws of one panel or of the whole bar are skipped between BeginUpdate and EndUpdate.
Imports System.Drawing
Imports System.ComponentModel

Public Class StatusField
  Inherits System.Windows.Forms.UserControl

#Region "Variables"
  ''' <summary>
  ''' Created in the constructor after Graph, because panels reach Graph and Font through this
  ''' collection when they measure text.
  ''' </summary>
  Private ItemsX As StatusPanelsCollection
  Private BorderX As Boolean = True
  ''' <summary>
  ''' While True, Refresh and RefreshOne return at once; EndUpdate clears it and draws everything
  ''' once.
  ''' </summary>
  Private UpdateMode As Boolean = False
  ''' <summary>
  ''' The pen and brushes are replaced by the ForeColor and BackColor setters, so Draw always paints
  ''' with the current colours.
  ''' </summary>
  Private penForeColor As New Pen(ForeColor)
  Private bshForeColor As New SolidBrush(ForeColor)
  Private bshBackColor As New SolidBrush(BackColor)
#End Region

#Region "Constructor"
  ''' <summary>
  ''' Shared surface for painting and for StatusPanel's text measuring; ReDock replaces it whenever
  ''' the bar is moved or resized.
  ''' </summary>
  Friend Graph As System.Drawing.Graphics

  ''' <summary>
  ''' Font, colours and Height are set before Graph and ItemsX exist, which is why the Font setter
  ''' checks Panels for Nothing. OnParentChanged is called here so that ReDock, ReAllign and a first
  ''' Refresh run at construction.
  ''' </summary>
  Public Sub New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call.
    Me.Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Regular)
    ' Draw relies on this height: icons sit at y 2 in 16 by 16 cells, and a cleared text area is
    ' 20 pixels tall.
    Me.Height = 20
    Me.ForeColor = System.Drawing.SystemColors.ControlText
    Me.BackColor = System.Drawing.SystemColors.Control

    'Draws this StatusField into the Drawing.Graphics object.
    Graph = Me.CreateGraphics
    '
    ItemsX = New StatusPanelsCollection(Me)
    '
    OnParentChanged(New System.EventArgs)
  End Sub
#End Region

#Region "Properties"

  ''' <summary>
  ''' Panels are added and removed through this collection, which realigns and redraws the bar on
  ''' each change.
  ''' </summary>
  Public ReadOnly Property Panels() As StatusPanelsCollection
    Get
      Return ItemsX
    End Get
  End Property

  Public Overrides Property ForeColor() As Color
    Get
      Return MyBase.ForeColor
    End Get
    Set(ByVal value As Color)
      ' Replaced before Refresh so that the repaint uses the new colour.
      penForeColor = New Pen(value)
      bshForeColor = New SolidBrush(value)
      MyBase.ForeColor = value
      Refresh()
    End Set
  End Property

  Public Overrides Property BackColor() As Color
    Get
      Return MyBase.BackColor
    End Get
    Set(ByVal value As Color)
      bshBackColor = New SolidBrush(value)
      MyBase.BackColor = value
      Refresh()
    End Set
  End Property

  Public Overrides Property Font() As System.Drawing.Font
    Get
      Return MyBase.Font
    End Get
    Set(ByVal value As System.Drawing.Font)
      MyBase.Font = value
      ' Every panel's text is shortened again, because the width that fits depends on the font.
      If Not Panels Is Nothing Then
        For Each item As StatusPanel In Panels
          ' The full text is shortened again to fit the new font.
          item.ReAccureText()
        Next
      End If
    End Set
  End Property

  ''' <summary>
  ''' Refreshes only when the value really changes.
  ''' </summary>
  Public Property Border() As Boolean
    Get
      Return BorderX
    End Get
    Set(ByVal value As Boolean)
      If Not BorderX = value Then
        BorderX = value
        Refresh()
      End If
    End Set
  End Property

  ''' <summary>
  ''' Painting goes to Graph rather than e.Graphics. The border is a single line along the top edge
  ''' across the full width.
  ''' </summary>
  Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
    MyBase.OnPaint(e)
    If Border Then Graph.DrawLine(penForeColor, 0, 0, Me.Width, 0)
    ' Draw with no argument draws every panel.
    If Not Graph Is Nothing Then
      Draw()
    End If
  End Sub

#End Region

#Region "Parent-Link"

  ''' <summary>
  ''' Declared WithEvents so that a resize of whichever control is the parent reaches Parent_Resize.
  ''' </summary>
  Private WithEvents ParentX As Control

  ''' <summary>
  ''' Hooks the new parent's Resize, docks to it, and brings the bar to the front so that sibling
  ''' controls at the bottom do not cover it.
  ''' </summary>
  Protected Overrides Sub OnParentChanged(ByVal e As System.EventArgs)
    MyBase.OnParentChanged(e)
    ParentX = Me.Parent
    ReDock()
    Me.BringToFront()
  End Sub

  Private Sub Parent_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles ParentX.Resize
    ReDock()
  End Sub

#End Region

#Region "Single Update"
  ''' <summary>
  ''' Every full redraw asked for by panels and the collection passes through here, so update mode
  ''' holds them all back.
  ''' </summary>
  Public Overrides Sub Refresh()
    If UpdateMode Then Exit Sub
    MyBase.Refresh()
  End Sub

  Public Sub BeginUpdate()
    UpdateMode = True
  End Sub

  Public Sub EndUpdate()
    UpdateMode = False
    Refresh()
  End Sub

  ''' <summary>
  ''' Redraws one panel in place without invalidating the whole control; Draw clears that panel's
  ''' area before drawing it.
  ''' </summary>
  Friend Sub RefreshOne(ByVal sender As StatusPanel)
    If UpdateMode Then Exit Sub
    Draw(sender)
  End Sub

#End Region

#Region "Drawing"

  ''' <summary>
  ''' Lays panels out left to right from X 2, each taking its AllignedWidth plus a 2 pixel gap. X
  ''' also advances past panels that are not drawn, so a single panel lands where a full redraw puts
  ''' it. For widths 50 and 30, the panels start at 2 and 54, and a third would start at 88.
  ''' </summary>
  Private Sub Draw(Optional ByVal Panel As StatusPanel = Nothing)
    'Declare size
    Dim X As Integer = 2
    ' The 2 pixel margin at top and bottom leaves 16 pixels for content when the height is 20.
    Dim TotalHeight As Single = Me.Height - 4
    Dim Panel_X As Integer
    Dim Icon_X As Integer
    Dim Text_Y As Integer
    Dim szF As System.Drawing.SizeF
    Dim TextHeight As Single

    'Calculate Y coordinate of text.
    szF = Graph.MeasureString("W", Me.Font)
    TextHeight = szF.Height
    ' Centres the text vertically; with 16 pixels and a text height of 13 this is CInt(1.5), which
    ' rounds to 2.
    Text_Y = CInt((TotalHeight - TextHeight) / 2)

    'Draw!
    For Each CurrentPanel As StatusPanel In Panels
      ' A Nothing argument means every panel; otherwise only the panel that is the same object is
      ' drawn.
      If Panel Is Nothing Or CurrentPanel Is Panel Then
        'Select the type of drawing
        Select Case CurrentPanel.PanelType
          'Text drawing
          Case StatusPanelType.Text
            ' Clearing is needed only for a single-panel redraw, because a full Refresh has
            ' already painted the background.
            If Not Panel Is Nothing Then Graph.FillRectangle(bshBackColor, X, Text_Y, CurrentPanel.AllignedWidth, 20)
            Graph.DrawString(CurrentPanel.Text(), Me.Font, bshForeColor, X, Text_Y)
            'Icon + Text drawing
          Case StatusPanelType.TextAndIcon
            ' When True the icon sits at the right end and the text starts at X. For AllignedWidth
            ' 100 at X 2, the icon is at 86; otherwise the icon is at 2 and the text at 20.
            If CurrentPanel.TextAllignmentToIconLeft = True Then
              Icon_X = X + (CurrentPanel.AllignedWidth - 16)
              Panel_X = X
            Else
              Icon_X = X
              Panel_X = X + (16 + 2)
            End If
            If Not Panel Is Nothing Then Graph.FillRectangle(bshBackColor, Panel_X, Text_Y, CurrentPanel.AllignedWidth - 16 - 2, 20)
            Graph.DrawString(CurrentPanel.Text(), Me.Font, bshForeColor, Panel_X, Text_Y)
            ' The icon cell is always cleared, so an icon set to Nothing disappears.
            Graph.FillRectangle(bshBackColor, Icon_X, 2, 16, 16)
            If Not CurrentPanel.Icon Is Nothing Then Graph.DrawIcon(CurrentPanel.Icon, Icon_X, 2)
            'Icon drawing
          Case StatusPanelType.Icon
            Graph.FillRectangle(bshBackColor, X, 2, 16, 16)
            If Not CurrentPanel.Icon Is Nothing Then Graph.DrawIcon(CurrentPanel.Icon, X, 2)
            'Progress bar
          Case StatusPanelType.ProgressBar
            ' A progress bar is a child control moved into its slot, not something painted; the
            ' first draw attaches it to the bar.
            With CurrentPanel.Progress
              .Width = CurrentPanel.AllignedWidth
              .Height = Me.Height - 4
              .Top = 2
              .Left = X
              .Parent = Me
              .Refresh()
            End With
        End Select
      End If
      'Shift the start of next panel.
      X = X + (CurrentPanel.AllignedWidth + 2)
    Next
  End Sub

#End Region

#Region "Docking"

  ''' <summary>
  ''' Stretches the bar across the bottom of the parent's client area. Realigning follows, because
  ''' the stretching panel's share depends on the bar's width.
  ''' </summary>
  Private Sub ReDock()
    If Not ParentX Is Nothing Then
      Me.Left = 0
      Me.Top = ParentX.ClientSize.Height - Me.Height
      Me.Width = ParentX.ClientSize.Width
      ' On the desktop a Graphics keeps the size its window had when it was made, so it is made anew.
      Graph = Me.CreateGraphics
    End If
    Panels.ReAllign(Nothing)
    Refresh()
  End Sub

#End Region

End Class

Public Class StatusPanelsCollection
  Inherits CollectionBase

  Friend Parent As StatusField = Nothing

  Friend Sub New(ByVal Parent As StatusField)
    Me.Parent = Parent
  End Sub

  ''' <summary>
  ''' Parent is set before realigning so that the panel can reach Graph and Font when its text is
  ''' shortened.
  ''' </summary>
  Public Sub Add(ByVal Item As StatusPanel)
    MyBase.List.Add(Item)
    Item.Parent = Me
    ReAllign(Nothing)
    Parent.Refresh()
  End Sub

  Public Sub Insert(ByVal Index As Integer, ByVal Item As StatusPanel)
    MyBase.List.Insert(Index, Item)
    Item.Parent = Me
    ReAllign(Nothing)
    Parent.Refresh()
  End Sub

  Public Sub Remove(ByVal Item As StatusPanel)
    MyBase.List.Remove(Item)
    Item.Parent = Nothing
    ' Detaching the progress bar control removes it from the bar; otherwise it would stay visible.
    If Not Item.Progress Is Nothing Then Item.Progress.Parent = Nothing
    ReAllign(Nothing)
    Parent.Refresh()
  End Sub

  Public Overloads Function Contains(ByVal Item As StatusPanel) As Boolean
    Return MyBase.List.Contains(Item)
  End Function

  Public Overloads Function Contains(ByVal Name As String) As Boolean
    If Name Is Nothing Then Return False
    For Each Entry As StatusPanel In MyBase.List
      If Entry.Name = Name Then Return True
    Next
    Return False
  End Function

  Public Default Property Item(ByVal Index As Integer) As StatusPanel
    Get
      Return MyBase.List.Item(Index)
    End Get
    Set(ByVal value As StatusPanel)
      ' Replacing is done as a Remove followed by an Insert at the same index, so the panels are
      ' realigned and the bar redrawn twice.
      Remove(MyBase.List.Item(Index))
      Insert(Index, value)
    End Set
  End Property

  ''' <summary>
  ''' The getter returns the first panel with that name, or Nothing.
  ''' </summary>
  Public Default Property Item(ByVal Name As String) As StatusPanel
    Get
      If Name Is Nothing Then Return Nothing
      For Each Entry As StatusPanel In MyBase.List
        If Entry.Name = Name Then Return Entry
      Next
      Return Nothing
    End Get
    Set(ByVal value As StatusPanel)
      ' The setter replaces the first panel with a matching name through the index setter and
      ' throws when the collection is empty or no name matches.
      If Name Is Nothing Then Throw New ArgumentNullException("Name cannot be null.", "Name")
      If Me.List.Count = 0 Then Throw New ArgumentNullException("StatusPanel with name '" & Name & "' not found in Collection.", "Name")
      Dim c As Integer = 0
      Do
        If CType(Me.List.Item(c), StatusPanel).Name = Name Then
          Me.Item(c) = value
          Exit Property
        End If
        c += 1
      Loop While c < Me.List.Count
      Throw New ArgumentNullException("StatusPanel with name '" & Name & "' not found in Collection.", "Name")
    End Set
  End Property

  ''' <summary>
  ''' Returns -1 for a panel that is not in the collection.
  ''' </summary>
  Public ReadOnly Property [IndexOf](ByVal Item As StatusPanel)
    Get
      Return MyBase.List.IndexOf(Item)
    End Get
  End Property

  ''' <summary>
  ''' With Nothing, every AllignedWidth is reset to Width and the text is shortened again, then the
  ''' run is repeated for the first panel flagged AlligningX. With a panel, that panel alone
  ''' stretches. For a bar 240 wide with panels of 60, the stretching panel and 40, W is 62 + 2 + 40
  ''' = 104, so the stretching panel gets 240 − 4 − 104 = 132, and the row ends 2 pixels short of
  ''' the edge.
  ''' </summary>
  Friend Sub ReAllign(ByVal ExceptOf As StatusPanel)
    If ExceptOf Is Nothing Then
      'Widths of all
      For Each Entry As StatusPanel In MyBase.List
        Entry.AllignedWidth = Entry.Width
        Entry.ReAccureText()
      Next
      For Each Entry As StatusPanel In MyBase.List
        If Entry.AlligningX Then
          ReAllign(Entry)
          Exit For
        End If
      Next
    Else
      Dim W As Integer
      'Widths of others
      For Each Entry As StatusPanel In MyBase.List
        ' Clearing the flag on the others keeps at most one stretching panel.
        If Not Entry Is ExceptOf Then Entry.AlligningX = False
        Entry.AllignedWidth = Entry.Width
        Entry.ReAccureText()
      Next
      For Each Entry As StatusPanel In MyBase.List
        ' The stretching panel's own Width is left out of the sum; every panel except the last
        ' adds a 2 pixel gap.
        If Entry.Alligning = False Then W += Entry.Width
        If IndexOf(Entry) <> Count - 1 Then W += 2
      Next
      ' When the fixed panels are wider than the bar, the cap makes the stretching panel's width 0
      ' instead of a negative value.
      If W > Parent.Width - 4 Then W = Parent.Width - 4
      ExceptOf.AllignedWidth = Parent.Width - 4 - W
      ExceptOf.ReAccureText()
    End If
    Parent.Refresh()
  End Sub

End Class

''' <summary>
''' The panel type is fixed at construction and decides which helper exists: a StringBuilder for the
''' two text types, a ProgressBar only for the progress type.
''' </summary>
Public Class StatusPanel

#Region "Variables"

  'Refers to text to be displayed.
  Private TextX As String = ""
  ''' <summary>
  ''' Shown again when the timer for a temporary value fires.
  ''' </summary>
  Private DefaultTextX As String = ""
  'Refers to an icon to be displayed.
  Friend IconX As System.Drawing.Icon
  Private DefaultIconX As System.Drawing.Icon = Nothing
  'Refers to a type of display (text, text&icon, icon, progressbar)
  Private PanelTypeX As StatusPanelType = StatusPanelType.Text
  'Refers to real width of status panel field.
  Private WidthX As Integer
  'Holds StringBuilder for Text accuring.
  Private StrBldr As System.Text.StringBuilder
  'Holds value of text allignment
  Private TextAllignmentToIconLeftX As Boolean = False
  'Refers to width or icon or text
  Friend AlligningX As Boolean = False
  'Refers to name of panel
  Private NameX As String
  'For temporary display of values
  Private WithEvents tmrVisible As System.Windows.Forms.Timer
  'Global variables
  Friend Progress As System.Windows.Forms.ProgressBar
  Friend Parent As StatusPanelsCollection

  ''' <summary>
  ''' The width actually used for drawing and for shortening text. It equals Width unless this is
  ''' the stretching panel, which ReAllign widens.
  ''' </summary>
  Friend AllignedWidth As Integer
  ''' <summary>
  ''' The untruncated text, kept so that ReAccureText can shorten it again after a resize or a font
  ''' change.
  ''' </summary>
  Private OriginalText As String = ""

#End Region

#Region "Constructors"

  ''' <summary>
  ''' An Icon panel starts 16 wide; the other types start at 0, because the clamping in the Width
  ''' setter is not applied here.
  ''' </summary>
  Public Sub New(ByVal PanelType As StatusPanelType, ByVal Name As String)
    'Set the panel type
    PanelTypeX = PanelType
    'Create one of StringBuilder, Progress Bar
    Select Case PanelType
      Case StatusPanelType.Text, StatusPanelType.TextAndIcon
        StrBldr = New System.Text.StringBuilder
      Case StatusPanelType.ProgressBar
        Progress = New System.Windows.Forms.ProgressBar
      Case StatusPanelType.Icon
        WidthX = 16
    End Select
    'This must be always done
    NameX = Name
  End Sub

#End Region

#Region "Public Class Properties"

#Region "Text"

  ''' <summary>
  ''' A positive SecondsVisible starts the timer, which later restores DefaultText; Text(5) =
  ''' "Saved" shows the text for 5000 ms. Setting any new text first stops a pending timer, so an
  ''' older timer cannot revert it. Nothing is stored as an empty string.
  ''' </summary>
  Public Property Text(Optional ByVal SecondsVisible As Integer = -1) As String
    Get
      Return TextX
    End Get
    Set(ByVal value As String)
      If value Is Nothing Then value = ""
      OriginalText = value 'Original
      GetTimer.Enabled = False
      TextX = AccureText(value) 'Accured
      If PanelTypeX = StatusPanelType.Text Or PanelTypeX = StatusPanelType.TextAndIcon Then
        RefreshMe()
      End If
      If SecondsVisible > 0 Then
        GetTimer.Interval = 1000 * SecondsVisible
        GetTimer.Enabled = True
      End If
    End Set
  End Property

  Public Property DefaultText() As String
    Get
      Return DefaultTextX
    End Get
    Set(ByVal value As String)
      DefaultTextX = value
    End Set
  End Property

#End Region

#Region "Icon"

  ''' <summary>
  ''' Works like Text: the timer is stopped first, and a positive SecondsVisible later restores
  ''' DefaultIcon. Icons are not resized.
  ''' </summary>
  Public Property Icon(Optional ByVal SecondsVisible As Integer = -1) As System.Drawing.Icon
    Get
      Return IconX
    End Get
    Set(ByVal value As System.Drawing.Icon)
      GetTimer.Enabled = False
      IconX = value
      If PanelTypeX = StatusPanelType.Icon Or PanelTypeX = StatusPanelType.TextAndIcon Then
        RefreshMe()
      End If
      If SecondsVisible > 0 Then
        GetTimer.Interval = 1000 * SecondsVisible
        GetTimer.Enabled = True
      End If
    End Set
  End Property

  Public Property DefaultIcon() As System.Drawing.Icon
    Get
      Return DefaultIconX
    End Get
    Set(ByVal value As System.Drawing.Icon)
      DefaultIconX = value
    End Set
  End Property

#End Region

#Region "ProgressBar"

  Public Property ProgressValue(Optional ByVal SecondsVisible As Integer = -1) As Integer
    Get
      If PanelType = StatusPanelType.ProgressBar Then
        Return Me.Progress.Value
      Else
        Return 0
      End If
    End Get
    Set(ByVal value As Integer)
      If PanelType = StatusPanelType.ProgressBar Then
        If (value <> Me.Progress.Value) Then
          ' Clamped to the ProgressBar's default range of 0 to 100, so −5 becomes 0 and 150
          ' becomes 100. Panels of other types ignore the value and read as 0.
          Select Case value
            Case Is < 0
              Me.Progress.Value = 0
            Case Is > 100
              Me.Progress.Value = 100
            Case Else
              Me.Progress.Value = value
          End Select
          RefreshMe()
        End If
      End If
    End Set
  End Property

#End Region

  ''' <summary>
  ''' The width is clamped by type: at least the width of "..." for Text, that plus 18 for
  ''' TextAndIcon, at least 4 for ProgressBar, and always 16 for Icon.
  ''' </summary>
  Public Property Width() As Integer
    Get
      Return WidthX
    End Get
    Set(ByVal value As Integer)
      'Correct values by the panel type
      Dim MinW As Integer = 0
      ' Before the panel is in a collection there is no Graphics to measure with, so the minimum
      ' is 0.
      If Not Parent Is Nothing Then MinW = CInt(Parent.Parent.Graph.MeasureString("...", Parent.Parent.Font).Width)
      Select Case PanelTypeX
        Case StatusPanelType.Text
          If value < MinW Then value = MinW
        Case StatusPanelType.Icon
          value = 16
        Case StatusPanelType.ProgressBar
          If value < 4 Then value = 4
        Case StatusPanelType.TextAndIcon
          If value < MinW + 2 + 16 Then value = MinW + 2 + 16
      End Select
      WidthX = value
      If Not Parent Is Nothing Then Parent.ReAllign(Nothing)
      RefreshAll()
    End Set
  End Property

#Region "Other properties"

  Public Property TextAllignmentToIconLeft() As Boolean
    Get
      Return TextAllignmentToIconLeftX
    End Get
    Set(ByVal value As Boolean)
      TextAllignmentToIconLeftX = value
      If PanelTypeX = StatusPanelType.TextAndIcon Then RefreshMe()
    End Set
  End Property

  ''' <summary>
  ''' True makes this the only stretching panel. False realigns only when the flag was set. Icon
  ''' panels throw, because their width is fixed.
  ''' </summary>
  Public Property Alligning() As Boolean
    Get
      Return AlligningX
    End Get
    Set(ByVal value As Boolean)
      If Not PanelType = StatusPanelType.Icon Then
        If (Not value) Then
          If AlligningX Then
            AlligningX = value
            If Not Parent Is Nothing Then Parent.ReAllign(Nothing)
          End If
          AlligningX = False
        Else
          AlligningX = True
          If Not Parent Is Nothing Then Parent.ReAllign(Me)
        End If
      Else
        Throw New ArgumentException("Width of Icon typed StatusPanel is fixed to 16 and therefore cannot be alligned.", "Width")
      End If
    End Set
  End Property

  Public ReadOnly Property Name() As String
    Get
      Return NameX
    End Get
  End Property

  Public ReadOnly Property PanelType() As StatusPanelType
    Get
      Return PanelTypeX
    End Get
  End Property

#End Region

#End Region

#Region "Protected methods"

  ''' <summary>
  ''' Created on first use; assigning the WithEvents field hooks tmrVisible_Tick.
  ''' </summary>
  Friend Function GetTimer() As System.Windows.Forms.Timer
    If tmrVisible Is Nothing Then
      tmrVisible = New System.Windows.Forms.Timer
    End If
    Return tmrVisible
  End Function

  ''' <summary>
  ''' Shortens the text until its measured width fits AllignedWidth, less 18 pixels for the icon in
  ''' TextAndIcon panels. "Hello" becomes "Hell...", then "Hel...", and so on down to "H...". After
  ''' that the result is an empty string. Without a parent the measured width is 0, so the text
  ''' comes back unchanged.
  ''' </summary>
  Private Function AccureText(ByVal Text As String) As String
    Dim First As Boolean = True
    StrBldr.Remove(0, StrBldr.Length)
    StrBldr.Append(Text)
    Do
      Dim W As Integer = 0
      If Not Parent Is Nothing Then W = CInt(Parent.Parent.Graph.MeasureString(StrBldr.ToString, Parent.Parent.Font).Width)
      Dim maxW As Integer = AllignedWidth
      If PanelTypeX = StatusPanelType.TextAndIcon Then
        maxW -= (16 + 2)
        If maxW < 0 Then maxW = 0
      End If
      If W > maxW Then
        If First Then
          If StrBldr.Length > 1 Then
            StrBldr.Remove(StrBldr.Length - 1, 1)
            StrBldr.Append("...")
          Else
            Return ""
          End If
        Else
          ' Removing four characters takes off the "..." and one more original character before
          ' "..." is added again.
          If StrBldr.Length > 4 Then
            StrBldr.Remove(StrBldr.Length - 4, 4)
            StrBldr.Append("...")
          Else
            Return ""
          End If
        End If
      Else
        Return StrBldr.ToString()
      End If
      First = False
    Loop
  End Function

  ''' <summary>
  ''' RefreshMe redraws only this panel; RefreshAll redraws the whole bar.
  ''' </summary>
  Private Sub RefreshMe()
    If Not Parent Is Nothing Then
      Parent.Parent.RefreshOne(Me)
    End If
  End Sub

  Private Sub RefreshAll()
    If Not Parent Is Nothing Then
      Parent.Parent.Refresh()
    End If
  End Sub

#End Region

#Region "Implemented methods"
  ''' <summary>
  ''' The timer is one-shot: it disables itself, then restores the defaults for the panel's type,
  ''' and a progress bar goes back to 0.
  ''' </summary>
  Private Sub tmrVisible_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrVisible.Tick
    GetTimer.Enabled = False
    Select Case PanelTypeX
      Case StatusPanelType.Icon
        IconX = DefaultIcon
      Case StatusPanelType.ProgressBar
        Progress.Value = 0
      Case StatusPanelType.Text
        OriginalText = DefaultText
        ' The default text is stored without shortening; the next ReAccureText shortens it, since
        ' OriginalText now holds the same value.
        TextX = DefaultText
      Case StatusPanelType.TextAndIcon
        OriginalText = DefaultText
        TextX = DefaultText
        IconX = DefaultIcon
    End Select
    RefreshMe()
  End Sub

  ''' <summary>
  ''' Called by ReAllign and by the Font setter; panels of the other types have no text to shorten.
  ''' </summary>
  Friend Sub ReAccureText()
    ' Puts back the untruncated text, shortened again to fit the current width.
    If PanelType = StatusPanelType.Text Or PanelType = StatusPanelType.TextAndIcon Then TextX = AccureText(OriginalText)
  End Sub

#End Region

End Class
