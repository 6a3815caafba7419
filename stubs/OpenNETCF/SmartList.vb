' Stand-in for OpenNETCF.Windows.Forms.SmartList, its item collection, SmartListItem and DrawMode
' (Smart Device Framework), for the desktop: a list control on System.Windows.Forms.Control that draws
' its items itself and scrolls with a VScrollBar.
Namespace OpenNETCF.Windows.Forms

    ''' <summary>How the list draws its items. Both values draw them the standard way.</summary>
    Public Enum DrawMode
        Normal = 0
        [Default] = 0
    End Enum

    ''' <summary>
    ''' One line of a SmartList. Its text may hold line breaks for an item that is several lines high.
    ''' </summary>
    Public Class SmartListItem
        Public Property Text As String = ""
        ''' <summary>Index into the list's ImageList, or -1 for no image.</summary>
        Friend ImageIndex As Integer = -1

        Public Sub New()
        End Sub

        Public Sub New(ByVal text As String)
            Me.Text = text
        End Sub

        Public Sub New(ByVal text As String, ByVal imageIndex As Integer)
            Me.Text = text
            Me.ImageIndex = imageIndex
        End Sub
    End Class

    ''' <summary>
    ''' Items of a SmartList. Every change redraws the list; Clear also drops the selection.
    ''' </summary>
    Public Class SmartListItemCollection
        Private Owner As SmartList
        Private Items As New List(Of SmartListItem)
        Private bSorted As Boolean

        Friend Sub New(ByVal owner As SmartList)
            Me.Owner = owner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As SmartListItem
            Get
                Return Items(index)
            End Get
        End Property

        ''' <summary>When True, the items are kept in the order of their text.</summary>
        Public Property Sorted As Boolean
            Get
                Return bSorted
            End Get
            Set(ByVal value As Boolean)
                bSorted = value
                If bSorted Then Sort()
            End Set
        End Property

        Public Sub Add(ByVal item As SmartListItem)
            Items.Add(item)
            If bSorted Then Sort()
            Owner.ItemsChanged()
        End Sub

        Public Sub Clear()
            Items.Clear()
            Owner.SelectedIndex = -1
            Owner.ItemsChanged()
        End Sub

        Private Sub Sort()
            Items.Sort(Function(a, b) String.Compare(a.Text, b.Text, StringComparison.CurrentCulture))
            Owner.ItemsChanged()
        End Sub
    End Class

    ''' <summary>
    ''' List of SmartListItems, each ItemHeight pixels high. The selected item is drawn in the highlight
    ''' colours, every second item in EvenItemColor, and with ShowLines a line in LineColor under each
    ''' item. A click selects an item; Up and Down move the selection while the list has the focus.
    ''' </summary>
    Public Class SmartList
        Inherits Control

        Private WithEvents sbScroll As New VScrollBar
        Private iSelected As Integer = -1
        Private iTop As Integer
        Private iUpdating As Integer

        Public Event SelectedIndexChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer _
                     Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            Items = New SmartListItemCollection(Me)
            sbScroll.Dock = DockStyle.Right
            sbScroll.TabStop = False
            sbScroll.Visible = False
            Controls.Add(sbScroll)
            BackColor = SystemColors.Window
        End Sub

        Public ReadOnly Property Items As SmartListItemCollection

        ''' <summary>The selected item, or -1. Each change raises SelectedIndexChanged.</summary>
        Public Property SelectedIndex As Integer
            Get
                Return iSelected
            End Get
            Set(ByVal value As Integer)
                If value = iSelected Then Return
                iSelected = value
                Redraw()
                RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property DataSource As Object
        Public Property DisplayMember As String
        Public Property DrawMode As DrawMode
        Public Property ItemHeight As Integer = 16
        Public Property EvenItemColor As Color = SystemColors.Window
        Public Property LineColor As Color = SystemColors.ControlText
        Public Property ShowLines As Boolean
        Public Property WrapText As Boolean
        ''' <summary>Images for the items' image index, drawn at the left of each item.</summary>
        Public Property ImageList As ImageList

        ''' <summary>Until the matching EndUpdate, item changes are not drawn.</summary>
        Public Sub BeginUpdate()
            iUpdating += 1
        End Sub

        Public Sub EndUpdate()
            If iUpdating > 0 Then iUpdating -= 1
            ItemsChanged()
        End Sub

        ''' <summary>Scrolls as little as needed to show the item completely.</summary>
        Public Sub EnsureVisible(ByVal index As Integer)
            If index < iTop Then
                iTop = index
            ElseIf index >= iTop + VisibleCount Then
                iTop = index - VisibleCount + 1
            End If
            ItemsChanged()
        End Sub

        Private ReadOnly Property VisibleCount As Integer
            Get
                Return Math.Max(1, ClientSize.Height \ ItemHeight)
            End Get
        End Property

        ''' <summary>Keeps the first shown item and the scroll bar in range, then redraws.</summary>
        Friend Sub ItemsChanged()
            Dim lastTop As Integer = Math.Max(0, Items.Count - VisibleCount)
            iTop = Math.Max(0, Math.Min(iTop, lastTop))
            sbScroll.Visible = lastTop > 0
            If lastTop > 0 Then
                sbScroll.Maximum = Items.Count - 1
                sbScroll.LargeChange = VisibleCount
                sbScroll.Value = iTop
            End If
            Redraw()
        End Sub

        Private Sub Redraw()
            If iUpdating = 0 Then Invalidate()
        End Sub

        Private Sub sbScroll_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles sbScroll.Scroll
            iTop = e.NewValue
            Invalidate()
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            ItemsChanged()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(BackColor)
            Dim w As Integer = ClientSize.Width - If(sbScroll.Visible, sbScroll.Width, 0)
            ' Line breaks in an item's text always start a new line; WrapText also breaks long lines.
            Dim flags As TextFormatFlags = TextFormatFlags.HidePrefix Or If(WrapText, TextFormatFlags.WordBreak, TextFormatFlags.Default)
            For i As Integer = iTop To Math.Min(Items.Count - 1, iTop + VisibleCount)
                Dim r As New Rectangle(0, (i - iTop) * ItemHeight, w, ItemHeight)
                Dim fore As Color = ForeColor
                If i = iSelected Then
                    g.FillRectangle(SystemBrushes.Highlight, r)
                    fore = SystemColors.HighlightText
                ElseIf i Mod 2 = 1 Then
                    Using b As New SolidBrush(EvenItemColor)
                        g.FillRectangle(b, r)
                    End Using
                End If
                Dim textRect As Rectangle = Rectangle.Inflate(r, -2, -1)
                Dim item As SmartListItem = Items(i)
                If ImageList IsNot Nothing AndAlso item.ImageIndex >= 0 AndAlso item.ImageIndex < ImageList.Images.Count Then
                    ImageList.Draw(g, textRect.X, textRect.Y, item.ImageIndex)
                    textRect.X += ImageList.ImageSize.Width + 2
                    textRect.Width -= ImageList.ImageSize.Width + 2
                End If
                TextRenderer.DrawText(g, item.Text, Font, textRect, fore, flags)
                If ShowLines Then
                    Using p As New Pen(LineColor)
                        g.DrawLine(p, r.Left, r.Bottom - 1, r.Right, r.Bottom - 1)
                    End Using
                End If
            Next
            MyBase.OnPaint(e)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Focus()
            Dim index As Integer = iTop + e.Y \ ItemHeight
            If e.Button = MouseButtons.Left AndAlso index < Items.Count Then SelectedIndex = index
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Return keyData = Keys.Up OrElse keyData = Keys.Down OrElse MyBase.IsInputKey(keyData)
        End Function

        ''' <summary>
        ''' Moves the selection only while the list itself has the focus; forms that send the focus
        ''' elsewhere move it from their own KeyDown handlers.
        ''' </summary>
        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled Then Return
            If e.KeyCode = Keys.Up AndAlso iSelected > 0 Then
                SelectedIndex -= 1
            ElseIf e.KeyCode = Keys.Down AndAlso iSelected < Items.Count - 1 Then
                SelectedIndex += 1
            Else
                Return
            End If
            e.Handled = True
            EnsureVisible(iSelected)
        End Sub
    End Class

End Namespace
