Imports System.IO
Imports System.Web
Imports System.Web.SessionState
Imports Xunit

''' <summary>Module calls that no page makes, against the running service stand-in.</summary>
Public Class ServiceCallTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for every test, so each test starts with its own
    ''' fresh HttpContext.Current and none of them sees another test's response or session.
    ''' </summary>
    Public Sub New()
        ' With a request present, Mono reads settings from the web application's configuration, so
        ' the test's domain names its folder as the application's root.
        AppDomain.CurrentDomain.SetData(".appVPath", "/")
        AppDomain.CurrentDomain.SetData(".appPath", AppDomain.CurrentDomain.BaseDirectory)
        ' The request has an empty file path and query string, and the response writes into a
        ' StringWriter that is not kept; Save_Redirect_Goes_To_Confirm_Lists_Or_Error reads this
        ' response's RedirectLocation.
        HttpContext.Current = New HttpContext(New HttpRequest("", "http://localhost/", ""), New HttpResponse(New StringWriter()))
    End Sub

    <Fact>
    Public Sub Get_ACCTaraz_Sums_The_Branch_Entries_Per_Account_Level()
        ' Level 1 over one month with first argument 2 and branch 2000 returns rows of three
        ' values, code first. Account 11 gives 20000000 and 27000000, and account 61 gives 7000000
        ' and 0.
        Dim Level_1 As DataTable = Mdl_Web.Get_ACCTaraz(2, 2000, 1, "1405/09/01", "1405/09/30")
        Assert.Equal(2, Level_1.Rows.Count)
        Assert.Equal({"11", "20000000", "27000000"}, Level_1.Rows(0).ItemArray.Select(Function(V) CStr(V)))
        Assert.Equal({"61", "7000000", "0"}, Level_1.Rows(1).ItemArray.Select(Function(V) CStr(V)))

        ' Level 2 over a two-month range breaks the same entries into four-digit account codes,
        ' which are expected in ascending order.
        Dim Level_2 As DataTable = Mdl_Web.Get_ACCTaraz(2, 2000, 2, "1405/08/01", "1405/09/30")
        Assert.Equal({"1101", "1102", "2101", "6101"}, Level_2.Rows.Cast(Of DataRow).Select(Function(R) CStr(R("Code_Acc"))))
        ' A branch with no entries in the period yields an empty table rather than an error.
        Assert.Equal(0, Mdl_Web.Get_ACCTaraz(2, 3000, 1, "1405/01/01", "1405/12/30").Rows.Count)
    End Sub

    <Fact>
    Public Sub Get_Shobe_Amar_Counts_Per_Visible_Branch_And_Errors_Give_Empty_Table()
        ' With arguments 1 and 1, each branch appears once with its Count, giving three rows; with
        ' first argument 3 only one row comes back, so the first argument limits the visible
        ' branches.
        Dim Amar As DataTable = Mdl_Web.Get_Shobe_Amar(1, 1)
        Assert.Equal({"1000:1", "2000:2", "3000:2"}, Amar.Rows.Cast(Of DataRow).Select(Function(R) R("Code_Shobe") & ":" & R("Count")))
        Assert.Equal(1, Mdl_Web.Get_Shobe_Amar(3, 1).Rows.Count)

        ' An unknown second argument (9) gives a table with neither rows nor columns, so callers
        ' must not assume that Code_Shobe and Count exist.
        Dim Unknown As DataTable = Mdl_Web.Get_Shobe_Amar(1, 9)
        Assert.Equal(0, Unknown.Rows.Count)
        Assert.Equal(0, Unknown.Columns.Count)
    End Sub

    <Fact>
    Public Sub Search_Madad_Finds_One_National_Codes_Aid_In_Visible_Branches()
        ' The same national code matches two records for caller 1 but none for caller 3, whose
        ' visible branches hold neither record.
        Assert.Equal(2, Mdl_Web.Search_Madad(1, "0012345678").Rows.Count)
        Assert.Equal(0, Mdl_Web.Search_Madad(3, "0012345678").Rows.Count)
        Assert.Equal("1270000011", Mdl_Web.Search_Madad(3, "1270000011").Rows(0)("Code_Melli"))
    End Sub

    <Fact>
    Public Sub Save_Redirect_Goes_To_Confirm_Lists_Or_Error()
        ' This is an in-process, cookie-mode, writable session with a 20-minute timeout. It is
        ' attached to the constructor's context so that Context.Session is not Nothing when
        ' Save_Redirect stores its error text.
        Dim Container As New HttpSessionStateContainer("test", New SessionStateItemCollection(), New HttpStaticObjectsCollection(), 20, True,
                                                       HttpCookieMode.UseCookies, SessionStateMode.InProc, False)
        SessionStateUtility.AddHttpSessionStateToContext(HttpContext.Current, Container)
        Dim Context As HttpContext = HttpContext.Current

        ' A successful save with no sixth argument goes to the confirmation page carrying the
        ' given STID; passing 1 sends it to the list instead.
        Mdl_Web.Save_Redirect(True, Context.Response, "7", Context.Session)
        Assert.Equal("/Confirm.aspx?STID=7", Context.Response.RedirectLocation)
        Mdl_Web.Save_Redirect(True, Context.Response, "7", Context.Session, 1)
        Assert.Equal("/Lists.aspx", Context.Response.RedirectLocation)
        ' A failed save puts the generic error text in Session("Error") and redirects with ErrorID
        ' 999.
        Mdl_Web.Save_Redirect(False, Context.Response, "7", Context.Session)
        Assert.Equal("/Error.aspx?ErrorID=999", Context.Response.RedirectLocation)
        Assert.Equal("خطای ناشناخته", Context.Session("Error"))
    End Sub

End Class
