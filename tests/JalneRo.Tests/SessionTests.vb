Imports JalneRo
Imports Xunit.Abstractions

<Assembly: TestCollectionOrderer("JalneRo.Tests.ExitLast", "JalneRo.Tests")>

''' <summary>
''' The session jobs: start (with its language file), login, site choice, menu rights, version
''' check (equal here), dummy login, log upload, log off.
''' </summary>
<Collection("App")>
Public Class SessionTests

    <Fact>
    Public Sub StartLeavesTheLoginFormActiveWithItsTexts()
        ' Proceed prepares the login form before it is checked. The user label must read Benutzer:
        ' from the language file, and the login button must have some text.
        App.Start()
        Ui(Sub() MAIN.frmLogin.Proceed())
        Assert.Same(MAIN.frmLogin, MAIN.ActiveWindow)
        Assert.Equal("Benutzer:", MAIN.frmLogin.lblUser.Text)
        Assert.False(String.IsNullOrEmpty(MAIN.frmLogin.btnLogin.Text))
    End Sub

    <Fact>
    Public Sub LoginGoesThroughTheSiteChoiceToTheMenuWithTheUsersRights()
        App.Start()
        ' The store is locked while the user row is changed. Clearing Standort makes the login
        ' pass through the site choice, and the chosen HH01 must then be written back to that row.
        SyncLock DalvozaServer.Store.Data
            ServerRows("User", "Login", "schulz")(0)("Standort") = ""
        End SyncLock
        App.Login("schulz", "schulz1")
        Assert.Same(MAIN.frmMenu, MAIN.ActiveWindow)
        Assert.Equal("Eva Schulz", MAIN.UserName)
        ' This user's rights enable the EL menu button and leave the RE button disabled.
        Assert.True(MAIN.frmMenu.btnELML.Enabled)
        Assert.False(MAIN.frmMenu.btnREML.Enabled)
        Assert.Equal("HH01", ServerRows("User", "Login", "schulz")(0)("Standort").ToString())
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefused()
        App.Start()
        Ui(Sub() MAIN.frmLogin.Proceed())
        Dim texts As List(Of String) = Answering(Sub()
                                                     MAIN.frmLogin.txtUser.Text = "meier"
                                                     MAIN.frmLogin.txtPassword.Text = "falsch"
                                                     Click(MAIN.frmLogin.btnLogin)
                                                 End Sub, "OK")
        ' A wrong password is refused with a message containing falsch, and the login form stays
        ' active.
        Assert.Contains("falsch", texts(0))
        Assert.Same(MAIN.frmLogin, MAIN.ActiveWindow)
    End Sub

    <Fact>
    Public Sub GetTxtGivesTheFilesTextAndWritesAMissingKeysDefaultBack()
        App.Start()
        ' The language file is kept as raw bytes and written back in Finally, so the default added
        ' here and the malformed content written below do not reach later tests.
        Dim saved As Byte() = IO.File.ReadAllBytes(ML.FileName)
        Try
            Dim doc As New Xml.XmlDocument
            doc.Load(ML.FileName)
            ' The expected text is read straight from the file's XML, so the test holds whatever
            ' wording the file has.
            Assert.Equal(doc.SelectSingleNode("language/Questions/Logoff").InnerText, Ui(Function() ML.GetTxt("Questions", "Logoff", "")))
            ' A key missing from the file returns the given default, and reloading the file must
            ' then find that default stored under language/Tests/Missing.
            Assert.Equal("Vorgabe", Ui(Function() ML.GetTxt("Tests", "Missing", "Vorgabe")))
            doc.Load(ML.FileName)
            Assert.Equal("Vorgabe", doc.SelectSingleNode("language/Tests/Missing").InnerText)
            ' A malformed file, loaded and written to, keeps what it holds.
            IO.File.WriteAllText(ML.FileName, "<language><Questions>")
            Ui(Sub() ML.FileName = ML.FileName)
            Ui(Function() ML.GetTxt("Tests", "Other", "Vorgabe"))
            Assert.Equal("<language><Questions>", IO.File.ReadAllText(ML.FileName))
        Finally
            ' After restoring the bytes, FileName is assigned again so the original content is
            ' loaded for the tests that follow.
            IO.File.WriteAllBytes(ML.FileName, saved)
            Ui(Sub() ML.FileName = ML.FileName)
        End Try
    End Sub

    <Fact>
    Public Sub DummyLoginGoesStraightToTheMenuAndEnablesExit()
        App.Start()
        Ui(Sub()
               MAIN.frmLogin.Proceed()
               ' User 9 with password 9 is the dummy login. The exit button is already enabled
               ' before login, the menu opens as Administrator, and the EL button stays disabled.
               MAIN.frmLogin.txtUser.Text = "9"
               MAIN.frmLogin.txtPassword.Text = "9"
           End Sub)
        Assert.True(MAIN.frmLogin.btnExit.Enabled)
        Ui(Sub() Click(MAIN.frmLogin.btnLogin))
        Assert.Same(MAIN.frmMenu, MAIN.ActiveWindow)
        Assert.Equal("Administrator", MAIN.UserName)
        Assert.False(MAIN.frmMenu.btnELML.Enabled)
    End Sub

    <Fact>
    Public Sub ALoggedErrorReachesTheServerWithTheNextScript()
        App.Login("meier", "meier1")
        ' The GUID makes the message unique, so the single UserLog row found by it comes from this
        ' run.
        Dim message As String = "Testfehler " & Guid.NewGuid().ToString()
        Ui(Sub()
               MAIN.Logger.Log(LogType.Error, ProcessId.EL, message)
               ' The error is logged first; the menu's Proceed then sends the next script, and the
               ' local log table must be empty afterwards.
               MAIN.frmMenu.Proceed()
           End Sub)
        Dim row As DataRow = ServerRows("UserLog", "Message", message)(0)
        ' Joining the three columns checks type E, the logged-in user and process EL in one
        ' comparison.
        Assert.Equal("E meier EL", String.Join(" ", row("Type"), row("UserId"), row("ProcessId")))
        Assert.Equal(0, MAIN.Data.Log.Count)
    End Sub

    <Fact>
    Public Sub LogOffAsksAndReturnsToTheLogin()
        App.Login("schulz", "schulz1")
        ' "Nein" is the default button, so Enter keeps the session.
        Assert.Equal("Nein", FocusedAnswer(Sub() Click(MAIN.frmMenu.btnLogoffML), "Nein"))
        Assert.Same(MAIN.frmMenu, MAIN.ActiveWindow)
        ' Ja logs off. The login form returns with its user field focused, so the first key typed
        ' goes there.
        Answering(Sub() Click(MAIN.frmMenu.btnLogoffML), "Ja")
        Assert.Same(MAIN.frmLogin, MAIN.ActiveWindow)
        Assert.True(HoldsFocus(MAIN.frmLogin.txtUser), "the user field takes the first key")
    End Sub

    <Fact>
    Public Sub ASetupEditDeclinedAfterASaveNeverReachesTheFile()
        App.Login("meier", "meier1")
        Dim saved As Byte() = IO.File.ReadAllBytes(MAIN.Cfg.FileName)
        Try
            Ui(Sub()
                   MAIN.frmSetup.Proceed()
                   ' The PrinterSN row is selected and DRUCKER1 is saved. DRUCKER2 is then typed
                   ' but not saved, and Cancel answered Nein must throw it away.
                   MAIN.frmSetup.lvwParameterML.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "PrinterSN").Selected = True
                   MAIN.frmSetup.txtValue.Focus()
                   MAIN.frmSetup.txtValue.Text = "DRUCKER1"
                   Click(MAIN.frmSetup.btnSaveML)
                   MAIN.frmSetup.txtValue.Text = "DRUCKER2"
               End Sub)
            Answering(Sub() Click(MAIN.frmSetup.btnCancelML), "Nein")
            ' The file is read after logging in again. It must still hold the saved DRUCKER1, not
            ' the later edit.
            App.Login("meier", "meier1")
            Dim file As New Xml.XmlDocument
            file.Load(MAIN.Cfg.FileName)
            Assert.Equal("DRUCKER1", file.SelectSingleNode("Configuration/General/@PrinterSN").Value)
        Finally
            ' The configuration bytes are restored and reloaded, so later tests do not see the
            ' printer changed here.
            IO.File.WriteAllBytes(MAIN.Cfg.FileName, saved)
            Ui(Sub() MAIN.Cfg.Load())
        End Try
    End Sub
