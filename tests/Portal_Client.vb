Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

''' <summary>
''' Walks the running portal over HTTP as a browser would: keeps its cookies, follows redirects and
''' posts a page's form back with its fields.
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

    ''' <summary>
    ''' The page's form as a browser sends it: hidden and text inputs, checked boxes and selected
    ''' options, with Fields (by name or by control ID) set on top; a Nothing value leaves one out.
    ''' </summary>
    Public Function Form_Fields(Fields As Dictionary(Of String, String)) As Dictionary(Of String, String)
        Dim Form As New Dictionary(Of String, String)
        For Each M As Match In Regex.Matches(Html, "<input\b[^>]*>")
            Dim Kind As String = Attribute(M.Value, "type").ToLower()
            If Attribute(M.Value, "name") = "" OrElse {"submit", "image", "button", "file"}.Contains(Kind) Then Continue For
            If (Kind = "checkbox" OrElse Kind = "radio") AndAlso Not M.Value.Contains("checked") Then Continue For
            Form(Attribute(M.Value, "name")) = If(Kind = "checkbox" AndAlso Not M.Value.Contains("value="), "on", Attribute(M.Value, "value"))
        Next
        For Each M As Match In Regex.Matches(Html, "(?s)<select\b([^>]*)>(.*?)</select>")
            Dim Chosen As Match = Regex.Match(M.Groups(2).Value, "<option[^>]*selected[^>]*>")
            If Not Chosen.Success Then Chosen = Regex.Match(M.Groups(2).Value, "<option[^>]*>")
            If Chosen.Success Then Form(Attribute(M.Groups(1).Value, "name")) = Attribute(Chosen.Value, "value")
        Next
        For Each Field In Fields
            Dim Name As String = Regex.Match(Html, "name=""([^""]*\$" & Regex.Escape(Field.Key) & ")""").Groups(1).Value
            If Name = "" Then Name = Field.Key
            If Field.Value Is Nothing Then Form.Remove(Name) Else Form(Name) = Field.Value
        Next
        Return Form
    End Function

    Public Function Post(Fields As Dictionary(Of String, String)) As String
        Return Send(Client.PostAsync(Url, New FormUrlEncodedContent(Form_Fields(Fields))))
    End Function

    ''' <summary>Posts the form as multipart data, with a file in the file input whose ID ends with File_Id.</summary>
    Public Function Post_File(Fields As Dictionary(Of String, String), File_Id As String, File_Name As String, Data As Byte()) As String
        Dim Content As New MultipartFormDataContent()
        For Each Field In Form_Fields(Fields)
            Content.Add(New StringContent(Field.Value), Field.Key)
        Next
        Content.Add(New ByteArrayContent(Data), Regex.Match(Html, "name=""([^""]*\$" & File_Id & ")""").Groups(1).Value, File_Name)
        Return Send(Client.PostAsync(Url, Content))
    End Function

    ''' <summary>Posts back what a control's __doPostBack('target','argument') call on the page names.</summary>
    Public Function Post_Event(Argument_Pattern As String, Optional Target_Pattern As String = "[^']+") As String
        Dim M As Match = Regex.Match(WebUtility.HtmlDecode(Html), "__doPostBack\('(" & Target_Pattern & ")','(" & Argument_Pattern & ")'\)")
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

    ''' <summary>The value of the input whose ID ends with Id.</summary>
    Public Function Value_Of(Id As String) As String
        Return Attribute(Regex.Match(Html, "<input\b[^>]*\bid=""([^""]*_)?" & Id & """[^>]*>").Value, "value")
    End Function

    Private Shared Function Attribute(Tag As String, Name As String) As String
        Return WebUtility.HtmlDecode(Regex.Match(Tag, "\b" & Name & "=""([^""]*)""").Groups(1).Value)
    End Function

    Protected Function Send(Request As Task(Of HttpResponseMessage)) As String
        Last = Request.Result
        Url = Last.RequestMessage.RequestUri.ToString()
        Html = Last.Content.ReadAsStringAsync().Result
        Return Html
    End Function
End Class
