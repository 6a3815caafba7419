Partial Public Class DialogBox
    ''' <summary>
    ''' Defaults for every dialog: Tahoma fonts, a title bar in the system caption colours and
    ''' English captions until ChangeButtonsText replaces them.
    ''' </summary>
    Shared Sub New()
        fntPrompt = New Font("Tahoma", 9.0!, FontStyle.Regular)
        fntButtons = New Font("Tahoma", 9.0!, FontStyle.Regular)
        fntTitle = New Font("Tahoma", 9.0!, FontStyle.Bold)
        brushBlack = New SolidBrush(Color.Black)
        brushTitleFore = New SolidBrush(SystemColors.ActiveCaptionText)
        brushTitleBack = New SolidBrush(SystemColors.ActiveCaption)
        penBlack = New Pen(Color.Black)
        BtnText = New BtnsText("OK", "Cancel", "Abort", "Retry", "Ignore", "Yes", "No")
        alButtons = New List(Of Btn)
        tmrBringToFront = New Timer
        tmrBringToFront.Interval = 500
    End Sub

    ''' <summary>
    ''' Sets the captions of all later dialogs. The result of Show(Style) and the Buttons
    ''' overloads is read back from these captions, so they should differ from each other.
    ''' </summary>
    Public Shared Sub ChangeButtonsText(ByVal OK As String, ByVal Cancel As String, ByVal Abort As String, ByVal Retry As String, ByVal Ignore As String, ByVal Yes As String, ByVal No As String)
        BtnText = New BtnsText(OK, Cancel, Abort, Retry, Ignore, Yes, No)
    End Sub

    ''' <summary>
    ''' Rounds a measured text size up to whole pixels, so the text is not wrapped when drawn
    ''' into a rectangle of that size.
    ''' </summary>
    Private Shared Function MeasureText(ByVal Text As String, ByVal Graphics As Graphics, ByVal Font As Font) As Size
        Return Size.Ceiling(Graphics.MeasureString(Text, Font))
    End Function

    Partial Private Class TitleArea
        Sub New(ByVal Title As String, ByRef Graphics As Graphics, ByRef Font As Font)
            Me.Graphics = Graphics
            Me.fntMain = Font
            Me.Text = Title
        End Sub

        Friend Overrides Function Recalculate() As Size
            If sText Is Nothing OrElse sText.Length = 0 Then
                Me.sizeExact = Me.sizeZero
                Me.sizeTotal = Me.sizeZero
            Else
                Me.sizeExact = MeasureText(sText, Me.Graphics, Me.fntMain)
                Me.sizeTotal = New Size(sizeExact.Width + iSpaceOnLeft + iSpaceOnRight, sizeExact.Height + iSpaceOnTop + iSpaceOnBottom)
            End If
            Return Me.sizeTotal
        End Function
    End Class
    Partial Private Class IconArea
        Sub New(ByVal Icon As Icon)
            Me.Icon = Icon
        End Sub

        ''' <summary>
        ''' Without an icon the area takes no room, so the prompt starts at the left edge.
        ''' </summary>
        Friend Overloads Overrides Function Recalculate() As Size
            If myIcon Is Nothing Then
                Me.sizeExact = Me.sizeZero
                Me.sizeTotal = Me.sizeZero
            Else
                Me.sizeExact = myIcon.Size
                Me.sizeTotal = New Size(sizeExact.Width + iSpaceOnLeft + iSpaceOnRight, sizeExact.Height + iSpaceOnTop + iSpaceOnBottom)
            End If
            Return Me.sizeTotal
        End Function
    End Class
    Partial Private Class TextArea
        Sub New(ByVal Prompt As String, ByRef Graphics As Graphics, ByRef Font As Font)
            Me.Graphics = Graphics
            Me.fntMain = Font
            Me.Text = Prompt
        End Sub

        Friend Overloads Overrides Function Recalculate() As Size
            If sText Is Nothing OrElse sText.Length = 0 Then
                Me.sizeExact = Me.sizeZero
                Me.sizeTotal = Me.sizeZero
            Else
                Me.sizeExact = MeasureText(sText, Me.Graphics, Me.fntMain)
                Me.sizeTotal = New Size(sizeExact.Width + iSpaceOnLeft + iSpaceOnRight, sizeExact.Height + iSpaceOnTop + iSpaceOnBottom)
            End If
            Return Me.sizeTotal
        End Function
    End Class
    Partial Private Class ButtonsArea
        ''' <summary>
        ''' All buttons get the size of the widest caption plus its spacing, kept within
        ''' iMinButtonWidth and iMaxButtonWidth. For example, "Nein" 28 px wide gives 28+16 = 44.
        ''' </summary>
        Friend Overloads Overrides Function Recalculate() As Size
            Dim sizeText As New Size(0, 0)
            For Each ButtonName As String In Me.ButtonNames
                Dim sizeName As Size = MeasureText(ButtonName, Me.Graphics, Me.fntMain)
                If sizeName.Width > sizeText.Width Then sizeText.Width = sizeName.Width
                If sizeName.Height > sizeText.Height Then sizeText.Height = sizeName.Height
            Next
            Me.sizeButton = New Size(sizeText.Width + 2 * iTextSpaceOnSides, sizeText.Height + 2 * iTextSpaceOnTopBottom)
            If sizeButton.Width < iMinButtonWidth Then sizeButton.Width = iMinButtonWidth
            If sizeButton.Width > iMaxButtonWidth Then sizeButton.Width = iMaxButtonWidth

            Me.sizeExact = New Size(Me.ButtonNames.Length * sizeButton.Width + (Me.ButtonNames.Length - 1) * iSpaceBetween, sizeButton.Height)
            Me.sizeTotal = New Size(sizeExact.Width + iSpaceOnLeft + iSpaceOnRight, sizeExact.Height + iSpaceOnTop + iSpaceOnBottom)
            Return Me.sizeTotal
        End Function
    End Class
End Class
