Imports JalneRo
Imports DalleTro.Windows.Forms

''' <summary>The control library's dialog and status bar as the program shows them.</summary>
<Collection("App")>
Public Class DialogBoxTests

    <Fact>
    Public Sub TheClickedButtonGivesTheResultItStandsFor()
        ' Start alone is enough, because DialogBox.Show needs no login, only the UI thread that
        ' Answering invokes on.
        App.Start()
        Dim answer As DialogResult
        ' Answering runs Show on the UI thread and clicks "Nein". The prompt comes back in
        ' texts(0), and answer is set once the pending call ends.
        Dim texts As List(Of String) = Answering(Sub() answer = DialogBox.Show("Weiter?", DialogBox.Styles.Question, "Frage"), "Nein")
        Assert.Equal(DialogResult.No, answer)
        Assert.Equal("Weiter?", texts(0))
        ' The RetryCancel combination captions its retry button "Wieder", and clicking it must
        ' give Retry.
        Answering(Sub() answer = DialogBox.Show("Drucker aus", DialogBox.BtnCombination.RetryCancel, Icons.Warning, Sounds.Warning, "Fehler"), "Wieder")
        Assert.Equal(DialogResult.Retry, answer)
    End Sub

    ''' <summary>Reads the screen where the status bar lies, up to its right end.</summary>
    <Fact>
    Public Sub AStatusPanelShowsItsTextAndIcon()
        App.Login("meier", "meier1")
        ' This 16x16 error icon is drawn in place of the connection icon so the pixel check sees
        ' it. The original icon is saved here and put back inside the same UI call once the
        ' screenshot is taken, so later tests see the usual bar.
        Dim icon As New Icon(SystemIcons.Error, 16, 16)
        Dim connected As Icon = MAIN.pConnected.Icon
        Ui(Sub()
               ' This is a timed text, as Text(1) in the panels test shows, set to outlast the 300
               ' ms wait and the screenshot.
               MAIN.pText.Text(3) = "WWWWWW"
               MAIN.pText.Icon(3) = icon
               MAIN.pConnected.Icon = icon
           End Sub)
        Threading.Thread.Sleep(300)
        Dim shot As Bitmap = Ui(Function()
                                    Dim b As New Bitmap(MAIN.Status.Width, MAIN.Status.Height)
                                    Using g As Graphics = Graphics.FromImage(b)
                                        ' CopyFromScreen reads real screen pixels at the bar's
                                        ' on-screen origin, so the bar must be visible and
                                        ' uncovered.
                                        g.CopyFromScreen(MAIN.Status.PointToScreen(Point.Empty), Point.Empty, b.Size)
                                    End Using
                                    MAIN.pConnected.Icon = connected
                                    Return b
                                End Function)
        ' The columns follow the bar's layout: the panel icon at x 2 to 17, its text from 20, and
        ' the connection icon at 213 to 219.
        Assert.True(Inked(shot, 2, 17), "text panel's icon")
        Assert.True(Inked(shot, 20, 80), "text panel's text")
        Assert.True(Inked(shot, 213, 219), "connection icon")
    End Sub

    ''' <summary>The bar moves into each screen; a text too long for its panel stays shortened.</summary>
    <Fact>
    Public Sub ALongStatusTextStaysShortenedWhenTheBarMovesToTheNextScreen()
        App.Login("meier", "meier1")
        Dim text As New String("W"c, 40)
        Ui(Sub()
               ' Index -1 sets a text that does not time out, so the text is still there after the
               ' screen changes.
               MAIN.pText.Text(-1) = text
               Click(MAIN.frmMenu.btnSettingsML)
           End Sub)
        Dim shown As String = MAIN.pText.Text
        ' The default text is restored before any assert, so a failure cannot leave 40 W's in the
        ' bar for later tests.
        Ui(Sub() MAIN.pText.Text(-1) = MAIN.pText.DefaultText)
        Assert.NotSame(MAIN.frmMenu, MAIN.ActiveWindow)
        Assert.EndsWith("...", shown)
    End Sub

    ''' <summary>A replaced or removed panel leaves nothing in the bar, and a timed text stays gone.</summary>
    <Fact>
    Public Sub PanelsReplacedRemovedOrTimedOutLeaveNothingBehind()
        App.Start()
        Dim form As Form = Nothing
        Dim timed As New StatusPanel(StatusPanelType.Text, "Timed")
        Dim shortened As New StatusPanel(StatusPanelType.Text, "Long")
        ' This test builds its own form and StatusField, apart from MAIN's bar.
        Dim controls As Integer() = Ui(Function()
                                           form = New Form With {.Width = 240, .Height = 100}
                                           Dim field As New StatusField
                                           field.Parent = form
                                           form.Show()
                                           Dim counts As New List(Of Integer)
                                           ' The first pass removes the progress bar panel; the
                                           ' second replaces it by index with a text panel.
                                           For Each replace As Boolean In {False, True}
                                               Dim bar As New StatusPanel(StatusPanelType.ProgressBar, "Bar")
                                               field.Panels.Add(bar)
                                               field.Refresh()
                                               ' A progress bar panel adds one child control after
                                               ' Refresh, and removing or replacing it must take
                                               ' that control away, giving {1, 0, 1, 0}.
                                               counts.Add(field.Controls.Count)
                                               If replace Then field.Panels(0) = shortened Else field.Panels.Remove(bar)
                                               counts.Add(field.Controls.Count)
                                           Next
                                           shortened.Width = 50
                                           shortened.Text(-1) = New String("W"c, 40)
                                           timed.Width = 60
                                           timed.DefaultText = "Fertig"
                                           field.Panels.Add(timed)
                                           ' A one-second text that must fall back to DefaultText
                                           ' "Fertig", which the 5-second wait below checks.
                                           timed.Text(1) = "Bitte warten"
                                           Return counts.ToArray()
                                       End Function)
        WaitFor(Function() Ui(Function() timed.Text) = "Fertig", 5)
        Dim texts As String() = Ui(Function()
                                       ' Narrowing the form lays the panels out again, and the
                                       ' long text must still end with "...".
                                       form.Width = 200
                                       Dim shown As String() = {shortened.Text, timed.Text}
                                       ' Closed in the same call, so the form does not stay open
                                       ' among Application.OpenForms for later tests.
                                       form.Close()
                                       Return shown
                                   End Function)
        Assert.Equal({1, 0, 1, 0}, controls)
        Assert.EndsWith("...", texts(0))
        Assert.Equal("Fertig", texts(1))
    End Sub

    ''' <summary>
    ''' Looks for any non-white pixel in columns fromX to toX and rows 3 to 17, both inclusive.
    ''' ToArgb is compared because Color equality also compares whether a colour is named, which a
    ''' pixel read from a bitmap never is.
    ''' </summary>
    Private Shared Function Inked(ByVal shot As Bitmap, ByVal fromX As Integer, ByVal toX As Integer) As Boolean
        For x As Integer = fromX To toX
            For y As Integer = 3 To 17
                If shot.GetPixel(x, y).ToArgb() <> Color.White.ToArgb() Then Return True
            Next
        Next
        Return False
    End Function
End Class
