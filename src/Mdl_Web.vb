' Wraps calls to a salary web service for ASP.NET pages, with a few helpers for grids, redirects
' and zipped data. Most wrappers encrypt their string arguments, often including the caller's host
' address, with PM_EncryptStr and the module key. They then call the shared WS_Salary proxy,
' decrypt the reply with PM_DecryptStr and deserialize its JSON into a DataTable or DataSet,
' returning an empty one when nothing came back. Wrappers with an optional YearMonth first fill a
' blank value from the service through Find_YearMonth. New_Edit_Col adds button columns whose
' unique names SMA_Pre_Render later looks up to move them after the data columns.
Imports System.IO
Imports System.Reflection
Imports System.Security.Cryptography
Imports Newtonsoft.Json
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Components
Imports System.Web
Imports System.Web.SessionState
Imports ERP.Public

Module Mdl_Web

    ''' <summary>
    ''' One proxy instance is held at module level, so every request in the application shares it.
    ''' Every wrapper below and Find_YearMonth go through it.
    ''' </summary>
    Dim WS_Salary As WS_Salary.Salary_Info = New WS_Salary.Salary_Info

    ''' <summary>
    ''' This key is passed to every PM_EncryptStr and PM_DecryptStr call in this module, both for
    ''' arguments sent and for replies read.
    ''' </summary>
    Dim Web_Send_Enc As String = "ENCRYPTION_KEY_PLACEHOLDER"

