Public Class Global_asax
    Inherits System.Web.HttpApplication

    ''' <summary>
    ''' Sets the header's date to today's Persian date, yyyy/MM/dd.
    ''' </summary>
    Sub Session_Start(ByVal sender As Object, ByVal e As EventArgs)
        Dim Calendar As New Globalization.PersianCalendar
        Dim Today As Date = Date.Now
        Medate = Calendar.GetYear(Today).ToString("0000") & "/" & Calendar.GetMonth(Today).ToString("00") & "/" & Calendar.GetDayOfMonth(Today).ToString("00")
    End Sub

End Class
