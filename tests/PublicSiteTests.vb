Imports System.Net.Http

Public Class PublicSiteTests
    ''' <summary>Opens form.aspx and sends it with this phone and latitude, in city 3.</summary>
    Private Shared Function SubmitForm(b As Browser, phone As String, latitude As String) As String
        b.Open("form.aspx")
        Return b.Post("btnAdd", "txtLatitude", latitude, "txtLogitude", "44.01", "txtName", "Green Door",
                      "txtPhone", phone, "ddlType", "2", "txtDescription", "Blue gate", "ddlCity", "3", "txtCaptcha", "ok")
    End Function

    <Fact>
    Public Sub PlaceIsRegisteredEndToEndAsPending()
        Dim b As New Browser()
        SubmitForm(b, "07790000001", "36.19")
        Assert.Equal("approval.aspx", b.Page)
        Assert.Equal("Green Door", b.Text("LabelName"))
        Assert.Equal("Duhok", b.Text("LabelCity"))
        Assert.Equal("36.19", b.Text("LabelLat"))

        b.Post("linkbtoonEdit")
        Assert.Equal("form.aspx", b.Page)
        Assert.Contains("value=""07790000001""", b.Html)
        Assert.Contains("<option selected=""selected"" value=""3"">", b.Html)
        Assert.Contains("Blue gate</textarea>", b.Html)
        b.Post("btnAdd", "txtName", "Green Door 2", "txtDescription", "")
        Assert.Equal("Green Door 2", b.Text("LabelName"))

        b.Post("LinkButtonShowFormHideConfirm")
        Dim code = b.Text("Lable_conf_message")
        Assert.Matches("^\d{6}$", code)
        b.Post("buttonConfirm", "textBox_confirmation", "000000x")
        Assert.Contains("Wrong confirmation code", b.Html)
        b.Post("buttonConfirm", "textBox_confirmation", code)
        Assert.Equal("congrats.aspx", b.Page)
        Assert.Equal("36.19|44.01|2|3|Green Door 2||0",
                     Db.Query("SELECT p_latitude, p_longitude, p_type, p_city, p_name, description, approved FROM places WHERE p_phoneNumber = '07790000001'"))

        b.Open("approval.aspx")
        Assert.Equal("form.aspx", b.Page)
    End Sub

    <Fact>
    Public Sub UsedPhoneAndMissingLocationAreRefused()
        Dim b As New Browser()
        b.Open("form.aspx")
        b.Post("btnAdd", "txtLatitude", "1", "txtLogitude", "2", "txtPhone", "07700000002", "txtCaptcha", "ok")
        Assert.Equal("phone number already used", b.Text("lblPhoneFeedback"))

        SubmitForm(b, "07790000002", "")
        Assert.Equal("form.aspx", b.Page)
        Assert.Contains("Location Required", b.Html)

        Dim fresh As New Browser()
        fresh.Open("approval.aspx")
        Assert.Equal("form.aspx", fresh.Page)
    End Sub

    <Fact>
    Public Sub CaptchaTokenFromTheWidgetVerifiesOnce()
        Dim client As New HttpClient()
        Dim script = client.GetStringAsync("http://127.0.0.1:8081/api.js").Result
        Dim token = Regex.Match(script, "\('([0-9a-f]{32})'\)").Groups(1).Value
        Dim verify = Function(t As String) client.PostAsync(Browser.Root & "form.aspx/VerifyCaptcha",
            New StringContent("{""response"":""" & t & """}", Text.Encoding.UTF8, "application/json")).Result.Content.ReadAsStringAsync().Result
        Assert.Contains("\""success\"": true", verify(token))
        Assert.Contains("\""success\"": false", verify(token))
        Assert.Contains("\""success\"": false", verify("made-up"))
    End Sub

    <Fact>
    Public Sub DetailsShowEachTypeAndSendOthersHome()
        Dim b As New Browser()
        For Each type In {"1|Admins|admins.png", "2|Suppliers|Suppliers.png", "3|Users|Users.png"}
            Dim parts = type.Split("|"c)
            b.Open("Details.aspx?type=" & parts(0))
            Assert.Equal(parts(1), b.Text("lblType"))
            Assert.Contains("assetsFrontEnd/images/" & parts(2), b.Html)
            Assert.False(String.IsNullOrEmpty(b.Text("labelDetails")))
        Next
        b.Open("Details.aspx?type=9")
        Assert.Equal("home.aspx", b.Page)
    End Sub
End Class
