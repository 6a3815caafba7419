Imports JalneRo

''' <summary>The session jobs: start, login, site choice, menu rights, version check.</summary>
<Collection("App")>
Public Class SessionTests

    <Fact>
    Public Sub StartLeavesTheLoginFormActiveWithItsTexts()
        App.Start()
        Ui(Sub() MAIN.frmLogin.Proceed())
        Assert.Same(MAIN.frmLogin, MAIN.ActiveWindow)
        Assert.Equal("Benutzer:", MAIN.frmLogin.lblUser.Text)
        Assert.False(String.IsNullOrEmpty(MAIN.frmLogin.btnLogin.Text))
        Assert.NotNull(MAIN.frmBS12)
    End Sub

    <Fact>
    Public Sub LoginGoesThroughTheSiteChoiceToTheMenuWithTheUsersRights()
        App.Login("schulz", "schulz1")
        Assert.Same(MAIN.frmMenu, MAIN.ActiveWindow)
        Assert.Equal("Eva Schulz", MAIN.UserName)
        Assert.True(MAIN.frmMenu.btnELML.Enabled)
        Assert.False(MAIN.frmMenu.btnREML.Enabled)
        Assert.NotEqual("", ServerRows("User", "Login", "schulz")(0)("Standort").ToString())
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
        Assert.Contains("falsch", texts(0))
        Assert.Same(MAIN.frmLogin, MAIN.ActiveWindow)
    End Sub
End Class
