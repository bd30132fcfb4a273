Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Xunit

Public Class SignInTests

    <Fact>
    Public Sub Sign_In_Shows_Dashboard_With_Welcome_Date_And_Name()
        Dim Web As New Portal_Client
        Web.Sign_In("2", "user2000")

        Assert.EndsWith("/Default.aspx", Web.Url)
        Assert.Contains("همکار گرامی ''شعبه شمال تهران رضا احمدی''", Web.Text)
        Dim P As New PersianCalendar
        ' The date is today in the Persian calendar, zero-padded as year/month/day; for example,
        ' year 1405, month 9, day 3 gives 1405/09/03.
        Dim Today As String = String.Format("{0:0000}/{1:00}/{2:00}", P.GetYear(Date.Now), P.GetMonth(Date.Now), P.GetDayOfMonth(Date.Now))
        Assert.Contains("تاریخ: " & Today, Web.Text)
        Assert.Contains("کاربر: شعبه شمال تهران رضا احمدی", Web.Text)
    End Sub

    ''' <summary>The names the header shows to User on Count loads of the time card list.</summary>
    Private Shared Function Header_Names(User As String, Count As Integer) As List(Of String)
        Dim Web As New Portal_Client
        ' Seeded passwords are "user" & code & "000", so user 3 signs in with user3000.
        Web.Sign_In(User, "user" & User & "000")
        Dim Names As New List(Of String)
        For I As Integer = 1 To Count
            Web.Open("/TimeCard/TimeCardList.aspx")
            ' This reads the Name_C span text on each load; if the span is missing, an empty
            ' string is added, and the caller's equality check then fails.
            Names.Add(Regex.Match(Web.Html, "<span id=""Name_C"">([^<]*)</span>").Groups(1).Value)
        Next
        Return Names
    End Function

    <Fact>
    Public Sub Two_Users_Loading_Pages_Together_Each_See_Their_Own_Name()
        ' Both sign-ins and their 30 page loads each run at the same time on thread-pool tasks. If
        ' the name were shared between requests, the other user's name would appear in some
        ' header.
        Dim User_2 = Task.Run(Function() Header_Names("2", 30))
        Dim User_3 = Task.Run(Function() Header_Names("3", 30))
        ' Result blocks until each task finishes and rethrows any failure wrapped in an
        ' AggregateException.
        Assert.All(User_2.Result, Sub(Name) Assert.Equal("شعبه شمال تهران رضا احمدی", Name))
        Assert.All(User_3.Result, Sub(Name) Assert.Equal("شعبه اصفهان مریم کریمی", Name))
    End Sub

    <Fact>
    Public Sub Wrong_Password_And_Unknown_User_Show_Their_Messages()
        Dim Web As New Portal_Client
        ' A wrong password keeps the client on Login.aspx, and the warning appears as an inline
        ' script assignment in the page source.
        Web.Sign_In("2", "wrong")
        Assert.EndsWith("/Login.aspx", Web.Url)
        Assert.Contains("Warning_text.innerHTML = 'خطا در کلمه عبور'", Web.Html)

        ' An unknown user code gets a different warning from the one for a wrong password.
        Web.Sign_In("999", "user2000")
        Assert.Contains("Warning_text.innerHTML = 'خطا در ورود کاربر'", Web.Html)
    End Sub

    <Fact>
    Public Sub Without_Session_Or_With_Wrong_Captcha_Dashboard_Sends_To_Login()
        Dim Web As New Portal_Client
        Web.Open("/Default.aspx")
        Assert.EndsWith("/Login.aspx", Web.Url)

        ' A wrong third argument (the captcha answer) stays on Login.aspx without any warning
        ' script and opens no session, so the dashboard still redirects to Login.aspx.
        Web.Sign_In("2", "user2000", "WRONG")
        Assert.EndsWith("/Login.aspx", Web.Url)
        Assert.DoesNotContain("Warning_text.innerHTML", Web.Html)
        Web.Open("/Default.aspx")
        Assert.EndsWith("/Login.aspx", Web.Url)
    End Sub

End Class