#Region "Master Function"

    Public Function Check_User_Master(Shobe_Object As ST_Shobe_Object) As Boolean

        ' Val reads the leading number and ignores spaces, so "1000", " 01000" and "1000x" all
        ' give 1000 and return True. Non-numeric text gives 0 and returns False.
        If Val(Shobe_Object.Code_Shobe) = 1000 Then
            Return True
        Else
            Return False
        End If

    End Function

    Public Sub Save_Redirect(IS_OK As Boolean, Response As HttpResponse, Code_Data As String, Session As HttpSessionState, Optional ByVal Noe_SH As Integer = 0)

        ' On success, Noe_SH of 0 (the default) goes to the confirm page with Code_Data as STID,
        ' and any other value goes to the list page. On failure the message is stored in
        ' Session("Error") so it survives into the request that the redirect to ErrorID 999
        ' starts.
        If IS_OK Then
            If Noe_SH = 0 Then
                Response.Redirect("Confirm.aspx?STID=" & Code_Data)
            Else
                Response.Redirect("~/Lists.aspx")
            End If
        Else
            Session("Error") = "خطای ناشناخته"
            Response.Redirect("Error.aspx?ErrorID=999")
        End If

    End Sub

    ''' <summary>
    ''' Hides the Code and EMP columns. When Code exists, it rewrites OrderIndex values so that the
    ''' print, edit and delete columns from New_Edit_Col come last, in that order. A grid without a
    ''' Code column is left in its original order.
    ''' </summary>
    Public Sub SMA_Pre_Render(ByRef DGW As Telerik.Web.UI.RadGrid)

        Dim COL_Code = DGW.MasterTableView.GetColumnSafe("Code")
        Dim COL_EMP = DGW.MasterTableView.GetColumnSafe("EMP")

        If IsNothing(COL_EMP) = False Then
            COL_EMP.Visible = False
        End If

        If IsNothing(COL_Code) = False Then

            COL_Code.Visible = False

            ' Length minus 2 becomes the print column's OrderIndex, and the delete column ends up
            ' at Length itself.
            Dim Number_RenderCol As Integer = DGW.MasterTableView.RenderColumns.Length - 2
            Dim COL_Edit = DGW.MasterTableView.GetColumnSafe("EditForms")
            Dim COL_Delete = DGW.MasterTableView.GetColumnSafe("DeleteForms")
            Dim COL_Print = DGW.MasterTableView.GetColumnSafe("PrintForms")

            ' Example: with 8 render columns, Number_RenderCol is 6. The loop sets
            ' RenderColumns(7) down to (3) to OrderIndex 5 down to 1, and render columns 0 to 2
            ' are not touched. Print then takes 6, edit 7 and delete 8.
            For i As Integer = Number_RenderCol To 2 Step -1
                ' Each visited column is moved from render position i+1 to OrderIndex i-1. This
                ' frees the top indexes for the button columns.
                DGW.MasterTableView.RenderColumns(i + 1).OrderIndex = i - 1
            Next

            If IsNothing(COL_Print) = False Then
                COL_Print.OrderIndex = Number_RenderCol
            End If

            If IsNothing(COL_Edit) = False Then
                COL_Edit.OrderIndex = Number_RenderCol + 1
            End If

            If IsNothing(COL_Delete) = False Then
                COL_Delete.OrderIndex = Number_RenderCol + 2
            End If

            ' Rebinds after the changes so the grid is rendered again with the new order and
            ' visibility.
            DGW.MasterTableView.Rebind()

        End If

    End Sub

    ''' <summary>
    ''' Reads an in-memory zip with the given password and returns the text of its first entry. An
    ''' archive with no entries gives Nothing, and so does any exception, because the Catch turns it
    ''' into Nothing.
    ''' </summary>
    Public Function UnZip(Getbytes As Byte(), Pass As String, TMP_Dir As String) As String

        Try

            Dim MemoryStream As New MemoryStream(Getbytes)
            Dim ZipStream As Ionic.Zip.ZipFile

            ZipStream = Ionic.Zip.ZipFile.Read(MemoryStream)
            ZipStream.Encryption = Ionic.Zip.EncryptionAlgorithm.WinZipAes256
            ZipStream.Password = Pass

            If ZipStream.Entries.Count > 0 Then

                For Each entry In ZipStream.Entries

                    ' The name is TMP_Dir followed directly by the current file time, so TMP_Dir
                    ' needs its trailing separator. FileMode.CreateNew throws if the name already
                    ' exists, and the Catch then returns Nothing.
                    Dim TMP_File As String = TMP_Dir & Now.ToFileTime & ".txt"
                    Dim FileStream As FileStream = New FileStream(TMP_File, FileMode.CreateNew)
                    Dim I As Integer

                    entry.Extract(FileStream)
                    FileStream.Close()

                    ' The extracted file is read back line by line through the legacy VB file
                    ' functions, using the fixed file number 100.
                    FileOpen(100, TMP_File, OpenMode.Input)

                    ' DD starts with one slot and grows by one per line, and LineInput drops each
                    ' line ending. Lines "a" and "b" give a two-slot DD and the result "a" &
                    ' vbNewLine & "b". For an empty entry the loop never runs, and Join of the
                    ' single empty slot gives an empty string.
                    Dim DD(0) As String

                    Do While EOF(100) = False

                        ReDim Preserve DD(I)

                        DD(I) = LineInput(100)
                        I = I + 1

                    Loop

                    FileClose(100)
                    ' The temp file is deleted before the text is returned.
                    Kill(TMP_File)

                    ' Because this Return sits inside the loop, only the first entry is ever read.
                    Return Join(DD, vbNewLine)

                Next

                Return Nothing

            Else
                Return Nothing
            End If

        Catch ex As Exception
            Return Nothing
        End Try


    End Function

    ''' <summary>
    ''' Replaces a blank YearMonth in place with the service's active period. VB's Trim of Nothing
    ''' gives an empty string, so the callers' Nothing default is filled too. Get_Active_YearMonth
    ''' receives an empty, unencrypted argument.
    ''' </summary>
    Private Sub Find_YearMonth(ByRef YearMonth As String)
        If Trim(YearMonth) = "" Then
            YearMonth = WS_Salary.Get_Active_YearMonth("")
        End If
    End Sub

#End Region

#Region "Time Card"

    Public Function Get_TimeCard_List(Code_User As Double, Code_Ostan As Double, Code_Shobe As Double, Code_EMP As Double, Name_EMP As String, Optional YearMonth As String = Nothing) As DataTable

        ' YearMonth is ByVal here, so the value that Find_YearMonth fills in stays local to this
        ' call.
        Call Find_YearMonth(YearMonth)

        Dim DT_List As New DataTable
        Dim TMP_Get_Data As String

        Dim TMP_Code_User As String = PM_EncryptStr(Code_User, Web_Send_Enc)
        Dim TMP_Code_Ostan As String = PM_EncryptStr(Code_Ostan, Web_Send_Enc)
        Dim TMP_Code_Shobe As String = PM_EncryptStr(Code_Shobe, Web_Send_Enc)
        Dim TMP_Code_EMP As String = PM_EncryptStr(Code_EMP, Web_Send_Enc)
        Dim TMP_Name_EMP As String = PM_EncryptStr(Name_EMP, Web_Send_Enc)
        Dim TMP_YearMonth As String = PM_EncryptStr(YearMonth, Web_Send_Enc)
        ' The caller's host address is sent with the request and encrypted like the other
        ' arguments.
        Dim TMP_IP As String = PM_EncryptStr(HttpContext.Current.Request.UserHostAddress, Web_Send_Enc)

        TMP_Get_Data = PM_DecryptStr(WS_Salary.Get_TimeCardList(TMP_Code_User, TMP_Code_Ostan, TMP_Code_Shobe, TMP_Code_EMP, TMP_Name_EMP, TMP_IP, TMP_YearMonth), Web_Send_Enc)

        ' VB string comparison treats Nothing and "" as equal, so a missing or empty reply skips
        ' parsing and returns the empty table created above.
        If TMP_Get_Data <> Nothing Then
            DT_List = JsonConvert.DeserializeObject(Of DataTable)(TMP_Get_Data)
        End If

        Return DT_List

    End Function

    Public Function Get_Salary_List(Code_User As Double, Code_Ostan As Double, Code_Shobe As Double, Code_EMP As Double, Name_EMP As String, Optional YearMonth As String = Nothing) As DataTable

        Call Find_YearMonth(YearMonth)

        Dim DT_List As New DataTable
        Dim TMP_Get_Data As String

        Dim TMP_Code_User As String = PM_EncryptStr(Code_User, Web_Send_Enc)
        Dim TMP_Code_Ostan As String = PM_EncryptStr(Code_Ostan, Web_Send_Enc)
        Dim TMP_Code_Shobe As String = PM_EncryptStr(Code_Shobe, Web_Send_Enc)
        Dim TMP_Code_EMP As String = PM_EncryptStr(Code_EMP, Web_Send_Enc)
        Dim TMP_Name_EMP As String = PM_EncryptStr(Name_EMP, Web_Send_Enc)
        Dim TMP_YearMonth As String = PM_EncryptStr(YearMonth, Web_Send_Enc)
        Dim TMP_IP As String = PM_EncryptStr(HttpContext.Current.Request.UserHostAddress, Web_Send_Enc)

        TMP_Get_Data = PM_DecryptStr(WS_Salary.Get_Salary_List(TMP_Code_User, TMP_Code_Ostan, TMP_Code_Shobe, TMP_Code_EMP, TMP_Name_EMP, TMP_IP, TMP_YearMonth), Web_Send_Enc)

        ' Unlike Get_TimeCard_List, a reply that begins with "Error" is treated as no data instead
        ' of being parsed, so the caller gets an empty table.
        If TMP_Get_Data <> Nothing AndAlso TMP_Get_Data.StartsWith("Error") = False Then
            DT_List = JsonConvert.DeserializeObject(Of DataTable)(TMP_Get_Data)
        End If

        Return DT_List

    End Function

    Public Function Set_Salary_Compute(Code_User As Double, Code_Ostan As Double, Code_Shobe As Double, Code_EMP As Double, Name_EMP As String, Optional YearMonth As String = Nothing) As Boolean

        Call Find_YearMonth(YearMonth)

        Dim TMP_Code_User As String = PM_EncryptStr(Code_User, Web_Send_Enc)
        Dim TMP_Code_Ostan As String = PM_EncryptStr(Code_Ostan, Web_Send_Enc)
        Dim TMP_Code_Shobe As String = PM_EncryptStr(Code_Shobe, Web_Send_Enc)
        Dim TMP_Code_EMP As String = PM_EncryptStr(Code_EMP, Web_Send_Enc)
        Dim TMP_Name_EMP As String = PM_EncryptStr(Name_EMP, Web_Send_Enc)
        Dim TMP_YearMonth As String = PM_EncryptStr(YearMonth, Web_Send_Enc)
        Dim TMP_IP As String = PM_EncryptStr(HttpContext.Current.Request.UserHostAddress, Web_Send_Enc)

        ' The service's Boolean result is returned as is. Nothing is decrypted on the way back.
        Set_Salary_Compute = WS_Salary.Set_Salary_Compute(TMP_Code_User, TMP_Code_Ostan, TMP_Code_Shobe, TMP_Code_EMP, TMP_Name_EMP, TMP_IP, TMP_YearMonth)

    End Function

    ''' <summary>
    ''' STID and Code_EMP arrive as strings, no host address is sent, and the four encrypted
    ''' arguments are built inline.
    ''' </summary>
    Public Function Get_TimeCard_People(Code_User As Double, STID As String, Code_EMP As String, YearMonth As String) As DataTable

        Call Find_YearMonth(YearMonth)

        Dim TMP_Get_Data As String
        Dim DT_List As New DataTable

        TMP_Get_Data = PM_DecryptStr(WS_Salary.Get_TimeCard_People(PM_EncryptStr(Code_User, Web_Send_Enc),
                                                                   PM_EncryptStr(STID, Web_Send_Enc),
                                                                   PM_EncryptStr(Code_EMP, Web_Send_Enc),
                                                                   PM_EncryptStr(YearMonth, Web_Send_Enc)), Web_Send_Enc)

        If TMP_Get_Data <> Nothing Then
            DT_List = JsonConvert.DeserializeObject(Of DataTable)(TMP_Get_Data)
        End If

        Return DT_List

    End Function

    Public Function Get_List_Ostan(Code_User As Long) As DataTable

        Dim TMP_Get_Data As String
        Dim DT_List As New DataTable

        TMP_Get_Data = PM_DecryptStr(WS_Salary.Get_List_Ostan(PM_EncryptStr(Code_User, Web_Send_Enc)), Web_Send_Enc)

        If TMP_Get_Data <> Nothing Then
            DT_List = JsonConvert.DeserializeObject(Of DataTable)(TMP_Get_Data)
        End If

        Return DT_List

    End Function

    Public Function Get_List_Shobe(Code_User As Long, Name_Ostan As String) As DataTable

        Dim TMP_Get_Data As String
        Dim DT_List As New DataTable

        ' Name_Ostan is sent as text, encrypted like the user code.
        TMP_Get_Data = PM_DecryptStr(WS_Salary.Get_List_Shobe(PM_EncryptStr(Code_User, Web_Send_Enc), PM_EncryptStr(Name_Ostan, Web_Send_Enc)), Web_Send_Enc)

        If TMP_Get_Data <> Nothing Then
            DT_List = JsonConvert.DeserializeObject(Of DataTable)(TMP_Get_Data)
        End If

        Return DT_List

    End Function

    ''' <summary>
    ''' Returns an empty string on success and a message otherwise, so callers test for "" instead
    ''' of a Boolean. Shobe_Object is filled only on success and is left unchanged on either
    ''' failure.
    ''' </summary>
    Public Function Get_Login_Info(UserName As String, Pass As String, ByRef Shobe_Object As ST_Shobe_Object) As String

        Dim TMP_Get_Data As String
        Dim DT_List As New DataTable

        Dim TMP_IP As String = PM_EncryptStr(HttpContext.Current.Request.UserHostAddress, Web_Send_Enc)

        TMP_Get_Data = PM_DecryptStr(WS_Salary.Get_Login(PM_EncryptStr(UserName, Web_Send_Enc), PM_EncryptStr(Pass, Web_Send_Enc), TMP_IP), Web_Send_Enc)

        If TMP_Get_Data <> Nothing Then
            DT_List = JsonConvert.DeserializeObject(Of DataTable)(TMP_Get_Data)
            If DT_List.Rows.Count > 0 Then

                ' Columns are read by position, so the reply must hold user code, Name_Shobe, user
                ' name and Code_Shobe in exactly that order. Code_Shobe set here is the value
                ' Check_User_Master tests.
                Shobe_Object.Code_User = DT_List.Rows(0)(0)
                Shobe_Object.Name_Shobe = DT_List.Rows(0)(1)
                Shobe_Object.Name_User = DT_List.Rows(0)(2)
                Shobe_Object.Code_Shobe = DT_List.Rows(0)(3)

                Return ""

            Else
                ' A reply that parses to an empty table gets this message, while no reply at all
                ' gets the one below.
                Return "خطا در کلمه عبور"
            End If
        Else
            Return "خطا در ورود کاربر"
        End If

    End Function

    Public Function Set_TimeCard_People(STID As String, YearMonth As String, EMP As String, WorkDayIns As String, OverHour As String, MissionDay As String,
                                        Absence As String, DelayMin As String, Shift As String, Sentry As String, Reward As String, AB_Jarime As String,
                                        AB_Vam As String, AB_Mosaede As String, AB_Mosharekat As String, AB_Mosharekat2 As String,
                                        AB_Peyk As String, AB_Madad As String) As Boolean

        ' This must run before YearMonth is encrypted, because it tests the plain value for
        ' blankness.
        Call Find_YearMonth(YearMonth)

        Dim TMP_STID As String = PM_EncryptStr(STID, Web_Send_Enc)
        YearMonth = PM_EncryptStr(YearMonth, Web_Send_Enc)

        ' Each ByVal parameter is overwritten with its encrypted form, so from here on none of
        ' them holds a plain value. STID alone goes to a separate variable.
        EMP = PM_EncryptStr(EMP, Web_Send_Enc)
        WorkDayIns = PM_EncryptStr(WorkDayIns, Web_Send_Enc)
        OverHour = PM_EncryptStr(OverHour, Web_Send_Enc)
        MissionDay = PM_EncryptStr(MissionDay, Web_Send_Enc)
        Absence = PM_EncryptStr(Absence, Web_Send_Enc)
        DelayMin = PM_EncryptStr(DelayMin, Web_Send_Enc)
        Shift = PM_EncryptStr(Shift, Web_Send_Enc)
        Sentry = PM_EncryptStr(Sentry, Web_Send_Enc)
        Reward = PM_EncryptStr(Reward, Web_Send_Enc)
        AB_Jarime = PM_EncryptStr(AB_Jarime, Web_Send_Enc)
        AB_Vam = PM_EncryptStr(AB_Vam, Web_Send_Enc)
        AB_Mosaede = PM_EncryptStr(AB_Mosaede, Web_Send_Enc)
        AB_Mosharekat = PM_EncryptStr(AB_Mosharekat, Web_Send_Enc)
        AB_Mosharekat2 = PM_EncryptStr(AB_Mosharekat2, Web_Send_Enc)
        AB_Peyk = PM_EncryptStr(AB_Peyk, Web_Send_Enc)
        AB_Madad = PM_EncryptStr(AB_Madad, Web_Send_Enc)

        Set_TimeCard_People = WS_Salary.Set_TimeCard_People(TMP_STID, YearMonth, EMP, WorkDayIns, OverHour, MissionDay, Absence, DelayMin, Shift, Sentry,
                                                            Reward, AB_Jarime, AB_Vam, AB_Mosaede, AB_Mosharekat, AB_Mosharekat2,
                                                            AB_Peyk, AB_Madad)

    End Function

    ''' <summary>
    ''' Appends button columns to the end of the column collection: edit and delete by default,
    ''' print only on request. Their UniqueName values are the names SMA_Pre_Render looks up, so
    ''' renaming one here stops that column from being moved last.
    ''' </summary>
    Public Sub New_Edit_Col(DGW As Telerik.Web.UI.RadGrid, Optional IS_Edit As Boolean = True, Optional IS_Delete As Boolean = True, Optional IS_Print As Boolean = False)

        If IS_Edit Then
            Dim column_Edit As Telerik.Web.UI.GridButtonColumn = New Telerik.Web.UI.GridButtonColumn()
            column_Edit.UniqueName = "EditForms"
            column_Edit.Text = "اصلاح"
            column_Edit.HeaderText = "اصلاح"
            column_Edit.HeaderStyle.Width = 10
            column_Edit.ButtonType = Telerik.Web.UI.GridButtonColumnType.ImageButton
            column_Edit.ImageUrl = "~/Images/Edit.png"
            column_Edit.HeaderStyle.Font.Size = 8
            DGW.MasterTableView.Columns.Add(column_Edit)
            column_Edit.CommandName = "EditForms"
        End If

        If IS_Delete Then
            Dim column_Delete As Telerik.Web.UI.GridButtonColumn = New Telerik.Web.UI.GridButtonColumn()
            column_Delete.UniqueName = "DeleteForms"
            column_Delete.Text = "حذف"
            column_Delete.HeaderText = "حذف"
            column_Delete.HeaderStyle.Width = 10
            column_Delete.ButtonType = Telerik.Web.UI.GridButtonColumnType.ImageButton
            column_Delete.ImageUrl = "~/Images/Delete.png"
            column_Delete.HeaderStyle.Font.Size = 8
            DGW.MasterTableView.Columns.Add(column_Delete)
            column_Delete.CommandName = "DeleteForm"
        End If

        If IS_Print Then
            Dim column_print As Telerik.Web.UI.GridButtonColumn = New Telerik.Web.UI.GridButtonColumn()
            column_print.UniqueName = "PrintForms"
            column_print.Text = "چاپ"
            column_print.HeaderText = "چاپ"
            column_print.HeaderStyle.Width = 10
            column_print.ButtonType = Telerik.Web.UI.GridButtonColumnType.ImageButton
            column_print.ImageUrl = "~/Images/Print.png"
            column_print.HeaderStyle.Font.Size = 8
            DGW.MasterTableView.Columns.Add(column_print)
            column_print.CommandName = "PrintForms"
        End If

    End Sub

    ''' <summary>
    ''' Follows the same flow as Get_Salary_List but deserializes into a DataSet, so one reply can
    ''' carry several tables. No "Error" prefix check is made here.
    ''' </summary>
    Public Function Get_ReportSalary(Code_User As Double, Code_Ostan As Double, Code_Shobe As Double, Code_EMP As Double, Name_EMP As String, Optional YearMonth As String = Nothing) As DataSet

        Call Find_YearMonth(YearMonth)

        Dim DT_List As New DataSet
        Dim TMP_Get_Data As String

        Dim TMP_Code_User As String = PM_EncryptStr(Code_User, Web_Send_Enc)
        Dim TMP_Code_Ostan As String = PM_EncryptStr(Code_Ostan, Web_Send_Enc)
        Dim TMP_Code_Shobe As String = PM_EncryptStr(Code_Shobe, Web_Send_Enc)
        Dim TMP_Code_EMP As String = PM_EncryptStr(Code_EMP, Web_Send_Enc)
        Dim TMP_Name_EMP As String = PM_EncryptStr(Name_EMP, Web_Send_Enc)
        Dim TMP_YearMonth As String = PM_EncryptStr(YearMonth, Web_Send_Enc)
        Dim TMP_IP As String = PM_EncryptStr(HttpContext.Current.Request.UserHostAddress, Web_Send_Enc)

        TMP_Get_Data = PM_DecryptStr(WS_Salary.Get_ReportSalary(TMP_Code_User, TMP_Code_Ostan, TMP_Code_Shobe, TMP_Code_EMP, TMP_Name_EMP, TMP_IP, TMP_YearMonth), Web_Send_Enc)

        If TMP_Get_Data <> Nothing Then
            DT_List = JsonConvert.DeserializeObject(Of DataSet)(TMP_Get_Data)
        End If

        Return DT_List

    End Function

    ''' <summary>
    ''' Date_1 and Date_2 are encrypted and sent exactly as given, with no parsing or checking here.
    ''' Code_Sath is encrypted like the other codes.
    ''' </summary>
    Public Function Get_ACCTaraz(Code_User As Double, Code_Shobe As Double, Code_Sath As Integer, Date_1 As String, Date_2 As String) As DataTable

        Dim TMP_Get_Data As String
        Dim DT_List As New DataTable

        Dim TMP_Code_User As String = PM_EncryptStr(Code_User, Web_Send_Enc)
        Dim TMP_Code_Shobe As String = PM_EncryptStr(Code_Shobe, Web_Send_Enc)
        Dim TMP_Code_Sath As String = PM_EncryptStr(Code_Sath, Web_Send_Enc)

        Dim TMP_Date_1 As String = PM_EncryptStr(Date_1, Web_Send_Enc)
        Dim TMP_Date_2 As String = PM_EncryptStr(Date_2, Web_Send_Enc)
        Dim TMP_IP As String = PM_EncryptStr(HttpContext.Current.Request.UserHostAddress, Web_Send_Enc)

        TMP_Get_Data = PM_DecryptStr(WS_Salary.Get_ACCTaraz(TMP_Code_User, TMP_Code_Shobe, TMP_Code_Sath, TMP_Date_1, TMP_Date_2, TMP_IP), Web_Send_Enc)

        If TMP_Get_Data <> Nothing Then
            DT_List = JsonConvert.DeserializeObject(Of DataTable)(TMP_Get_Data)
        End If

        Return DT_List

    End Function

    Public Function Get_Shobe_Amar(Code_User As Double, Type_Amar As Integer) As DataTable

        Dim TMP_Get_Data As String
        Dim DT_List As New DataTable

        Dim TMP_Code_User As String = PM_EncryptStr(Code_User, Web_Send_Enc)
        Dim TMP_IP As String = PM_EncryptStr(HttpContext.Current.Request.UserHostAddress, Web_Send_Enc)

        ' Type_Amar goes to the service unencrypted, unlike the user code and host address.
        ' Replies starting with "Error" give an empty table.
        TMP_Get_Data = PM_DecryptStr(WS_Salary.Get_Shobe_Amar(TMP_Code_User, Type_Amar, TMP_IP), Web_Send_Enc)

        If TMP_Get_Data <> Nothing AndAlso TMP_Get_Data.StartsWith("Error") = False Then
            DT_List = JsonConvert.DeserializeObject(Of DataTable)(TMP_Get_Data)
        End If

        Return DT_List

    End Function

#End Region

#Region "User"

    ''' <summary>
    ''' Uses the same encrypt, call, decrypt and deserialize flow as the time card lists, sending
    ''' Code_User, Code_Ostan, Code_Shobe, Code_User_F, Name_User_F and the host address.
    ''' </summary>
    Public Function Get_Users_List(Code_User As Double, Code_Ostan As Double, Code_Shobe As Double, Code_User_F As Double, Name_User_F As String) As DataTable

        Dim TMP_Get_Data As String
        Dim DT_List As New DataTable

        Dim TMP_Code_User As String = PM_EncryptStr(Code_User, Web_Send_Enc)
        Dim TMP_Code_Ostan As String = PM_EncryptStr(Code_Ostan, Web_Send_Enc)
        Dim TMP_Code_Shobe As String = PM_EncryptStr(Code_Shobe, Web_Send_Enc)
        Dim TMP_Code_User_F As String = PM_EncryptStr(Code_User_F, Web_Send_Enc)
        Dim TMP_Name_User_F As String = PM_EncryptStr(Name_User_F, Web_Send_Enc)
        Dim TMP_IP As String = PM_EncryptStr(HttpContext.Current.Request.UserHostAddress, Web_Send_Enc)

        TMP_Get_Data = PM_DecryptStr(WS_Salary.Get_Users_List(TMP_Code_User, TMP_Code_Ostan, TMP_Code_Shobe, TMP_Code_User_F, TMP_Name_User_F, TMP_IP), Web_Send_Enc)

        If TMP_Get_Data <> Nothing Then
            DT_List = JsonConvert.DeserializeObject(Of DataTable)(TMP_Get_Data)
        End If

        Return DT_List

    End Function

    Public Function Get_User_Max() As Long

        ' Val of the decrypted reply gives 0 when the reply is empty or does not start with a
        ' number.
        Get_User_Max = Val(PM_DecryptStr(WS_Salary.Get_User_Max, Web_Send_Enc))

    End Function

    Public Function Set_User_Delete(Code_User As Double, Code_User_D As Double) As Boolean

        Dim TMP_Code_User As String = PM_EncryptStr(Code_User, Web_Send_Enc)
        Dim TMP_Code_User_D As String = PM_EncryptStr(Code_User_D, Web_Send_Enc)
        Dim TMP_IP As String = PM_EncryptStr(HttpContext.Current.Request.UserHostAddress, Web_Send_Enc)

        ' Sends both user codes and the host address, and returns the service's Boolean answer
        ' unchanged.
        Set_User_Delete = WS_Salary.Set_User_Delete(TMP_Code_User, TMP_Code_User_D, TMP_IP)

    End Function

    Public Function Set_User_Data(Code_User As Double, User_Data As WS_Salary.Sync_Data) As Boolean

        Dim TMP_Code_User As String = PM_EncryptStr(Code_User, Web_Send_Enc)
        Dim TMP_IP As String = PM_EncryptStr(HttpContext.Current.Request.UserHostAddress, Web_Send_Enc)

        ' User_Data is serialized to JSON first, and the whole JSON string is then encrypted as
        ' one argument.
        Dim Send_User_Data As String = PM_EncryptStr(JsonConvert.SerializeObject(User_Data), Web_Send_Enc)

        Set_User_Data = WS_Salary.Save_User_Data(TMP_Code_User, Send_User_Data, TMP_IP)

    End Function

    Public Function Get_User_Data(Code_User As Double, Code_User_F As Double) As DataTable

        Dim DT_UserData As New DataTable

        Dim TMP_Code_User As String = PM_EncryptStr(Code_User, Web_Send_Enc)
        Dim TMP_Code_User_F As String = PM_EncryptStr(Code_User_F, Web_Send_Enc)
        Dim TMP_IP As String = PM_EncryptStr(HttpContext.Current.Request.UserHostAddress, Web_Send_Enc)

        Dim TMP = PM_DecryptStr(WS_Salary.Get_User_Data(TMP_Code_User, TMP_Code_User_F, TMP_IP), Web_Send_Enc)

        ' Besides an empty reply, only the exact text "Error 6020" is skipped and yields an empty
        ' table. Any other text goes to the JSON parser.
        If TMP <> Nothing And TMP <> "Error 6020" Then
            DT_UserData = JsonConvert.DeserializeObject(Of DataTable)(TMP)
        End If

        Return DT_UserData

    End Function

#End Region

#Region "Madad"

    Public Function Search_Madad(Code_User As Double, Code_Melli As String) As DataTable

        Dim DT_Madad As New DataTable

        Dim TMP_Code_User As String = PM_EncryptStr(Code_User, Web_Send_Enc)
        Dim TMP_Code_Melli As String = PM_EncryptStr(Code_Melli, Web_Send_Enc)
        Dim TMP_IP As String = PM_EncryptStr(HttpContext.Current.Request.UserHostAddress, Web_Send_Enc)

        ' The service call takes the host address before Code_Melli, which is the reverse of this
        ' method's parameter order.
        Dim TMP = PM_DecryptStr(WS_Salary.Search_Madad(TMP_Code_User, TMP_IP, TMP_Code_Melli), Web_Send_Enc)

        If TMP <> Nothing Then
            DT_Madad = JsonConvert.DeserializeObject(Of DataTable)(TMP)
        End If

        Return DT_Madad

    End Function

#End Region

End Module
