''' <summary>
''' The active month's time cards of the signed-in user's branches; the edit column opens a card in
''' TimeCard.aspx.
''' </summary>
Public Class TimeCardList
    Inherits System.Web.UI.Page

    Private Sub Page_Init(sender As Object, e As EventArgs) Handles Me.Init
        ' Code and EMP are both keyed because the edit command below reads both with
        ' GetDataKeyValue. Setting the keys in Init puts them in place before the grid first
        ' binds.
        DGW.MasterTableView.DataKeyNames = New String() {"Code", "EMP"}
        Mdl_Web.New_Edit_Col(DGW, True, False)
    End Sub

    Private Sub DGW_NeedDataSource(sender As Object, e As Telerik.Web.UI.GridNeedDataSourceEventArgs) Handles DGW.NeedDataSource
        ' Val turns a missing or non-numeric Code_User in the session into 0. That 0 is still
        ' passed on as the caller.
        DGW.DataSource = Mdl_Web.Get_TimeCard_List(Val(Session("Code_User")), 0, 0, 0, "")
    End Sub

    Private Sub DGW_PreRender(sender As Object, e As EventArgs) Handles DGW.PreRender
        Mdl_Web.SMA_Pre_Render(DGW)
    End Sub

    Private Sub DGW_ItemCommand(sender As Object, e As Telerik.Web.UI.GridCommandEventArgs) Handles DGW.ItemCommand
        If e.CommandName = "EditForms" Then
            Dim Item As Telerik.Web.UI.GridDataItem = e.Item
            ' The card's Code goes in STID and the employee in EMP, so TimeCard.aspx gets both
            ' from the query string. Redirect ends this request.
            Response.Redirect("~/TimeCard.aspx?STID=" & Item.GetDataKeyValue("Code") & "&EMP=" & Item.GetDataKeyValue("EMP"))
        End If
    End Sub

End Class
