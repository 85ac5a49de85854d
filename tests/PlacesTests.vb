''' <summary>
''' Checks the admin's place pages against the seeded places: the pending list, approving place 3
''' from its review page, the detail page, HTML-encoding of stored markup on both the admin and the
''' user side, and redirects for a missing or unknown id. The approval writes to the shared
''' database.
''' </summary>
Public Class PlacesTests
    <Fact>
    Public Sub ReviewedPlaceIsApprovedAndLeavesThePendingList()
        Dim b = Browser.Admin()
        b.Open("pendingPlaces.aspx")
        Assert.Contains("ReviewAndApprove.aspx?id=3", b.Html)
        Assert.Contains("Duhok", b.Html)

        b.Open("ReviewAndApprove.aspx?id=3")
        Assert.Equal("Hill Office", b.Text("LabelName"))
        Assert.Equal("07700000003", b.Text("LabelPhone"))
        Assert.Equal("Duhok", b.Text("LabelCity"))
        ' LabelApproved shows the raw flag: 0 here, and 1 in the places.aspx row checked below.
        Assert.Equal("0", b.Text("LabelApproved"))
        b.Post("linkApprove")
        Assert.Equal("pendingPlaces.aspx", b.Page)
        ' Place 3 leaves the pending list while place 2 stays, so only the reviewed place was
        ' approved.
        Assert.DoesNotContain("ReviewAndApprove.aspx?id=3", b.Html)
        Assert.Contains("ReviewAndApprove.aspx?id=2", b.Html)

        b.Open("places.aspx")
        ' Assert.Matches reads the string as a regular expression; it has no special characters,
        ' so it matches this row literally.
        Assert.Matches("<td>3</td><td>Hill Office</td><td>07700000003</td><td>Duhok</td><td>1</td>", b.Html)
    End Sub

    <Fact>
    Public Sub DisplayShowsAPlace()
        Dim b = Browser.Admin()
        b.Open("places.aspx")
        Assert.Contains("display.aspx?id=1", b.Html)
        b.Open("display.aspx?id=1")
        Assert.Equal("Blue House", b.Text("LabelName"))
        Assert.Equal("Sulaymanyah", b.Text("LabelCity"))
        Assert.Equal("35.5613", b.Text("LabelLat"))
        Assert.Equal("Near the park", b.Text("LabelDescription"))
    End Sub

    <Fact>
    Public Sub MarkupInAPlaceShowsAsText()
        Dim admin = Browser.Admin()
        admin.Open("display.aspx?id=4")
        Dim user = Browser.SignedIn(Seed.UserPhone, Seed.UserPass)
        ' The user finds the same place through search.
        user.Post("bSearch", "tSearch", "07700000004")
        For Each b In {admin, user}
            ' Stored &, < and > must come back HTML-encoded on both pages, so they show as text.
            Assert.Contains("Fish &amp; Chips &lt;Best&gt;", b.Html)
            Assert.Contains("Tea &lt;i&gt;and&lt;/i&gt; cake", b.Html)
        Next
    End Sub

    <Fact>
    Public Sub MissingOrUnknownIdGoesToPlaces()
        Dim b = Browser.Admin()
        ' Both pages send a missing id and an unknown id alike to places.aspx.
        For Each page In {"display.aspx", "display.aspx?id=999", "ReviewAndApprove.aspx", "ReviewAndApprove.aspx?id=999"}
            b.Open(page)
            Assert.Equal("places.aspx", b.Page)
        Next
    End Sub
End Class
