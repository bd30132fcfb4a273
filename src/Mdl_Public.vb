' Holds site-wide values, the session's branch-and-user record and two master pages. Module fields
' are shared by all requests. The E_ values are read from appSettings once, when the module is
' first used. Quadetra_Master needs a signed-in user and a stored ST_Shobe_Object before it fills
' its header.
Imports System.Configuration
Imports System.Data.SqlClient
Imports ERP.Public
Imports ERP.Public.Public_Main
Imports Telerik.Web.UI
Imports System.Web.UI.WebControls

Public Module Mdl_Public

    Public Medate As String

    Public E_Name As String = ConfigurationManager.AppSettings("E_Name")
    Public E_Titr1 As String = ConfigurationManager.AppSettings("E_Titr1")
    Public E_Titr2 As String = ConfigurationManager.AppSettings("E_Titr2")
    Public E_Titr3 As String = ConfigurationManager.AppSettings("E_Titr3")

    Public Structure ST_Shobe_Object
        Public Code_User As Long
        Public Name_Shobe As String
        Public Name_User As String
        Public Code_Shobe As Long

        ''' <summary>
        ''' Gives branch name, one space, then user name: branch "A" and user "B" give "A B".
        ''' </summary>
        Public Function Name_View() As String
            Name_View = Name_Shobe & " " & Name_User
        End Function
    End Structure

End Module
Public Class Null_Master
    Inherits System.Web.UI.MasterPage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

End Class

Public Class Quadetra_Master
    Inherits System.Web.UI.MasterPage

    ''' <summary>
    ''' The signed-in user's name for this request's header.
    ''' </summary>
    Public Name_C As String
    Dim Shobe_Object As ST_Shobe_Object

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A missing session value compares equal to 0, so it also redirects. Redirect ends the
        ' response, so the lines below run only for signed-in users.
        If Session("Code_User") = 0 Then
            Response.Redirect("/Login.aspx")
        End If

        txt_Date.InnerText = Medate
        Shobe_Object = Session("Shobe_Object")
        Name_C = Shobe_Object.Name_View()
    End Sub
End Class
