Imports Xunit

Public Class TimeCardTests

    <Fact>
    Public Sub List_Shows_The_Branch_Cards_And_An_Edited_Card_Keeps_Its_Changes()
        Dim Web As New Portal_Client
        Web.Sign_In("2", "user2000")
        ' Only the signed-in user's branch cards are listed, and the grid hides the Code and EMP
        ' columns.
        Web.Open("/TimeCard/TimeCardList.aspx")
        Assert.Contains("علی رضایی", Web.Text)
        Assert.Contains("سارا محمدی", Web.Text)
        Assert.DoesNotContain("حسین کاظمی", Web.Text)
        Assert.DoesNotContain("<th style="""">Code</th>", Web.Html)
        Assert.DoesNotContain("<th style="""">EMP</th>", Web.Html)

        ' Post_Event takes the postback target with $ written as \$. EditForms$1 is the second
        ' row's edit command and opens TimeCard.aspx with that card's STID and EMP.
        Web.Post_Event("EditForms\$1")
        Assert.Contains("/TimeCard.aspx?STID=7&EMP=102", Web.Url)
        Assert.Equal("سارا محمدی", Web.Value_Of("Name_EMP"))
        ' Setting __EVENTTARGET to the save button's full control id makes this post a save, which
        ' then returns to the list.
        Web.Post(New Dictionary(Of String, String) From {{"OverHour", "17"}, {"AB_Vam", "2500000"}, {"__EVENTTARGET", "ctl00$ContentPlaceHolder1$cmdSave"}})
        Assert.EndsWith("/TimeCard/TimeCardList.aspx", Web.Url)
        ' The list row shows name, branch, period, 28 and the saved OverHour of 17.
        Assert.Contains("<td>سارا محمدی</td><td>شعبه شمال تهران</td><td>1405/09</td><td>28</td><td>17</td>", Web.Html)

        Web.Post_Event("EditForms\$1")
        Assert.Equal("17", Web.Value_Of("OverHour"))
        Assert.Equal("2500000", Web.Value_Of("AB_Vam"))
        Assert.Equal("1500000", Web.Value_Of("Shift"))

        ' Another card opened in a second tab before the first is saved.
        Dim First_Card As String = Web.Html, First_Url As String = Web.Url
        Web.Open("/TimeCard/TimeCardList.aspx")
        Web.Post_Event("EditForms\$0")
        Assert.Contains("EMP=101", Web.Url)
        ' Restoring the first card's page and URL makes the next post come from it. The saved 19
        ' must land on EMP 102, not on 101, which the server opened last.
        Web.Html = First_Card
        Web.Url = First_Url
        Web.Post(New Dictionary(Of String, String) From {{"OverHour", "19"}, {"__EVENTTARGET", "ctl00$ContentPlaceHolder1$cmdSave"}})
        Assert.EndsWith("/TimeCard/TimeCardList.aspx", Web.Url)
        Assert.Contains("<td>سارا محمدی</td><td>شعبه شمال تهران</td><td>1405/09</td><td>28</td><td>19</td>", Web.Html)
    End Sub

End Class
