' Signs a user in after a captcha check and stores the returned object and its user code in
' session, the two keys the dashboard page checks. Init clears the stored object on the first
' request.
Imports System.Web.Security

Public Class Renvolio_Login
    Inherits System.Web.UI.Page
    Private Sub Login_Init(sender As Object, e As EventArgs) Handles Me.Init
        If Not IsPostBack Then
            Session("Shobe_Object") = Nothing
        Else
            ' Init runs before the click handler, so every postback drops the user code and only a
            ' successful login sets it again.
            Session("Code_User") = Nothing
            Session("CaptchaCode") = RadCaptcha1.CaptchaImage.Text
        End If

    End Sub
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub
    Private Shobe_Object As Mdl_Public.ST_Shobe_Object
    Private Sub btn_login_ServerClick(sender As Object, e As EventArgs) Handles btn_login.ServerClick

        If Not RadCaptcha1.IsValid Then
            Return
        End If

        Dim Result_Message As String = Mdl_Web.Get_Login_Info(inputuser.Value, inputPassword.Value, Shobe_Object)

        ' An empty message means success; any other text is shown to the user in the alert box.
        If Result_Message = "" Then

            Session("Shobe_Object") = Shobe_Object

            Session("Code_User") = Shobe_Object.Code_User

            If (Request.QueryString("ReturnUrl") <> Nothing) Then
                FormsAuthentication.RedirectFromLoginPage(Shobe_Object.Name_View, True)
            Else
                FormsAuthentication.RedirectFromLoginPage(Shobe_Object.Name_View, True)
                Response.Redirect("~\Default.aspx")
            End If
        Else

            Me.ClientScript.RegisterStartupScript(Me.[GetType](), "script", "waitBar.hidePleaseWait();Warning_text.innerHTML = '" & Result_Message & "';$('.alert').show(500);", True)
            Return
        End If

    End Sub

End Class
