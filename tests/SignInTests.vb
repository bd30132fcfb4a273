Imports System.Globalization
Imports Xunit

Public Class SignInTests

    <Fact>
    Public Sub Sign_In_Shows_Dashboard_With_Welcome_Date_And_Name()
        Dim Web As New Portal_Client
        Web.Sign_In("2", "user2000")

        Assert.EndsWith("/Default.aspx", Web.Url)
        Assert.Contains("همکار گرامی ''شعبه شمال تهران رضا احمدی''", Web.Text)
        Dim P As New PersianCalendar
        Dim Today As String = String.Format("{0:0000}/{1:00}/{2:00}", P.GetYear(Date.Now), P.GetMonth(Date.Now), P.GetDayOfMonth(Date.Now))
        Assert.Contains("تاریخ: " & Today, Web.Text)
        Assert.Contains("کاربر: شعبه شمال تهران رضا احمدی", Web.Text)
    End Sub

    <Fact>
    Public Sub Wrong_Password_And_Unknown_User_Show_Their_Messages()
        Dim Web As New Portal_Client
        Web.Sign_In("2", "wrong")
        Assert.EndsWith("/Login.aspx", Web.Url)
        Assert.Contains("Warning_text.innerHTML = 'خطا در کلمه عبور'", Web.Html)

        Web.Sign_In("999", "user2000")
        Assert.Contains("Warning_text.innerHTML = 'خطا در ورود کاربر'", Web.Html)
    End Sub

    <Fact>
    Public Sub Without_Session_Or_With_Wrong_Captcha_Dashboard_Sends_To_Login()
        Dim Web As New Portal_Client
        Web.Open("/Default.aspx")
        Assert.EndsWith("/Login.aspx", Web.Url)

        Web.Sign_In("2", "user2000", "WRONG")
        Assert.EndsWith("/Login.aspx", Web.Url)
        Assert.DoesNotContain("Warning_text.innerHTML", Web.Html)
        Web.Open("/Default.aspx")
        Assert.EndsWith("/Login.aspx", Web.Url)
    End Sub

End Class