End Class

''' <summary>The version check's update path ends the program, so this collection runs last.</summary>
<Collection("Exit")>
Public Class VersionUpdateTests

    <Fact>
    Public Sub ADifferentVersionStartsTheLoaderAndEndsTheProgram()
        Dim log As String = IO.Path.GetTempFileName()
        ' WCEDEVICE_LOG names a temporary file. The test expects the started command line to be
        ' written there, reads it and then deletes it.
        Environment.SetEnvironmentVariable("WCEDEVICE_LOG", log)
        App.Start()
        SyncLock DalvozaServer.Store.Data
            ' A client version on the server that differs from the program's version sends the
            ' login down the update path, which disposes the login form.
            DalvozaServer.Store.SetText(ServerRows("ClientVersion")(0), "Version", "1.3.0")
        End SyncLock
        App.Login("meier", "meier1")
        WaitFor(Function() MAIN.frmLogin.IsDisposed)
        Dim started As String = IO.File.ReadAllText(log).TrimEnd()
        IO.File.Delete(log)
        ' The recorded start must end with the loader's executable path followed by the argument
        ' cmdLine.
        Assert.EndsWith("\BrasaVio\BrasaVio.exe cmdLine", started)
    End Sub
End Class

''' <summary>Runs the collection "Exit" after all others.</summary>
Public Class ExitLast
    Implements ITestCollectionOrderer

    Public Function OrderTestCollections(ByVal collections As IEnumerable(Of ITestCollection)) As IEnumerable(Of ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        ' OrderBy on a Boolean puts False before True, so only the collection named Exit moves to
        ' the end. OrderBy is stable, so the other collections keep their order.
        Return collections.OrderBy(Function(c) c.DisplayName = "Exit")
    End Function
End Class
