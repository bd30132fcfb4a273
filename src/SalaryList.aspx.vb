''' <summary>
''' The active month's salary: the compute button computes it from the time cards, the print column
''' opens one employee's slip in ReportSalary.aspx, and the design button opens ReportDesign.aspx.
''' </summary>
Public Class SalaryList
    Inherits System.Web.UI.Page

    Private Sub Page_Init(sender As Object, e As EventArgs) Handles Me.Init
        DGW.MasterTableView.DataKeyNames = New String() {"Code", "EMP", "Code_Ostan", "Code_Shobe", "Name_EMP"}
        Mdl_Web.New_Edit_Col(DGW, False, False, True)
    End Sub

    Private Sub DGW_NeedDataSource(sender As Object, e As Telerik.Web.UI.GridNeedDataSourceEventArgs) Handles DGW.NeedDataSource
        DGW.DataSource = Mdl_Web.Get_Salary_List(Val(Session("Code_User")), 0, 0, 0, "")
    End Sub

    Private Sub DGW_PreRender(sender As Object, e As EventArgs) Handles DGW.PreRender
        Mdl_Web.SMA_Pre_Render(DGW)
    End Sub

    Private Sub cmdCompute_Click(sender As Object, e As EventArgs) Handles cmdCompute.Click
        Mdl_Web.Set_Salary_Compute(Val(Session("Code_User")), 0, 0, 0, "")
        DGW.Rebind()
    End Sub

    ''' <summary>The report pages read the report type and the employee filters from the session.</summary>
    Private Sub DGW_ItemCommand(sender As Object, e As Telerik.Web.UI.GridCommandEventArgs) Handles DGW.ItemCommand
        If e.CommandName = "PrintForms" Then
            Dim Item As Telerik.Web.UI.GridDataItem = e.Item
            Session("Noe_Report") = "Salary_Bijack"
            Session("Z_Ostan") = Item.GetDataKeyValue("Code_Ostan")
            Session("Z_Shobe") = Item.GetDataKeyValue("Code_Shobe")
            Session("Code_EMP") = Item.GetDataKeyValue("EMP")
            Session("Name_EMP") = Item.GetDataKeyValue("Name_EMP")
            Response.Redirect("~/ReportSalary.aspx")
        End If
    End Sub

    ''' <summary>The designer gets the whole month: 0 and "" filter nothing out.</summary>
    Private Sub cmdDesign_Click(sender As Object, e As EventArgs) Handles cmdDesign.Click
        Session("Noe_Report") = "Salary_Bijack"
        Session("Z_Ostan") = 0
        Session("Z_Shobe") = 0
        Session("Code_EMP") = 0
        Session("Name_EMP") = ""
        Response.Redirect("~/ReportDesign.aspx")
    End Sub

End Class
