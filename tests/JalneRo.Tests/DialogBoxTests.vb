Imports JalneRo
Imports DalleTro.Windows.Forms

''' <summary>The control library's dialog and status bar as the program shows them.</summary>
<Collection("App")>
Public Class DialogBoxTests

    <Fact>
    Public Sub TheClickedButtonGivesTheResultItStandsFor()
        App.Start()
        Dim answer As DialogResult
        Dim texts As List(Of String) = Answering(Sub() answer = DialogBox.Show("Weiter?", DialogBox.Styles.Question, "Frage"), "Nein")
        Assert.Equal(DialogResult.No, answer)
        Assert.Equal("Weiter?", texts(0))
        Answering(Sub() answer = DialogBox.Show("Drucker aus", DialogBox.BtnCombination.RetryCancel, Icons.Warning, Sounds.Warning, "Fehler"), "Wieder")
        Assert.Equal(DialogResult.Retry, answer)
    End Sub

    ''' <summary>Reads the screen where the status bar lies, up to its right end.</summary>
    <Fact>
    Public Sub AStatusPanelShowsItsTextAndIcon()
        App.Login("meier", "meier1")
        Dim icon As New Icon(SystemIcons.Error, 16, 16)
        Dim connected As Icon = MAIN.pConnected.Icon
        Ui(Sub()
               MAIN.pText.Text(3) = "WWWWWW"
               MAIN.pText.Icon(3) = icon
               MAIN.pConnected.Icon = icon
           End Sub)
        Threading.Thread.Sleep(300)
        Dim shot As Bitmap = Ui(Function()
                                    Dim b As New Bitmap(MAIN.Status.Width, MAIN.Status.Height)
                                    Using g As Graphics = Graphics.FromImage(b)
                                        g.CopyFromScreen(MAIN.Status.PointToScreen(Point.Empty), Point.Empty, b.Size)
                                    End Using
                                    MAIN.pConnected.Icon = connected
                                    Return b
                                End Function)
        Assert.True(Inked(shot, 2, 17), "text panel's icon")
        Assert.True(Inked(shot, 20, 80), "text panel's text")
        Assert.True(Inked(shot, 213, 219), "connection icon")
    End Sub

    Private Shared Function Inked(ByVal shot As Bitmap, ByVal fromX As Integer, ByVal toX As Integer) As Boolean
        For x As Integer = fromX To toX
            For y As Integer = 3 To 17
                If shot.GetPixel(x, y).ToArgb() <> Color.White.ToArgb() Then Return True
            Next
        Next
        Return False
    End Function
End Class
