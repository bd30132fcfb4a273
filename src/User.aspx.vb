' Creates a user or edits an existing one, keyed by the STID query value, where 0 means a new
' user. Page_Load rebuilds the edited id on every request. On first load it fills the province
' list, which cascades into the branch list, and then either loads the stored user through L_Data
' or fills the code from Get_User_Max. cmdSave_Click validates the form and passes it to S_Data,
' which saves through Mdl_Web and returns to the user list.
Imports System.Data
Imports System.Data.SqlClient
Imports ERP.Public.Public_Main

Public Class User
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Holds the edited user's id, where 0 means new. Page fields don't survive postbacks, so
    ''' Page_Load sets it again each time.
    ''' </summary>
    Dim Code_User As Long

    Private Sub User_Init(sender As Object, e As EventArgs) Handles Me.Init

    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Not Mdl_Web.Check_User_Master(Session("Shobe_Object")) Then
            Response.Redirect("~/Default.aspx")
        End If
        Code_User = PM_Null_Load(Request.QueryString("STID"))
        ' L_Data sets this flag when the STID was not found, so later postbacks keep treating the
        ' page as a new user. An unset flag reads as False.
        If ViewState("New_User") Then Code_User = 0

        If Not IsPostBack Then
            Dim List_Z_Ostan As New DataTable, IS_Default As Boolean = True

            List_Z_Ostan = Mdl_Web.Get_List_Ostan(Session("Code_User"))

            ' With exactly one province no placeholder is added, so that province is already
            ' selected and its branches load at once. With several, the "0" placeholder comes
            ' first and the branches wait for a choice.
            If List_Z_Ostan.Rows.Count = 1 Then
                IS_Default = False
            End If
            Get_Child(Z_Ostan, List_Z_Ostan, IS_Default)
            If Not IS_Default Then
                Z_Ostan_SelectedIndexChanged(Nothing, Nothing)
            End If

            If Code_User > 0 Then
                L_Data()
            Else
                txt_Code.Text = Mdl_Web.Get_User_Max()
            End If

        End If

    End Sub
    ''' <summary>
    ''' Fills any list control from a table whose column 0 is the value and column 1 the text. An
    ''' optional placeholder with value "0" goes first, and a Nothing table leaves the list
    ''' untouched.
    ''' </summary>
    Sub Get_Child(ByRef List_Obj As Object, Dbl As DataTable, Optional ByVal IS_NoDef As Boolean = False)
        If Not Dbl Is Nothing Then
            List_Obj.Items.Clear()
            If IS_NoDef Then
                List_Obj.Items.Add(New ListItem("لطفا انتخاب کنید ...", "0"))
            End If
            For I = 0 To Dbl.Rows.Count - 1
                List_Obj.Items.Add(New ListItem(Dbl.Rows(I).Item(1), Dbl.Rows(I).Item(0)))
            Next
        End If
    End Sub
    ''' <summary>
    ''' Uses the same placeholder rule as the province list. It is also called directly from
    ''' Page_Load with Nothing arguments, so it must not use sender or e.
    ''' </summary>
    Private Sub Z_Ostan_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Z_Ostan.SelectedIndexChanged

        Dim List_Z_shobe As New DataTable, IS_Default As Boolean = True

        List_Z_shobe = Mdl_Web.Get_List_Shobe(Session("Code_User"), Z_Ostan.SelectedValue)

        If List_Z_shobe.Rows.Count = 1 Then
            IS_Default = False
        End If
        Get_Child(Z_Shobe, List_Z_shobe, IS_Default)

        If List_Z_shobe.Rows.Count = 1 Then
            ' When there is exactly one branch there is no placeholder, so index 0 is that branch.
            Z_Shobe.SelectedIndex = 0
        End If

    End Sub
    Private Sub Z_Shobe_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Z_Shobe.SelectedIndexChanged

    End Sub
    Protected Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Dim IS_Err As Boolean

        If Not txt_Code.Check_Validate Then
            IS_Err = True
        End If
        If Not txt_Name.Check_Validate Then
            IS_Err = True
        End If



        ' A new user needs a branch: an unfilled list has none, and the placeholder's value is 0.
        Z_Shobe.Style("background-color") = "white"
        If Code_User = 0 AndAlso Val(Z_Shobe.SelectedValue) = 0 Then
            Z_Shobe.Style("background-color") = "red"
            IS_Err = True
        End If

        ' Passwords are required when the box is ticked or not shown. A mismatch clears the
        ' confirmation field so that it must be typed again.
        If IS_PASS.Checked Or Not IS_PASS.Visible Then
            If txt_Pass1.Text <> txt_Pass2.Text Then
                txt_Pass2.Text = ""
                IS_Err = True
            End If

            If Not txt_Pass1.Check_Validate Then
                IS_Err = True
            End If
            If Not txt_Pass2.Check_Validate Then
                IS_Err = True
            End If
        End If

        If Not IS_Err Then
            S_Data()
        End If

    End Sub
    ''' <summary>
    ''' Loads the user through the signed-in user's code. A Nothing table leaves the form as it is.
    ''' </summary>
    Private Sub L_Data()

        Dim Dbl_Data As DataTable

        Dbl_Data = Mdl_Web.Get_User_Data(Session("Code_User"), Code_User)

        If Not Dbl_Data Is Nothing Then

            ' An unknown id falls back to new-user mode, kept in view state for the postbacks.
            If Dbl_Data.Rows.Count = 0 Then
                Code_User = 0
                ViewState("New_User") = True
                Exit Sub
            End If

            txt_Code.Text = Dbl_Data.Rows(0)("Code_User")
            txt_Name.Text = Dbl_Data.Rows(0)("Name_User")
            txtShobe.Text = Dbl_Data.Rows(0)("Name_Shobe")

            If PM_Null_Load(Dbl_Data.Rows(0)("ID_SW")) <> Nothing Then
                IS_WEB_Master.Checked = True
            End If

            ' Switches to the edit layout, where the branch is shown as text and the pickers are
            ' hidden, because S_Data only sends a branch for new users.
            txtShobe.Visible = True
            IS_PASS.Visible = True
            Z_Ostan.Visible = False
            Z_Shobe.Visible = False

            Dbl_Data.Dispose()
        End If

    End Sub
    ''' <summary>
    ''' Builds the sync record from the form. The same password goes into both PASS_S and PASS_W,
    ''' and an STID of 0 asks for a new user.
    ''' </summary>
    Private Sub S_Data()
        Dim Ser As New WS_Salary.Sync_Data

        Ser.Code_User = txt_Code.VAL_Text
        Ser.Name_User = txt_Name.Text
        Ser.STID = Code_User
        Ser.PASS_S = txt_Pass1.Text
        Ser.PASS_W = txt_Pass1.Text
        Ser.IS_Pass = IS_PASS.Checked
        Ser.IS_Master = IS_WEB_Master.Checked

        If Code_User = 0 Then
            ' cmdSave_Click already made sure that a branch other than the placeholder is
            ' selected.
            Ser.Code_Shobe = Z_Shobe.SelectedItem.Value
        End If
        Ser.Level_Master = 5

        ' The redirect happens only on success. On failure the page stays with the values the user
        ' entered.
        If Mdl_Web.Set_User_Data(Code_User, Ser) Then
            Response.Redirect("UserList.aspx")
        End If
    End Sub


End Class
