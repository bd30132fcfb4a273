' Shows a report template in the Stimulsoft web designer, filled with data chosen by session
' values. On the first request Print_Load has L_Data fill CMB_Report with the .mrt templates in
' App_Data/Report whose description equals Session("Noe_Report"), then SMA runs. On postbacks only
' SMA runs. Both methods share the single report field, so SMA loads its template only after
' L_Data has finished scanning.
Imports System.Web.UI.WebControls
Imports Stimulsoft.Base
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Web
Imports ERP.Public.Public_Main


Public Class ReportDesign
    Inherits System.Web.UI.Page

    Dim Name_RPT As String = Nothing
    Private Report_Form As String = "~"    'آدرس قبلی بازگشت


    Protected Sub Page_Init(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Init
        StiLicense.Key = "YOUR_STIMULSOFT_LICENSE_KEY"

        If Not IsPostBack Then

            If Not My.Request.UrlReferrer Is Nothing Then
                ' Set only on the first request, and fields start over on each request, so on
                ' postbacks Report_Form is back to "~".
                Report_Form = My.Request.UrlReferrer.ToString
            End If
        End If
    End Sub
    Private report As New StiReport()
    Private Sub Print_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If IsPostBack = False Then
            L_Data(Session("Noe_Report"))
            SMA(False)
        Else
            SMA(False)
        End If
    End Sub
    ''' <summary>
    ''' Each template is loaded in full just to read its description. For example, if only Pay.mrt
    ''' has the description "Salary_Bijack", the list gets one item whose text is its alias and
    ''' whose value is its full path. Upper-casing the extension lets both ".mrt" and ".MRT"
    ''' through.
    ''' </summary>
    Sub L_Data(ByVal cRpt_Name As String)
        Dim Direc_Report As String = MapPath("~/App_Data/Report/")

        CMB_Report.Items.Clear()


        If My.Computer.FileSystem.DirectoryExists(Direc_Report) = True Then
            For Each foundFile As String In My.Computer.FileSystem.GetFiles(Direc_Report)
                If My.Computer.FileSystem.GetFileInfo(foundFile).Extension.ToUpper = ".MRT" Then
                    report.Load(foundFile)
                    If report.ReportDescription = cRpt_Name Then
                        Dim lst As New ListItem(report.ReportAlias, foundFile)
                        CMB_Report.Items.Add(lst)
                    End If
                End If
            Next
        End If
    End Sub


    Sub SMA(ByVal IS_Export As Boolean)
        Dim ds As New DataSet

        Dim Noe_Report As String = Session("Noe_Report")
        ' A VB string compared with Nothing is also equal when it is empty, so an empty session
        ' value redirects as well.
        If Noe_Report = Nothing Then
            Response.Redirect("~")

        End If
        Try

            If Noe_Report = "Salary_Bijack" Then
                Dim z_Ostan As String = PM_Null_Load(Session("Z_Ostan"))
                Dim z_Shobe As String = PM_Null_Load(Session("Z_Shobe"))
                Dim Code_EMP As String = PM_Null_Load(Session("Code_EMP"))
                Dim Name_EMP As String = PM_Null_Load(Session("Name_EMP"))
                ds = Mdl_Web.Get_ReportSalary(Val(Session("Code_User")), z_Ostan, z_Shobe, Code_EMP, Name_EMP, Nothing)

            End If
            If CMB_Report.SelectedIndex > -1 Then Name_RPT = CMB_Report.SelectedValue

            ' Loading the template replaces any data registered before it.
            report.Load(Name_RPT)
            report.RegData(ds)
            StiWebDesigner1.Report = report


        Catch ex As Exception
        End Try
    End Sub


End Class
