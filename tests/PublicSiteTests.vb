Imports System.Net.Http

Public Class PublicSiteTests
    ''' <summary>A token of the reCAPTCHA replacement, as its widget hands it to the page.</summary>
    Private Shared Function Token() As String
        ' Each request for api.js issues a new token, so each call gives a token that has not been
        ' verified yet.
        Dim script = New HttpClient().GetStringAsync("http://127.0.0.1:8081/api.js").Result
        ' The widget script hands the token to the callback as a quoted 32-hex-digit argument, and
        ' the regex picks it out of that call.
        Return Regex.Match(script, "\('([0-9a-f]{32})'\)").Groups(1).Value
    End Function

    ''' <summary>Opens form.aspx and sends it with this phone and latitude, in city 3, the captcha ticked.</summary>
    Private Shared Function SubmitForm(b As Browser, phone As String, latitude As String) As String
        b.Open("form.aspx")
        ' txtCaptcha carries the token that the widget's callback would put on the page; city 3
        ' shows as Duhok.
        Return b.Post("btnAdd", "txtLatitude", latitude, "txtLogitude", "44.01", "txtName", "Green Door",
                      "txtPhone", phone, "ddlType", "2", "txtDescription", "Blue gate", "ddlCity", "3", "txtCaptcha", Token())
    End Function

    <Fact>
    Public Sub PlaceIsRegisteredEndToEndAsPending()
        Dim b As New Browser()
        SubmitForm(b, "07790000001", "36.19")
        ' A valid submit leads to approval.aspx, which echoes back the entered values.
        Assert.Equal("approval.aspx", b.Page)
        Assert.Equal("Green Door", b.Text("LabelName"))
        Assert.Equal("Duhok", b.Text("LabelCity"))
        Assert.Equal("36.19", b.Text("LabelLat"))

        ' The edit link returns to form.aspx with the values kept: the phone in its input, city 3
        ' selected, and the description inside the textarea.
        b.Post("linkbtoonEdit")
        Assert.Equal("form.aspx", b.Page)
        Assert.Contains("value=""07790000001""", b.Html)
        Assert.Contains("<option selected=""selected"" value=""3"">", b.Html)
        Assert.Contains("Blue gate</textarea>", b.Html)
        ' Post keeps every other field from the refilled form; the description is cleared, and a
        ' new token is needed because each token verifies only once.
        b.Post("btnAdd", "txtName", "Green Door 2", "txtDescription", "", "txtCaptcha", Token())
        Assert.Equal("Green Door 2", b.Text("LabelName"))

        b.Post("LinkButtonShowFormHideConfirm")
        ' Showing the confirmation step puts the six-digit code on the page, where the test reads
        ' it.
        Dim code = b.Text("Lable_conf_message")
        Assert.Matches("^\d{6}$", code)
        b.Post("buttonConfirm", "textBox_confirmation", "000000x")
        Assert.Contains("Wrong confirmation code", b.Html)
        b.Post("buttonConfirm", "textBox_confirmation", code)
        Assert.Equal("congrats.aspx", b.Page)
        ' sqlite3 joins the columns with |, so the cleared description gives the double bar, and
        ' approved 0 leaves the place pending.
        Assert.Equal("36.19|44.01|2|3|Green Door 2||0",
                     Db.Query("SELECT p_latitude, p_longitude, p_type, p_city, p_name, description, approved FROM places WHERE p_phoneNumber = '07790000001'"))

        b.Open("approval.aspx")
        ' Once the place is confirmed, approval.aspx sends the browser back to form.aspx.
        Assert.Equal("form.aspx", b.Page)
    End Sub

    <Fact>
    Public Sub UsedPhoneAndMissingLocationAreRefused()
        Dim b As New Browser()
        b.Open("form.aspx")
        ' Only some fields are sent; the phone belongs to seeded place 2, so the form reports it
        ' as used.
        b.Post("btnAdd", "txtLatitude", "1", "txtLogitude", "2", "txtPhone", "07700000002", "txtCaptcha", Token())
        Assert.Equal("phone number already used", b.Text("lblPhoneFeedback"))

        ' An empty latitude keeps the form open with the location message.
        SubmitForm(b, "07790000002", "")
        Assert.Equal("form.aspx", b.Page)
        Assert.Contains("Location Required", b.Html)

        Dim fresh As New Browser()
        ' A new session that has submitted nothing is also sent from approval.aspx to form.aspx.
        fresh.Open("approval.aspx")
        Assert.Equal("form.aspx", fresh.Page)
    End Sub

    <Fact>
    Public Sub FormWithoutCaptchaAndEmptyCodeWithoutOneMadeAreRefused()
        Dim b As New Browser()
        b.Open("form.aspx")
        ' No txtCaptcha value is sent, and the page stays on form.aspx.
        b.Post("btnAdd", "txtLatitude", "36.2", "txtLogitude", "44.01", "txtPhone", "07790000003")
        Assert.Equal("form.aspx", b.Page)

        SubmitForm(b, "07790000003", "36.2")
        Assert.Equal("approval.aspx", b.Page)
        ' approved=yes opens the confirmation step before any code has been made, so an empty code
        ' must not match, and nothing is stored.
        b.Open("approval.aspx?approved=yes")
        b.Post("buttonConfirm", "textBox_confirmation", "")
        Assert.Equal("approval.aspx", b.Page)
        Assert.Equal("", Db.Query("SELECT p_id FROM places WHERE p_phoneNumber = '07790000003'"))
    End Sub

    <Fact>
    Public Sub PlaceThatCannotBeStoredIsReported()
        Dim b As New Browser()
        ' The test database refuses this phone, so the insert fails even after the correct code.
        SubmitForm(b, Seed.RefusedPlacePhone, "36.3")
        b.Post("LinkButtonShowFormHideConfirm")
        b.Post("buttonConfirm", "textBox_confirmation", b.Text("Lable_conf_message"))
        Assert.Equal("approval.aspx", b.Page)
        ' The failure is shown in a script alert, and the browser stays on approval.aspx.
        Assert.Contains("alert('Error Occured", b.Html)
    End Sub

    <Fact>
    Public Sub CaptchaTokenFromTheWidgetVerifiesOnce()
        Dim client As New HttpClient()
        Dim token = PublicSiteTests.Token()
        ' Calls the page method VerifyCaptcha directly with a JSON body; the asserted replies
        ' contain escaped quotes because the verification JSON comes back inside a JSON string.
        Dim verify = Function(t As String) client.PostAsync(Browser.Root & "form.aspx/VerifyCaptcha",
            New StringContent("{""response"":""" & t & """}", Text.Encoding.UTF8, "application/json")).Result.Content.ReadAsStringAsync().Result
        Assert.Contains("\""success\"": true", verify(token))
        ' The second use fails because the verifier marks the token as used, and a token it never
        ' issued fails as well.
        Assert.Contains("\""success\"": false", verify(token))
        Assert.Contains("\""success\"": false", verify("made-up"))
    End Sub

    <Fact>
    Public Sub DetailsShowEachTypeAndSendOthersHome()
        Dim b As New Browser()
        ' Each entry holds the type id, its label and its image file, separated by |.
        For Each type In {"1|Admins|admins.png", "2|Suppliers|Suppliers.png", "3|Users|Users.png"}
            Dim parts = type.Split("|"c)
            b.Open("Details.aspx?type=" & parts(0))
            Assert.Equal(parts(1), b.Text("lblType"))
            Assert.Contains("assetsFrontEnd/images/" & parts(2), b.Html)
            Assert.False(String.IsNullOrEmpty(b.Text("labelDetails")))
        Next
        ' An unknown type sends the browser to home.aspx.
        b.Open("Details.aspx?type=9")
        Assert.Equal("home.aspx", b.Page)
    End Sub
End Class
