' Shows a salary report in the Stimulsoft web viewer, or sends its data as an Excel download. On
' the first request Print_Load lists the matching .mrt templates through L_Data. SMA then fetches
' the DataSet from session filters and either binds it with the chosen template to StiWebViewer1
' or, when cmdExport_Click calls it with True, hands it to the one-argument ExportToSpreadsheet.
' That method writes the first table as an HTML grid under a .xls name. The shared Report field
' holds whichever template was loaded last.
Imports System.IO
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Stimulsoft.Base
Imports Stimulsoft.Report
Imports ERP.Public.Public_Main

Partial Public Class ReportSalary
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Reused by L_Data to read each template's metadata and by SMA for the template actually
    ''' shown.
    ''' </summary>
    Public Report As New StiReport()
    Dim Name_RPT As String = Nothing
    Private Report_Form As String = "~"    'آدرس قبلی بازگشت



    Protected Sub Page_Init(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Init
        StiLicense.Key = "YOUR_STIMULSOFT_LICENSE_KEY"

        If Not IsPostBack Then

            If Not My.Request.UrlReferrer Is Nothing Then
                Report_Form = My.Request.UrlReferrer.ToString
            End If
        End If
    End Sub

    Private Sub Print_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If IsPostBack = False Then
            L_Data(Session("Noe_Report"))
            SMA(False)
        Else
            SMA(False)
        End If
    End Sub
    Sub L_Data(ByVal cRpt_Name As String)
        Dim Direc_Report As String = MapPath("~/App_Data/Report/")

        CMB_Report.Items.Clear()


        If My.Computer.FileSystem.DirectoryExists(Direc_Report) = True Then
            For Each foundFile As String In My.Computer.FileSystem.GetFiles(Direc_Report)
                ' Upper-casing the extension lets both ".mrt" and ".MRT" files through.
                If My.Computer.FileSystem.GetFileInfo(foundFile).Extension.ToUpper = ".MRT" Then
                    Report.Load(foundFile)
                    If Report.ReportDescription = cRpt_Name Then
                        Dim lst As New ListItem(Report.ReportAlias, foundFile)
                        CMB_Report.Items.Add(lst)
                    End If
                End If
            Next
        End If
    End Sub
    Sub SMA(ByVal IS_Export As Boolean)
        cmd_New.Visible = True
        Dim ds As New DataSet


        Dim Noe_Report As String = Session("Noe_Report")
        If Noe_Report = Nothing Then
            Response.Redirect("~")

        End If
        Try

            ' Only this report kind fetches data; for any other value ds stays an empty DataSet
            ' with no tables.
            If Noe_Report = "Salary_Bijack" Then
                Dim z_Ostan As String = PM_Null_Load(Session("Z_Ostan"))
                Dim z_Shobe As String = PM_Null_Load(Session("Z_Shobe"))
                Dim Code_EMP As String = PM_Null_Load(Session("Code_EMP"))
                Dim Name_EMP As String = PM_Null_Load(Session("Name_EMP"))
                ' Val takes the leading number of the user code, so "12abc" becomes 12 and a
                ' non-numeric value becomes 0.
                ds = Mdl_Web.Get_ReportSalary(Val(Session("Code_User")), z_Ostan, z_Shobe, Code_EMP, Name_EMP, Nothing)

            End If


            ' The export path returns before any template is loaded, so it does not depend on an
            ' item being selected in CMB_Report.
            If IS_Export = True Then
                ExportToSpreadsheet(ds)
                Exit Sub
            End If
            ' With nothing selected, Name_RPT stays Nothing, because fields are reset on each
            ' request.
            If CMB_Report.SelectedIndex > -1 Then Name_RPT = CMB_Report.SelectedValue


            ' Loading the selected path replaces the template left in Report by the last file
            ' L_Data read, and any data registered before it, so the data is registered after.
            Report.Load(Name_RPT)
            Report.RegData(ds)
            StiWebViewer1.Report = Report


        Catch ex As Exception
        End Try

    End Sub

    Protected Sub cmd_New_Click(sender As Object, e As EventArgs) Handles cmd_New.Click
        Try

            Dim pr_opt As Boolean = cmd_New.Visible
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Grid-based export: every row gets the textmode class, and the mso-number-format:\@ style
    ''' written before the table makes Excel keep those cells as text, so values such as codes with
    ''' leading zeros are not turned into numbers. Response.End stops the request by throwing
    ''' ThreadAbortException.
    ''' </summary>
    Protected Sub ExportToSpreadsheet(ByVal Export_table As DataSet, ByVal x As Int16)
        '  'نمایش اطلاعات در گرید
        Dim nameexcel As String = Export_table.Tables(0).TableName


        Dim gv As New GridView

        gv.AllowPaging = False
        gv.DataSource = Export_table
        gv.DataBind()

        Response.Clear()
        Response.Buffer = True
        Response.AddHeader("content-disposition", "attachment;filename=" & nameexcel & ".xls")
        Response.Charset = ""
        Response.ContentEncoding = System.Text.Encoding.UTF8
        Response.ContentType = "application/vnd.ms-excel"
        Dim sw As StringWriter = New System.IO.StringWriter()
        Dim hw As HtmlTextWriter = New HtmlTextWriter(sw)
        For i As Integer = 0 To gv.Rows.Count - 1
            gv.Rows(i).Attributes.Add("class", "textmode")

        Next
        gv.RenderControl(hw)
        Dim style As String = "<style> .textmode{mso-number-format:\@;}</style>"
        Response.Write(style)
        Response.Output.Write(sw.ToString())
        Response.Flush()
        Response.End()


    End Sub

    ''' <summary>
    ''' Runs the data fetch again with IS_Export True, so the download uses the current session
    ''' filters rather than the data already bound to the viewer.
    ''' </summary>
    Private Sub cmdExport_Click(sender As Object, e As EventArgs) Handles cmdExport.Click
        SMA(True)
    End Sub


    Public Sub ExportToSpreadsheet(ByVal Export_table As System.Data.DataSet)
        ' The file name comes from the first table's TableName, and only that table is exported; a
        ' DataSet with no tables makes Tables(0) throw before anything is written.
        Dim NameExcel As String = Export_table.Tables(0).TableName
        Dim dt As DataTable = Export_table.Tables(0)
        Dim dg As New DataGrid

        dg.DataSource = dt
        dg.DataBind()

        Response.ClearContent()
        Response.Buffer = True
        Response.AddHeader("content-disposition", "attachment;filename=" & NameExcel & ".xls")
        Response.ContentType = "application/vnd.ms-excel"

        Me.EnableViewState = False
        Dim sw As New System.IO.StringWriter
        Dim viewStateHTW As HtmlTextWriter
        viewStateHTW = New HtmlTextWriter(sw)
        dg.HeaderStyle.Font.Bold = True
        dg.RenderControl(viewStateHTW)
        'به شرط آنکه در دیتا گرید پیج سایز داده شده باشد ول اگر گردیدی بدون پیچ سایز  باشد که کل دیتای جدول خروجی میزند

        'ایجاد استایل سی اس اس برای پخش کردن سلول ها در اکسل 
        Response.Write("<style> TABLE { border:dotted 1px #999; } TD { border:dotted 1px #D5D5D5; text-align:center } </style>")

        Response.Write(sw.ToString)
        ' Sends the grid, drops the page markup that would follow it and ends the request.
        Response.Flush()
        Response.SuppressContent = True
        Context.ApplicationInstance.CompleteRequest()


    End Sub
End Class
