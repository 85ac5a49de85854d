' Stand-in for Google's reCAPTCHA service, which cannot be reached here. It serves the widget
' script api.js and the api/siteverify check that form.aspx and its VerifyCaptcha call.
Imports System.Net
Imports System.Text

Module Program
    ' Tokens handed out by api.js; True once verified.
    Private ReadOnly issued As New Dictionary(Of String, Boolean)

    ''' <summary>Arguments: the address to listen on (host:port) and the secret the site verifies with.</summary>
    Sub Main(args As String())
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://" & args(0) & "/")
        listener.Start()
        Do
            Dim context = listener.GetContext()
            Dim query = context.Request.QueryString
            Dim body = ""
            Select Case context.Request.Url.AbsolutePath
                Case "/api.js"
                    context.Response.ContentType = "application/javascript"
                    body = Widget(Issue())
                Case "/api/siteverify"
                    context.Response.ContentType = "application/json"
                    body = Verify(args(1), query("secret"), query("response"))
                Case Else
                    context.Response.StatusCode = 404
            End Select
            Dim bytes = Encoding.UTF8.GetBytes(body)
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.Close()
        Loop
    End Sub

    Private Function Issue() As String
        Dim token = Guid.NewGuid().ToString("N")
        issued(token) = False
        Return token
    End Function

    ''' <summary>Success only for the right secret and a token issued here and not verified before.</summary>
    Private Function Verify(secret As String, givenSecret As String, token As String) As String
        Dim used As Boolean
        Dim reason As String = Nothing
        If givenSecret <> secret Then
            reason = "invalid-input-secret"
        ElseIf token Is Nothing OrElse Not issued.TryGetValue(token, used) Then
            reason = "invalid-input-response"
        ElseIf used Then
            reason = "timeout-or-duplicate"
        Else
            issued(token) = True
            Return "{""success"": true}"
        End If
        Return "{""success"": false, ""error-codes"": [""" & reason & """]}"
    End Function

    ''' <summary>Draws a checkbox into each g-recaptcha element; ticking it hands the token to the
    ''' element's data-callback.</summary>
    Private Function Widget(token As String) As String
        Return "document.querySelectorAll('.g-recaptcha').forEach(function (el) {
    var box = document.createElement('input');
    box.type = 'checkbox';
    box.id = 'recaptcha-checkbox';
    var label = document.createElement('label');
    label.htmlFor = box.id;
    label.textContent = ' I\'m not a robot';
    box.onchange = function () { if (box.checked) window[el.getAttribute('data-callback')]('" & token & "'); };
    el.appendChild(box);
    el.appendChild(label);
});
"
    End Function
End Module
