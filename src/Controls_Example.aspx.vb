''' <summary>
''' Places each user control no other page uses: the two combos filled with the provinces, the
''' date box, the picture upload, the picture viewer and the slider.
''' </summary>
Public Class Controls_Example
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Val(Session("Code_User")) = 0 Then
            Response.Redirect("/Login.aspx")
        End If

        If Not IsPostBack Then
            Dim List_Ostan As DataTable = Mdl_Web.Get_List_Ostan(Session("Code_User"))
            For Each Row As DataRow In List_Ostan.Rows
                ESH_Combo1.Add_Item(Row(1), Row(0))
            Next
            ESH_Combo_Find1.Fill_Combox(List_Ostan)
            EO_Date1.Text = Medate
        End If
    End Sub

    ''' <summary>Checks the combos, takes the date, and saves an uploaded picture under a new code.</summary>
    Private Sub cmdCheck_Click(sender As Object, e As EventArgs) Handles cmdCheck.Click
        Dim Result As String = "استان: " & ESH_Combo1.IDx & " / " & ESH_Combo_Find1.IDx & IIf(ESH_Combo1.Check_Validate And ESH_Combo_Find1.Check_Validate, "", " (ناقص)") &
                               " - تاریخ: " & EO_Date1.Text
        Dim Code_Pic As String = Session("Code_User") & "_" & Now.ToString("yyyyMMddHHmmssfff")

        If Pic_Load1.Save(Code_Pic) Then
            Pic_Load1.Load_Pic(Code_Pic)
            ESH_Image1.ImageUrl = Pic_Load1.Dir_Image & Code_Pic & ".jpg"
            Result &= " - تصویر ذخیره شد: " & Code_Pic
        Else
            Result &= " - تصویری برای ذخیره نیست"
        End If
        lblResult.Text = Result
    End Sub

End Class
