Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

''' <summary>
''' Walks the running portal over HTTP as a browser would: keeps its cookies, follows redirects and
''' posts a page's form back with its hidden fields.
''' </summary>
Public Class Portal_Client
    Public Const Base As String = "http://localhost:8080"
    Private ReadOnly Client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})

    Public Property Url As String
    Public Property Html As String
    Public Property Last As HttpResponseMessage

    Public Function Open(Path As String) As String
        Return Send(Client.GetAsync(Base & Path))
    End Function

    Public Function Post(Fields As Dictionary(Of String, String)) As String
        Dim Form As New Dictionary(Of String, String)
        For Each M As Match In Regex.Matches(Html, "<input type=""hidden"" name=""([^""]+)"" id=""[^""]*"" value=""([^""]*)""")
            Form(M.Groups(1).Value) = WebUtility.HtmlDecode(M.Groups(2).Value)
        Next
        For Each Field In Fields
            Form(Field.Key) = Field.Value
        Next
        Return Send(Client.PostAsync(Url, New FormUrlEncodedContent(Form)))
    End Function

    ''' <summary>Posts back what a control's __doPostBack('target','argument') call on the page names.</summary>
    Public Function Post_Event(Argument_Pattern As String) As String
        Dim M As Match = Regex.Match(WebUtility.HtmlDecode(Html), "__doPostBack\('([^']+)','(" & Argument_Pattern & ")'\)")
        If Not M.Success Then Throw New InvalidOperationException("no postback " & Argument_Pattern & " on " & Url)
        Return Post(New Dictionary(Of String, String) From {{"__EVENTTARGET", M.Groups(1).Value}, {"__EVENTARGUMENT", M.Groups(2).Value}})
    End Function

    Public Function Sign_In(User As String, Pass As String, Optional Captcha As String = Nothing) As String
        Open("/Login.aspx")
        Dim Code As String = Regex.Match(Html, "captcha-code"" dir=""ltr"">(\w+)").Groups(1).Value
        Return Post(New Dictionary(Of String, String) From {{"inputuser", User}, {"inputPassword", Pass}, {"RadCaptcha1", If(Captcha, Code)}, {"btn_login", "ورود"}})
    End Function

    ''' <summary>The page's text without tags and scripts.</summary>
    Public ReadOnly Property Text As String
        Get
            Dim Plain As String = Regex.Replace(Regex.Replace(Html, "(?s)<script.*?</script>", ""), "<[^>]+>", " ")
            Return Regex.Replace(WebUtility.HtmlDecode(Plain), "\s+", " ")
        End Get
    End Property

    Public Function Value_Of(Id As String) As String
        Return WebUtility.HtmlDecode(Regex.Match(Html, "id=""" & Id & """[^>]*value=""([^""]*)""|value=""([^""]*)""[^>]*id=""" & Id & """").Result("$1$2"))
    End Function

    Private Function Send(Request As Task(Of HttpResponseMessage)) As String
        Last = Request.Result
        Url = Last.RequestMessage.RequestUri.ToString()
        Html = Last.Content.ReadAsStringAsync().Result
        Return Html
    End Function
End Class
