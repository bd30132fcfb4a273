Imports System.Text.RegularExpressions
Imports Xunit

Public Class UserTests

    ''' <summary>
    ''' This finds the postback target of a command link in the grid row whose first cell is Code.
    ''' It decodes entities, stays inside that row by never crossing &lt;/tr&gt;, and takes the
    ''' first quoted Command$n. It escapes $ for Post_Event and returns an empty string when no row
    ''' matches.
    ''' </summary>
    Private Shared Function Row_Command(Web As Portal_Client, Code As String, Command As String) As String
        Return Regex.Match(Net.WebUtility.HtmlDecode(Web.Html), "<tr><td>" & Code & "</td>(?:(?!</tr>).)*?'(" & Command & "\$\d+)'").Groups(1).Value.Replace("$", "\$")
    End Function

    Private Shared Sub Fill_New_User(Web As Portal_Client)
        ' STID=0 opens a blank new-user form, and posting Z_Ostan as the event target fills the
        ' branch list for province 1 by postback.
        Web.Open("/User.aspx?STID=0")
        Web.Post(New Dictionary(Of String, String) From {{"Z_Ostan", "1"}, {"__EVENTTARGET", "ctl00$ContentPlaceHolder1$Z_Ostan"}})
    End Sub

    <Fact>
    Public Sub Master_Adds_A_User_Who_Signs_In_Then_Edits_And_Deletes_It()
        Dim Web As New Portal_Client
        Web.Sign_In("1", "admin1000")
        Fill_New_User(Web)
        ' The form proposes the next code, and since users 1, 2 and 3 already exist it must be
        ' above 3.
        Dim Code As String = Web.Value_Of("txt_Code_txt")
        Assert.True(CInt(Code) > 3)
        ' The name is posted with Arabic Yeh letters but listed with Persian Yeh, so saving
        ' normalises that letter.
        Web.Post(New Dictionary(Of String, String) From {{"Z_Shobe", "2000"}, {"txt_Name$txt", "نيما يزدي"}, {"txt_Pass1$txt", "new-pass"}, {"txt_Pass2$txt", "new-pass"}, {"cmdSave", "ذخیره"}})
        Assert.EndsWith("/UserList.aspx", Web.Url)
        Assert.Contains("<tr><td>" & Code & "</td><td>نیما یزدی</td><td>شعبه شمال تهران</td>", Web.Html)

        Dim New_User As New Portal_Client
        ' The new account signs in with the password it was saved with, and its header joins the
        ' branch name and the user name.
        New_User.Sign_In(Code, "new-pass")
        Assert.EndsWith("/Default.aspx", New_User.Url)
        Assert.Contains("شعبه شمال تهران نیما یزدی", New_User.Text)

        Web.Post_Event(Row_Command(Web, Code, "EditForms"))
        Assert.Contains("/User.aspx?STID=" & Code, Web.Url)
        Assert.Equal("نیما یزدی", Web.Value_Of("txt_Name_txt"))
        ' Only the name is posted here; the list then shows the new name under the same code.
        Web.Post(New Dictionary(Of String, String) From {{"txt_Name$txt", "نیما رضوی"}, {"cmdSave", "ذخیره"}})
        Assert.Contains("<tr><td>" & Code & "</td><td>نیما رضوی</td>", Web.Html)

        ' Deleting removes only this user's row, and user 2 is still listed.
        Web.Post_Event(Row_Command(Web, Code, "DeleteForm"))
        Assert.EndsWith("/UserList.aspx", Web.Url)
        Assert.DoesNotContain("<tr><td>" & Code & "</td>", Web.Html)
        Assert.Contains("<tr><td>2</td>", Web.Html)
    End Sub

    <Fact>
    Public Sub Empty_Name_Differing_Passwords_Or_No_Branch_Save_Nothing_And_Mark_The_Box()
        Dim Web As New Portal_Client
        Web.Sign_In("1", "admin1000")
        Fill_New_User(Web)
        Dim Code As String = Web.Value_Of("txt_Code_txt")

        ' With an empty name and differing passwords, the page stays on User.aspx. The name box
        ' and the second password box turn red, but the first password box does not.
        Web.Post(New Dictionary(Of String, String) From {{"Z_Shobe", "2000"}, {"txt_Name$txt", ""}, {"txt_Pass1$txt", "one"}, {"txt_Pass2$txt", "two"}, {"cmdSave", "ذخیره"}})
        Assert.Contains("/User.aspx", Web.Url)
        Assert.Matches("<input[^>]*txt_Name\$txt[^>]*background-color:red", Web.Html)
        Assert.Matches("<input[^>]*txt_Pass2\$txt[^>]*background-color:red", Web.Html)
        Assert.DoesNotMatch("<input[^>]*txt_Pass1\$txt[^>]*background-color:red", Web.Html)

        ' A filled name alone is not enough, because differing passwords still block the save.
        ' Reopening a blank form proposes the same code, showing nothing was stored.
        Web.Post(New Dictionary(Of String, String) From {{"Z_Shobe", "2000"}, {"txt_Name$txt", "نام"}, {"txt_Pass1$txt", "one"}, {"txt_Pass2$txt", "two"}, {"cmdSave", "ذخیره"}})
        Assert.Contains("/User.aspx", Web.Url)
        Web.Open("/User.aspx?STID=0")
        Assert.Equal(Code, Web.Value_Of("txt_Code_txt"))

        ' No province chosen, so the branch list is empty; then the branch placeholder.
        Dim Filled As New Dictionary(Of String, String) From {{"txt_Name$txt", "نام"}, {"txt_Pass1$txt", "one"}, {"txt_Pass2$txt", "one"}, {"cmdSave", "ذخیره"}}
        ' The post still returns a success status instead of failing on the missing branch, and it
        ' marks the branch list red.
        Web.Post(Filled)
        Assert.True(Web.Last.IsSuccessStatusCode)
        Assert.Matches("<select[^>]*Z_Shobe[^>]*background-color:red", Web.Html)
        ' With a province chosen but no Z_Shobe in the post, the branch placeholder stays selected
        ' and is rejected the same way.
        Fill_New_User(Web)
        Web.Post(Filled)
        Assert.Contains("/User.aspx", Web.Url)
        Assert.Matches("<select[^>]*Z_Shobe[^>]*background-color:red", Web.Html)
        ' Neither attempt stored a user, since the proposed code is unchanged.
        Web.Open("/User.aspx?STID=0")
        Assert.Equal(Code, Web.Value_Of("txt_Code_txt"))
    End Sub

    <Fact>
    Public Sub Branch_User_Is_Sent_From_User_Pages_To_Dashboard()
        Dim Web As New Portal_Client
        Web.Sign_In("2", "user2000")
        ' A branch user is sent to the dashboard from the user edit page, even for their own
        ' record (STID=2), and from the user list.
        Web.Open("/User.aspx?STID=2")
        Assert.EndsWith("/Default.aspx", Web.Url)
        Web.Open("/UserList.aspx")
        Assert.EndsWith("/Default.aspx", Web.Url)
    End Sub

End Class
