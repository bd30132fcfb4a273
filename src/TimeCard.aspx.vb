Imports ERP.Public

Public Class TimeCard
    Inherits System.Web.UI.Page

    Private Sub Page_Init(sender As Object, e As EventArgs) Handles Me.Init
    End Sub

    ''' <summary>
    ''' The form is filled only on the first request, so that on a postback the values the user
    ''' edited survive until Save_Click reads them.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            L_Data()
        End If
    End Sub

    ''' <summary>
    ''' Fills the form from the time-card row chosen by the STID and EMP query-string values, and
    ''' keeps the employee key in ViewState for S_Data.
    ''' </summary>
    Private Sub L_Data()
        Dim STID As String = PM_Null_Load(Request.QueryString("STID"))
        Dim EMP As String = PM_Null_Load(Request.QueryString("EMP"))
        ' With no EMP in the query string, nothing is fetched and every field keeps its default.
        If EMP <> "" Then
            Dim DT As DataTable = Mdl_Web.Get_TimeCard_People(Val(Session("Code_User")), STID, EMP, "")
            ' Only the first returned row is used. If no row matches, ViewState("EMP") stays
            ' unset, and a later save sends Nothing as the employee.
            If DT.Rows.Count > 0 Then
                ' The employee key comes from the data row rather than the query string and lives
                ' in ViewState across the postback.
                ViewState("EMP") = DT.Rows(0)("EMP")
                Name_EMP.Value = DT.Rows(0)("Name_EMP")
                WorkDayIns.Value = PM_Null_Load(DT.Rows(0)("WorkDayIns"))
                OverHour.Value = PM_Null_Load(DT.Rows(0)("OverHour"))
                MissionDay.Value = PM_Null_Load(DT.Rows(0)("MissionDay"))
                Absence.Value = PM_Null_Load(DT.Rows(0)("Absence"))
                DelayMin.Value = PM_Null_Load(DT.Rows(0)("DelayMin"))
                Shift.Value = PM_Null_Load(DT.Rows(0)("Shift"))
                Sentry.Value = PM_Null_Load(DT.Rows(0)("Sentry"))
                Reward.Value = PM_Null_Load(DT.Rows(0)("Reward"))

                AB_Jarime.Value = PM_Null_Load(DT.Rows(0)("AB_Jarime"))
                AB_Vam.Value = PM_Null_Load(DT.Rows(0)("AB_Vam"))
                AB_Mosaede.Value = PM_Null_Load(DT.Rows(0)("AB_Mosaede"))
                AB_Mosharekat.Value = PM_Null_Load(DT.Rows(0)("AB_Mosharekat"))
                AB_Mosharekat2.Value = PM_Null_Load(DT.Rows(0)("AB_Mosharekat2"))
                AB_Peyk.Value = PM_Null_Load(DT.Rows(0)("AB_Peyk"))
                AB_Madad.Value = PM_Null_Load(DT.Rows(0)("AB_Madad"))

            End If
        End If
    End Sub

    ''' <summary>
    ''' S_Data must return True before the page redirects back to the list. On False, the page stays
    ''' as it is.
    ''' </summary>
    Public Sub Save_Click() Handles cmdSave.ServerClick
        If S_Data() = True Then
            Page.ClientScript.RegisterStartupScript(Me.GetType(), "Close_btn", "<script language='javascript'>javascript:CloseWindow();</script>")
            Response.Redirect("~/TimeCard/TimeCardList.aspx")
        End If
    End Sub

    Private Function S_Data() As Boolean
        Dim STID As String = PM_Null_Load(Request.QueryString("STID"))
        ' The arguments are positional, so their order must match Set_TimeCard_People's
        ' parameters. STID is read again from the query string on the postback.
        Return Mdl_Web.Set_TimeCard_People(STID, "", ViewState("EMP"), WorkDayIns.Value, OverHour.Value, MissionDay.Value, Absence.Value, DelayMin.Value, Shift.Value, Sentry.Value, Reward.Value _
                                           , AB_Jarime.Value _
                                           , AB_Vam.Value _
                                           , AB_Mosaede.Value _
                                           , AB_Mosharekat.Value _
                                           , AB_Mosharekat2.Value _
                                           , AB_Peyk.Value _
                                           , AB_Madad.Value _
                                           )
    End Function

End Class
