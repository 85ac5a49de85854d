''' <summary>
''' Checks the user's search: a found approved place with its map link and QR image, no result for
''' pending or unknown numbers, the search_log row each search writes, and which sessions may open
''' search.aspx. Images come inline as base64 data URIs; Images decodes each one, and AssertPng
''' looks only at the first four bytes of the PNG signature, not at the picture.
''' </summary>
Public Class SearchTests
    ''' <summary>The PNG bytes of each data-URI image on the page.</summary>
    Private Shared Function Images(html As String) As IEnumerable(Of Byte())
        ' Convert.FromBase64String throws on malformed base64, so a broken image fails the test
        ' here.
        Return Regex.Matches(html, "src=""data:image/png;base64,([^""]+)""").Select(Function(m) Convert.FromBase64String(m.Groups(1).Value))
    End Function

    Private Shared Sub AssertPng(image As Byte())
        Assert.Equal(New Byte() {&H89, &H50, &H4E, &H47}, image.Take(4))
    End Sub

    <Fact>
    Public Sub UserFindsAnApprovedPlaceWithItsQrCodeAndTheSearchIsLogged()
        Dim b = Browser.SignedIn(Seed.UserPhone, Seed.UserPass)
        b.Post("bSearch", "tSearch", "07700000001")
        Assert.Equal("Blue House", b.Text("LabelName"))
        Assert.Equal("Sulaymanyah", b.Text("LabelCity"))
        Assert.Contains("query=35.5613,45.4370", b.Html)
        AssertPng(Images(b.Html).Single())
        ' The newest search_log row holds the searched phone and the searcher's id, 2 for the seed
        ' user, joined by sqlite3's |.
        Assert.Equal("07700000001|2", Db.Query("SELECT keyword, sysUser_id FROM search_log ORDER BY s_id DESC LIMIT 1"))
    End Sub

    <Fact>
    Public Sub PendingOrUnknownNumberShowsNoResult()
        Dim b = Browser.SignedIn(Seed.UserPhone, Seed.UserPass)
        ' 07700000002 belongs to place 2, which is still pending, and 07799999999 matches no
        ' place.
        For Each phone In {"07700000002", "07799999999"}
            b.Post("bSearch", "tSearch", phone)
            Assert.Contains("No approved place has this phone number.", b.Html)
            ' Text returns Nothing when no element has this id, so no result block was rendered.
            Assert.Null(b.Text("LabelName"))
        Next
    End Sub

    <Fact>
    Public Sub SearchNeedsAUserSession()
        Dim anonymous As New Browser()
        anonymous.Open("search.aspx")
        Assert.Equal("login.aspx", anonymous.Page)
        ' An admin session is refused too, so search.aspx needs a user session.
        Dim admin = Browser.Admin()
        admin.Open("search.aspx")
        Assert.Equal("login.aspx", admin.Page)
    End Sub

    <Fact>
    Public Sub FrontEndLogoutGoesHomeAndClosesSearch()
        Dim b = Browser.SignedIn(Seed.UserPhone, Seed.UserPass)
        b.Post("LnkLogout")
        ' The front-end logout lands on home.aspx, and search.aspx then asks for a login.
        Assert.Equal("home.aspx", b.Page)
        b.Open("search.aspx")
        Assert.Equal("login.aspx", b.Page)
    End Sub

    <Fact>
    Public Sub QrCodePageHoldsAPngImage()
        AssertPng(Images(New Browser().Open("qrCode.aspx")).Single())
    End Sub
End Class
