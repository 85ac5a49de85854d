''' <summary>
''' Drives the admin pages through Browser, signed in as the seed admin or the seed user, and checks
''' each result in the served HTML, by a fresh login through Browser.SignedIn or by querying the
''' database through Db. Each test opens its own sessions, but all tests share one database, so
''' every new account gets its own phone number. Where a test lands after login tells the role:
''' default.aspx for an admin, search.aspx for a user, and login.aspx when the login is refused.
''' </summary>
Public Class AdminAreaTests
    ''' <summary>Opens the add form of admins.aspx or costumers.aspx, fills it (email left empty) and sends it.</summary>
    Private Shared Sub AddAccount(b As Browser, phone As String, role As String)
        ' LinkButton4 is a postback link, so Post sends it as __EVENTTARGET; the add form's fields
        ' only appear in the HTML after this step.
        b.Post("LinkButton4")
        ' The role string is also used as the last name, and the two password fields carry the
        ' same value.
        b.Post("btnAdd", "txtFname", "New", "txtLname", role, "txtPhone", phone, "ddlRole", role, "ddlCity", "2", "txtPass", "secret1", "txtConfPass", "secret1")
    End Sub

    <Fact>
    Public Sub AdminPagesNeedAnAdminSession()
        ' One signed-in user is kept for every page, so each page is checked against a non-admin
        ' session as well as against no session.
        Dim user = Browser.SignedIn(Seed.UserPhone, Seed.UserPass)
        ' changepassword.aspx is checked with a uid, so the redirect comes from the missing admin
        ' session and not from the missing id.
        For Each page In {"default.aspx", "admins.aspx", "costumers.aspx", "changepassword.aspx?uid=2"}
            Dim anonymous As New Browser()
            anonymous.Open(page)
            Assert.Equal("login.aspx", anonymous.Page)
            user.Open(page)
            Assert.Equal("login.aspx", user.Page)
        Next
    End Sub

    <Fact>
    Public Sub NameShowsAndLogoutClosesThePages()
        Dim b = Browser.Admin()
        Assert.Equal("Site Admin", b.Text("LablabelName"))
        b.Post("lnkLogout")
        Assert.Equal("login.aspx", b.Page)
        b.Open("default.aspx")
        Assert.Equal("login.aspx", b.Page)
    End Sub

    <Fact>
    Public Sub DashboardCountsFollowTheDatabase()
        ' Captures every dashboard number in page order; Db.Query returns text, so strings are
        ' compared, and the four counts must appear in this exact order.
        Dim numbers = Regex.Matches(Browser.Admin().Html, "<span class=""num"">(\d+)</span>").Select(Function(m) m.Groups(1).Value)
        Assert.Equal({Db.Query("SELECT COUNT(*) FROM users WHERE role = 'user' AND deleted = 0"),
                      Db.Query("SELECT COUNT(*) FROM places"),
                      Db.Query("SELECT COUNT(*) FROM places WHERE approved = 0"),
                      Db.Query("SELECT COUNT(*) FROM cities")}, numbers)
    End Sub

    <Fact>
    Public Sub AddedAdminLogsInAndOnceDeletedIsGone()
        Dim b = Browser.Admin()
        b.Open("admins.aspx")
        AddAccount(b, "07510000001", "admin")
        Assert.Contains("07510000001", b.Html)
        ' A separate Browser logs in with the new credentials, and an admin lands on default.aspx.
        Assert.Equal("default.aspx", Browser.SignedIn("07510000001", "secret1").Page)

        ' Finds the table row holding the new phone and takes the name of that row's LinkButton2
        ' from its __doPostBack call; the (?!</tr>) guards keep the match inside one row, so the
        ' delete link of a neighbouring account cannot be picked.
        Dim row = Regex.Match(b.Html, "<tr>(?:(?!</tr>)[\s\S])*?07510000001(?:(?!</tr>)[\s\S])*?__doPostBack\(&#39;([^&]*LinkButton2)&#39;")
        b.Post(row.Groups(1).Value)
        Assert.DoesNotContain("07510000001", b.Html)
        ' The seed admin is still listed, so only the chosen row was removed.
        Assert.Contains(Seed.AdminPhone, b.Html)
        Assert.Equal("login.aspx", Browser.SignedIn("07510000001", "secret1").Page)
    End Sub

    <Fact>
    Public Sub AddedCustomerLogsInAndCancelHidesTheForm()
        Dim b = Browser.Admin()
        b.Open("costumers.aspx")
        AddAccount(b, "07520000001", "user")
        Assert.Contains("07520000001", b.Html)
        ' An account added on costumers.aspx with role user lands on search.aspx at login.
        Assert.Equal("search.aspx", Browser.SignedIn("07520000001", "secret1").Page)

        b.Post("LinkButton4")
        Assert.Contains("txtFname", b.Html)
        b.Post("LinkButtonCancel")
        Assert.DoesNotContain("txtFname", b.Html)
    End Sub

    <Fact>
    Public Sub ChangedPasswordLogsInAndTheOldOneNoLonger()
        Dim b = Browser.Admin()
        b.Open("changepassword.aspx?uid=4")
        ' Account 4 has phone 07500000004, and the page shows its current password, which is still
        ' UserPass.
        Assert.Equal(Seed.UserPass, b.Text("LblOldPass"))
        b.Post("btnAdd", "txtPass", "changed9", "txtConfPass", "changed9")
        Assert.Equal("costumers.aspx", b.Page)
        Assert.Equal("search.aspx", Browser.SignedIn("07500000004", "changed9").Page)
        Assert.Equal("login.aspx", Browser.SignedIn("07500000004", Seed.UserPass).Page)

        ' Without a uid the page sends the admin back to costumers.aspx.
        b.Open("changepassword.aspx")
        Assert.Equal("costumers.aspx", b.Page)
    End Sub
End Class
