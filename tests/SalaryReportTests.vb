Imports Xunit

Public Class SalaryReportTests

    ''' <summary>
    ''' Returns the client still on the page that the compute postback produced, so the caller's
    ''' next post uses that page's form and view state.
    ''' </summary>
    Private Shared Function Compute(User As String, Pass As String) As Portal_Client
        Dim Web As New Portal_Client
        Web.Sign_In(User, Pass)
        Web.Open("/SalaryList.aspx")
        Web.Post(New Dictionary(Of String, String) From {{"cmdCompute", "محاسبه حقوق"}})
        Return Web
    End Function

    <Fact>
    Public Sub Salary_List_Is_Empty_Until_Computed()
        Dim Web As New Portal_Client
        Web.Sign_In("2", "user2000")
        Web.Open("/SalaryList.aspx")
        ' rgNoRecords is the class of the grid's empty row, so its presence means that nothing has
        ' been computed yet for this user.
        Assert.Contains("rgNoRecords", Web.Html)

        Web.Post(New Dictionary(Of String, String) From {{"cmdCompute", "محاسبه حقوق"}})
        Assert.DoesNotContain("rgNoRecords", Web.Html)
        ' After computing, the rows for period 1405/09 show two employees, and the third name must
        ' not appear in this user's list.
        Assert.Contains("<td>1405/09</td><td>علی رضایی</td>", Web.Html)
        Assert.Contains("<td>1405/09</td><td>سارا محمدی</td>", Web.Html)
        Assert.DoesNotContain("حسین کاظمی", Web.Html)
    End Sub

    <Fact>
    Public Sub Print_Shows_The_Employees_Slip_And_Export_Sends_It_As_Xls()
        Dim Web As Portal_Client = Compute("3", "user3000")
        ' Posts the __doPostBack call whose argument is PrintForms$1, that is, the grid's
        ' PrintForms button command on row index 1. The $ is escaped because the pattern is a
        ' regex.
        Web.Post_Event("PrintForms\$1")
        Assert.EndsWith("/ReportSalary.aspx", Web.Url)
        Assert.Matches("<option[^>]*>فیش حقوقی پرسنل</option>", Web.Html)
        Assert.Contains("Unlicensed", Web.Text)
        Assert.Contains("<td>202</td><td>زهرا نوری</td>", Web.Html)
        Assert.DoesNotContain("حسین کاظمی", Web.Html)

        ' The page followed the grid only some of the time, most often after the server had sent
        ' static files, so the export is posted several times, each after the page's style sheet
        ' as a browser fetches it.
        Dim Report_Page As String = Web.Html, Report_Url As String = Web.Url
        For Try_Number As Integer = 1 To 10
            ' Open replaces Html and Url with the style sheet reply, so both are put back before
            ' posting, letting Post reuse the report page's form and address.
            Web.Open("/Styles/Site.css")
            Web.Html = Report_Page
            Web.Url = Report_Url
            Web.Post(New Dictionary(Of String, String) From {{"cmdExport", "خروجی اکسل"}})
            Assert.Equal("application/vnd.ms-excel", Web.Last.Content.Headers.ContentType.MediaType)
            Assert.Equal("attachment", Web.Last.Content.Headers.ContentDisposition.DispositionType)
            Assert.Equal("Salary_Bijack.xls", Web.Last.Content.Headers.ContentDisposition.FileName)
            Assert.Contains("<td>202</td><td>زهرا نوری</td>", Web.Html)
            ' The export body holds only the table, with no page form or view state around it.
            Assert.DoesNotContain("<form", Web.Html)
            Assert.DoesNotContain("__VIEWSTATE", Web.Html)
        Next
    End Sub

    <Fact>
    Public Sub Design_Shows_The_Template_And_The_Registered_Tables_Columns()
        Dim Web As Portal_Client = Compute("3", "user3000")
        ' The designer page shows the template's description and, for each registered table, a
        ' list of its columns, here starting with Code.
        Web.Post(New Dictionary(Of String, String) From {{"cmdDesign", "طراحی فیش حقوقی"}})
        Assert.EndsWith("/ReportDesign.aspx", Web.Url)
        Assert.Contains("<p class=""sti-description"">Salary_Bijack</p>", Web.Html)
        Assert.Contains("<ul class=""sti-datasource"" data-name=""Salary_Bijack""><li>Code</li>", Web.Html)
        Assert.Contains("<li>Net_Pay</li>", Web.Html)
    End Sub

    <Fact>
    Public Sub Report_Without_A_Report_Type_Goes_To_The_Site_Root()
        Dim Web As New Portal_Client
        Web.Sign_In("3", "user3000")
        Web.Open("/ReportSalary.aspx")
        ' Url is taken from the final request after redirects, so it shows that the page sent the
        ' user to the site root.
        Assert.Equal(Portal_Client.Base & "/", Web.Url)
        Assert.Contains("همکار گرامی", Web.Text)
    End Sub

End Class
