''' <summary>
''' Greets the signed-in user by the display name from the session object set at login; a missing
''' stored object or a zero or non-numeric user code redirects to the login page.
''' </summary>
Public Class Dashborad
    Inherits System.Web.UI.Page

    Dim Shobe_Object As Mdl_Public.ST_Shobe_Object = New Mdl_Public.ST_Shobe_Object
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Val(Session("Code_User")) = 0 Or Session("Shobe_Object") Is Nothing Then
            Response.Redirect("/Login.aspx")
        End If

        Shobe_Object = Session("Shobe_Object")
        txt_Welcome.InnerText = "همکار گرامی ''" & Shobe_Object.Name_View & "'' به پرتال مدیریت شعب سازمان نمونه خوش آمدید"

    End Sub

End Class
