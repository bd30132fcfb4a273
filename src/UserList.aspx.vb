''' <summary>
''' The users of every branch, for branch 1000 only: edit opens User.aspx, delete removes the user.
''' </summary>
Public Class UserList
    Inherits System.Web.UI.Page

    Private Sub Page_Init(sender As Object, e As EventArgs) Handles Me.Init
        ' Code is the only key; both the edit link and the delete call take the user's code from
        ' it.
        DGW.MasterTableView.DataKeyNames = New String() {"Code"}
        Mdl_Web.New_Edit_Col(DGW)
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' This runs on every load, postbacks included, and Load comes before grid commands. So a
        ' session that Check_User_Master rejects is sent to Default.aspx before any edit or delete
        ' is handled.
        If Not Mdl_Web.Check_User_Master(Session("Shobe_Object")) Then
            Response.Redirect("~/Default.aspx")
        End If
    End Sub

    Private Sub DGW_NeedDataSource(sender As Object, e As Telerik.Web.UI.GridNeedDataSourceEventArgs) Handles DGW.NeedDataSource
        DGW.DataSource = Mdl_Web.Get_Users_List(Val(Session("Code_User")), 0, 0, 0, "")
    End Sub

    Private Sub DGW_PreRender(sender As Object, e As EventArgs) Handles DGW.PreRender
        Mdl_Web.SMA_Pre_Render(DGW)
    End Sub

    Private Sub DGW_ItemCommand(sender As Object, e As Telerik.Web.UI.GridCommandEventArgs) Handles DGW.ItemCommand
        Dim Item As Telerik.Web.UI.GridDataItem = e.Item
        ' Commands other than the two named here do nothing.
        Select Case e.CommandName
            Case "EditForms"
                Response.Redirect("~/User.aspx?STID=" & Item.GetDataKeyValue("Code"))
            Case "DeleteForm"
                Mdl_Web.Set_User_Delete(Val(Session("Code_User")), Val(Item.GetDataKeyValue("Code")))
                ' Rebind asks NeedDataSource for a fresh list, so the deleted user leaves the grid
                ' without a reload.
                DGW.Rebind()
        End Select
    End Sub

End Class
