Imports JalneRo
Imports OpenNETCF.Windows.Forms

''' <summary>The device replacement as the program uses it: list keys, the server watcher.</summary>
<Collection("App")>
Public Class StubsTests

    <Fact>
    Public Sub UpAndDownMoveTheListSelectionAndStopAtItsEnds()
        App.Start()
        Dim seen As New List(Of Integer)
        Dim handled As New List(Of Boolean)
        Ui(Sub()
               Dim list As New SmartList
               For Each text As String In {"4711", "4712", "4713"}
                   list.Items.Add(New SmartListItem(text))
               Next
               AddHandler list.SelectedIndexChanged, Sub() seen.Add(list.SelectedIndex)
               ' Starting with no selection, four Downs give 0, 1 and 2, then nothing at the last
               ' item. Three Ups give 1 and 0, then nothing at the first item. That makes five
               ' events for seven keys, and every key must be marked handled.
               For Each key As Keys In {Keys.Down, Keys.Down, Keys.Down, Keys.Down, Keys.Up, Keys.Up, Keys.Up}
                   Dim e As New KeyEventArgs(key)
                   MAIN.SelectPosition(e, list)
                   handled.Add(e.Handled)
               Next
           End Sub)
        Assert.Equal({0, 1, 2, 1, 0}, seen)
        Assert.DoesNotContain(False, handled)
    End Sub

    <Fact>
    Public Sub TheWatcherReportsTheReachableServer()
        App.Start()
        Dim connected As Boolean
        Dim watcher As IpReachWatcher = Ui(Function() New IpReachWatcher("127.0.0.1"))
        AddHandler watcher.ServerConnectedChanged, Sub(sender, e) connected = e.Connected
        Ui(Sub() watcher.Enabled = True)
        WaitFor(Function() connected)
        Ui(Sub() watcher.Enabled = False)
    End Sub
End Class
