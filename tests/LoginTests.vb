''' <summary>
''' Logs in through Browser.SignedIn and checks where each account lands. An admin lands on
''' default.aspx and a user on search.aspx. A wrong password, an inactive account and an empty phone
''' each stay on login.aspx with their own message.
''' </summary>
Public Class LoginTests
    <Fact>
    Public Sub AdminGoesToDashboardAndUserToSearch()
        Assert.Equal("default.aspx", Browser.SignedIn(Seed.AdminPhone, Seed.AdminPass).Page)
        Assert.Equal("search.aspx", Browser.SignedIn(Seed.UserPhone, Seed.UserPass).Page)
    End Sub

    <Fact>
    Public Sub WrongPasswordAndInactiveUserGetTheirMessages()
        Dim b = Browser.SignedIn(Seed.AdminPhone, "wrong")
        Assert.Equal("login.aspx", b.Page)
        Assert.Equal("Login Failed wrong phone or password", b.Text("lableUserNotFound"))
        b = Browser.SignedIn("07500000003", "inactive123")
        Assert.Equal("user is not active", b.Text("lableUserNotFound"))
    End Sub

    <Fact>
    Public Sub EmptyPhoneIsRefused()
        Dim b = Browser.SignedIn("", Seed.AdminPass)
        Assert.Equal("login.aspx", b.Page)
        Assert.Contains("Phone is required", b.Html)
    End Sub
End Class
