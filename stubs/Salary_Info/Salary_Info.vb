' Stand-in for the salary web service (not to be had): answers every operation the portal's
' Mdl_Web calls from data held in memory, loaded at start from Seed.json beside it. Arguments come
' encrypted with ERP.Public's PM_EncryptStr and the portal's key, and replies go back the same way.
' A caller of branch 1000 sees every branch; any other caller only its own.
Imports System.Web.Services
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports ERP.Public.Public_Main

<WebService([Namespace]:="http://tempuri.org/")>
<WebServiceBinding(ConformsTo:=WsiProfiles.BasicProfile1_1)>
Public Class Salary_Info
    Inherits WebService

    Const Key As String = "ENCRYPTION_KEY_PLACEHOLDER"
    Const Master_Shobe As Long = 1000

    Private Shared ReadOnly Data As DataSet = JsonConvert.DeserializeObject(Of DataSet)(
        IO.File.ReadAllText(System.Web.Hosting.HostingEnvironment.MapPath("~/Seed.json")))

    Private Shared ReadOnly Card_Fields As String() = {"WorkDayIns", "OverHour", "MissionDay", "Absence", "DelayMin", "Shift", "Sentry", "Reward",
        "AB_Jarime", "AB_Vam", "AB_Mosaede", "AB_Mosharekat", "AB_Mosharekat2", "AB_Peyk", "AB_Madad"}

#Region "Helpers"

    Private Shared Function D(Value As String) As String
        Return PM_DecryptStr(Value, Key)
    End Function

    Private Shared Function E(Value As String) As String
        Return PM_EncryptStr(Value, Key)
    End Function

    Private Shared Function Reply(Table As DataTable) As String
        Return E(JsonConvert.SerializeObject(Table))
    End Function

    Private Shared Function New_Table(ParamArray Names As String()) As DataTable
        Dim Table As New DataTable
        For Each Name As String In Names
            Table.Columns.Add(Name, GetType(Object))
        Next
        Return Table
    End Function

    Private Shared Function Rows(Table As String) As DataRow()
        Return Data.Tables(Table).Select()
    End Function

    Private Shared Function Find(Table As String, Column As String, Value As Object) As DataRow
        For Each Row As DataRow In Rows(Table)
            If Convert.ToString(Row(Column)) = Convert.ToString(Value) Then Return Row
        Next
        Return Nothing
    End Function

    ''' <summary>The caller's branch: 1000 sees all; an unknown caller (-1) sees nothing.</summary>
    Private Shared Function Caller_Shobe(Code_User As String) As Long
        Dim User As DataRow = Find("Users", "Code_User", Val(D(Code_User)))
        Return If(User Is Nothing, -1, CLng(User("Code_Shobe")))
    End Function

    Private Shared Function Can_See(Caller As Long, Code_Shobe As Object) As Boolean
        Return Caller = Master_Shobe OrElse Caller = CLng(Code_Shobe)
    End Function

    Private Shared Function Shobe_Row(Code_Shobe As Object) As DataRow
        Return Find("Shobe", "Code_Shobe", Code_Shobe)
    End Function

    ''' <summary>An employee the caller may see that passes the filters; 0 or "" means any.</summary>
    Private Shared Function Emp_Match(Emp As DataRow, Caller As Long, Code_Ostan As String, Code_Shobe As String, Code_EMP As String, Name_EMP As String) As Boolean
        If Emp Is Nothing OrElse Not Can_See(Caller, Emp("Code_Shobe")) Then Return False
        If Val(D(Code_Ostan)) <> 0 AndAlso Val(D(Code_Ostan)) <> CLng(Shobe_Row(Emp("Code_Shobe"))("Code_Ostan")) Then Return False
        If Val(D(Code_Shobe)) <> 0 AndAlso Val(D(Code_Shobe)) <> CLng(Emp("Code_Shobe")) Then Return False
        If Val(D(Code_EMP)) <> 0 AndAlso Val(D(Code_EMP)) <> CLng(Emp("EMP")) Then Return False
        Return D(Name_EMP) = "" OrElse CStr(Emp("Name_EMP")).Contains(PM_Clear_Text(D(Name_EMP)))
    End Function

    Private Shared Function Month_Of(YearMonth As String) As String
        Dim Month As String = D(YearMonth)
        Return If(Month = "", CStr(Data.Tables("Settings").Rows(0)("Active_YearMonth")), Month)
    End Function

    ''' <summary>The month's computed salary rows of the employees that pass the filters.</summary>
    Private Shared Function Salary_Rows(Code_User As String, Code_Ostan As String, Code_Shobe As String, Code_EMP As String, Name_EMP As String, YearMonth As String) As DataTable
        Dim Caller As Long = Caller_Shobe(Code_User)
        Dim Month As String = Month_Of(YearMonth)
        Dim Result As DataTable = Data.Tables("Salary").Clone()
        For Each Row As DataRow In Rows("Salary")
            If CStr(Row("YearMonth")) = Month AndAlso Emp_Match(Find("Employees", "EMP", Row("EMP")), Caller, Code_Ostan, Code_Shobe, Code_EMP, Name_EMP) Then
                Result.ImportRow(Row)
            End If
        Next
        Return Result
    End Function

    Shared Sub New()
        Dim Salary As DataTable = Data.Tables.Add("Salary")
        For Each Name As String In {"Code", "YearMonth", "EMP", "Name_EMP", "Code_Ostan", "Code_Shobe", "Name_Shobe", "Base_Salary",
                                    "Pay_Work", "Pay_Over", "Pay_Mission", "Pay_Other", "Deductions", "Net_Pay"}
            Salary.Columns.Add(Name, GetType(Object))
        Next
    End Sub

#End Region

#Region "Sign-in and lists"

    <WebMethod()>
    Public Function Get_Login(UserName As String, Pass As String, IPSender As String) As String
        SyncLock Data
            Dim User As DataRow = Find("Users", "Code_User", Val(D(UserName)))
            If User Is Nothing Then Return ""
            Dim Table As DataTable = New_Table("Code_User", "Name_Shobe", "Name_User", "Code_Shobe")
            If CStr(User("PASS_W")) = D(Pass) Then
                Table.Rows.Add(User("Code_User"), Shobe_Row(User("Code_Shobe"))("Name_Shobe"), User("Name_User"), User("Code_Shobe"))
            End If
            Return Reply(Table)
        End SyncLock
    End Function

    <WebMethod()>
    Public Function Get_List_Ostan(Code_User As String) As String
        SyncLock Data
            Dim Caller As Long = Caller_Shobe(Code_User)
            Dim Table As DataTable = New_Table("Code_Ostan", "Name_Ostan")
            For Each Ostan As DataRow In Rows("Ostan")
                If Rows("Shobe").Any(Function(S) CLng(S("Code_Ostan")) = CLng(Ostan("Code_Ostan")) AndAlso Can_See(Caller, S("Code_Shobe"))) Then
                    Table.Rows.Add(Ostan("Code_Ostan"), Ostan("Name_Ostan"))
                End If
            Next
            Return Reply(Table)
        End SyncLock
    End Function

    <WebMethod()>
    Public Function Get_List_Shobe(Code_User As String, Code_Ostan As String) As String
        SyncLock Data
            Dim Caller As Long = Caller_Shobe(Code_User)
            Dim Ostan As Double = Val(D(Code_Ostan))
            Dim Table As DataTable = New_Table("Code_Shobe", "Name_Shobe")
            For Each Shobe As DataRow In Rows("Shobe")
                If Can_See(Caller, Shobe("Code_Shobe")) AndAlso (Ostan = 0 OrElse Ostan = CLng(Shobe("Code_Ostan"))) Then
                    Table.Rows.Add(Shobe("Code_Shobe"), Shobe("Name_Shobe"))
                End If
            Next
            Return Reply(Table)
        End SyncLock
    End Function

    ''' <summary>The one plain reply besides the Boolean ones: "yyyy/MM".</summary>
    <WebMethod()>
    Public Function Get_Active_YearMonth(Code_User As String) As String
        SyncLock Data
            Return CStr(Data.Tables("Settings").Rows(0)("Active_YearMonth"))
        End SyncLock
    End Function

#End Region

#Region "Time cards and salary"

    <WebMethod()>
    Public Function Get_TimeCardList(Code_User As String, Code_Ostan As String, Code_Shobe As String, Code_EMP As String, Name_EMP As String, IPSender As String, YearMonth As String) As String
        SyncLock Data
            Dim Caller As Long = Caller_Shobe(Code_User)
            Dim Month As String = Month_Of(YearMonth)
            Dim Table As DataTable = New_Table("Code", "EMP", "Name_EMP", "Name_Shobe", "YearMonth", "WorkDayIns", "OverHour", "MissionDay", "Absence")
            For Each Card As DataRow In Rows("TimeCards")
                Dim Emp As DataRow = Find("Employees", "EMP", Card("EMP"))
                If CStr(Card("YearMonth")) = Month AndAlso Emp_Match(Emp, Caller, Code_Ostan, Code_Shobe, Code_EMP, Name_EMP) Then
                    Table.Rows.Add(Card("Code"), Card("EMP"), Emp("Name_EMP"), Shobe_Row(Emp("Code_Shobe"))("Name_Shobe"), Card("YearMonth"),
                                   Card("WorkDayIns"), Card("OverHour"), Card("MissionDay"), Card("Absence"))
                End If
            Next
            Return Reply(Table)
        End SyncLock
    End Function

    <WebMethod()>
    Public Function Get_TimeCard_People(Code_User As String, STID As String, Code_EMP As String, YearMonth As String) As String
        SyncLock Data
            Dim Caller As Long = Caller_Shobe(Code_User)
            Dim Table As DataTable = New_Table({"EMP", "Name_EMP"}.Concat(Card_Fields).ToArray())
            Dim Card As DataRow = Find("TimeCards", "Code", Val(D(STID)))
            If Card IsNot Nothing AndAlso Val(D(Code_EMP)) = CLng(Card("EMP")) Then
                Dim Emp As DataRow = Find("Employees", "EMP", Card("EMP"))
                If Can_See(Caller, Emp("Code_Shobe")) Then
                    Table.Rows.Add({Card("EMP"), Emp("Name_EMP")}.Concat(Card_Fields.Select(Function(F) Card(F))).ToArray())
                End If
            End If
            Return Reply(Table)
        End SyncLock
    End Function

    ''' <summary>Stores the fields on card STID of employee EMP; an STID of 0 adds the month's card.</summary>
    <WebMethod()>
    Public Function Set_TimeCard_People(STID As String, YearMonth As String, EMP As String, WorkDayIns As String, OverHour As String, MissionDay As String, Absence As String, DelayMin As String, Shift As String, Sentry As String, Reward As String, AB_Jarime As String, AB_Vam As String, AB_Mosaede As String, AB_Mosharekat As String, AB_Mosharekat2 As String, AB_Peyk As String, AB_Madad As String) As Boolean
        SyncLock Data
            Dim Values As String() = {WorkDayIns, OverHour, MissionDay, Absence, DelayMin, Shift, Sentry, Reward, AB_Jarime, AB_Vam, AB_Mosaede, AB_Mosharekat, AB_Mosharekat2, AB_Peyk, AB_Madad}
            Dim Card As DataRow = Find("TimeCards", "Code", Val(D(STID)))
            If Card Is Nothing Then
                If Val(D(STID)) <> 0 OrElse Find("Employees", "EMP", Val(D(EMP))) Is Nothing Then Return False
                Card = Data.Tables("TimeCards").NewRow()
                Card("Code") = Rows("TimeCards").Max(Function(R) CLng(R("Code"))) + 1
                Card("EMP") = CLng(Val(D(EMP)))
                Card("YearMonth") = Month_Of(YearMonth)
                Data.Tables("TimeCards").Rows.Add(Card)
            ElseIf CLng(Card("EMP")) <> Val(D(EMP)) Then
                Return False
            End If
            For I As Integer = 0 To Card_Fields.Length - 1
                Card(Card_Fields(I)) = CLng(Val(D(Values(I))))
            Next
            Return True
        End SyncLock
    End Function

    ''' <summary>Computes the month's salary of each matching employee from their time card.</summary>
    <WebMethod()>
    Public Function Set_Salary_Compute(Code_User As String, Code_Ostan As String, Code_Shobe As String, Code_EMP As String, Name_EMP As String, IPSender As String, YearMonth As String) As Boolean
        SyncLock Data
            Dim Caller As Long = Caller_Shobe(Code_User)
            Dim Month As String = Month_Of(YearMonth)
            Dim Salary As DataTable = Data.Tables("Salary")
            Dim Count As Integer
            For Each Card As DataRow In Rows("TimeCards")
                Dim Emp As DataRow = Find("Employees", "EMP", Card("EMP"))
                If CStr(Card("YearMonth")) <> Month OrElse Not Emp_Match(Emp, Caller, Code_Ostan, Code_Shobe, Code_EMP, Name_EMP) Then Continue For
                Dim F = Function(Name As String) CDbl(Card(Name))
                Dim Base As Double = CDbl(Emp("Base_Salary")), Day_Pay As Double = Base / 30, Hour_Pay As Double = Base / 220
                Dim Pay_Work As Double = Day_Pay * F("WorkDayIns")
                Dim Pay_Over As Double = Hour_Pay * 1.4 * F("OverHour")
                Dim Pay_Mission As Double = Day_Pay * F("MissionDay")
                Dim Pay_Other As Double = F("Shift") + F("Sentry") + F("Reward")
                Dim Deductions As Double = Day_Pay * F("Absence") + Hour_Pay / 60 * F("DelayMin") + F("AB_Jarime") + F("AB_Vam") + F("AB_Mosaede") +
                                           F("AB_Mosharekat") + F("AB_Mosharekat2") + F("AB_Peyk") + F("AB_Madad")
                For Each Old As DataRow In Salary.Select()
                    If CStr(Old("YearMonth")) = Month AndAlso CLng(Old("EMP")) = CLng(Emp("EMP")) Then Salary.Rows.Remove(Old)
                Next
                Dim Shobe As DataRow = Shobe_Row(Emp("Code_Shobe"))
                Salary.Rows.Add(Card("Code"), Month, Emp("EMP"), Emp("Name_EMP"), Shobe("Code_Ostan"), Shobe("Code_Shobe"), Shobe("Name_Shobe"), Base,
                                Math.Round(Pay_Work), Math.Round(Pay_Over), Math.Round(Pay_Mission), Math.Round(Pay_Other), Math.Round(Deductions),
                                Math.Round(Pay_Work + Pay_Over + Pay_Mission + Pay_Other - Deductions))
                Count += 1
            Next
            Return Count > 0
        End SyncLock
    End Function

    <WebMethod()>
    Public Function Get_Salary_List(Code_User As String, Code_Ostan As String, Code_Shobe As String, Code_EMP As String, Name_EMP As String, IPSender As String, YearMonth As String) As String
        SyncLock Data
            Dim Table As DataTable = Salary_Rows(Code_User, Code_Ostan, Code_Shobe, Code_EMP, Name_EMP, YearMonth)
            If Table.Rows.Count = 0 Then Return E("Error 6030: حقوق این ماه هنوز محاسبه نشده است")
            Return Reply(Table)
        End SyncLock
    End Function

    ''' <summary>The salary rows as a DataSet of one table named Salary_Bijack.</summary>
    <WebMethod()>
    Public Function Get_ReportSalary(Code_User As String, Code_Ostan As String, Code_Shobe As String, Code_EMP As String, Name_EMP As String, IPSender As String, YearMonth As String) As String
        SyncLock Data
            Dim Table As DataTable = Salary_Rows(Code_User, Code_Ostan, Code_Shobe, Code_EMP, Name_EMP, YearMonth)
            Table.TableName = "Salary_Bijack"
            Dim Set_Data As New DataSet
            Set_Data.Tables.Add(Table)
            Return E(JsonConvert.SerializeObject(Set_Data))
        End SyncLock
    End Function

#End Region

#Region "Accounts, statistics and aid"

    ''' <summary>Debit and credit sums per account at level Code_Sath (two code digits a level).</summary>
    <WebMethod()>
    Public Function Get_ACCTaraz(Code_User As String, Code_Shobe As String, Code_Sath As String, Date_1 As String, Date_2 As String, IPSender As String) As String
        SyncLock Data
            Dim Caller As Long = Caller_Shobe(Code_User)
            Dim Shobe As Double = Val(D(Code_Shobe)), Length As Integer = CInt(Val(D(Code_Sath))) * 2
            Dim From_Date As String = D(Date_1), To_Date As String = D(Date_2)
            Dim Table As DataTable = New_Table("Code_Acc", "Bed", "Bes")
            For Each Entry As DataRow In Rows("Entries").OrderBy(Function(R) CStr(R("Code_Acc")))
                Dim Day As String = CStr(Entry("Date_Sanad"))
                If Not Can_See(Caller, Entry("Code_Shobe")) OrElse (Shobe <> 0 AndAlso Shobe <> CLng(Entry("Code_Shobe"))) OrElse
                   String.CompareOrdinal(Day, From_Date) < 0 OrElse String.CompareOrdinal(Day, To_Date) > 0 Then Continue For
                Dim Code As String = Left(CStr(Entry("Code_Acc")), Length)
                Dim Row As DataRow = Table.Select().FirstOrDefault(Function(R) CStr(R("Code_Acc")) = Code)
                If Row Is Nothing Then Row = Table.Rows.Add(Code, 0L, 0L)
                Row("Bed") = CLng(Row("Bed")) + CLng(Entry("Bed"))
                Row("Bes") = CLng(Row("Bes")) + CLng(Entry("Bes"))
            Next
            Return Reply(Table)
        End SyncLock
    End Function

    ''' <summary>Per-branch counts: 1 employees, 2 users, 3 time cards of the active month.</summary>
    <WebMethod()>
    Public Function Get_Shobe_Amar(Code_User As String, Type_Amar As Integer, IPSender As String) As String
        SyncLock Data
            Dim Caller As Long = Caller_Shobe(Code_User)
            Dim Month As String = Month_Of("")
            Dim Source As String, Of_Shobe As Func(Of DataRow, Object)
            Select Case Type_Amar
                Case 1 : Source = "Employees" : Of_Shobe = Function(R) R("Code_Shobe")
                Case 2 : Source = "Users" : Of_Shobe = Function(R) R("Code_Shobe")
                Case 3 : Source = "TimeCards" : Of_Shobe = Function(R) If(CStr(R("YearMonth")) = Month, Find("Employees", "EMP", R("EMP"))("Code_Shobe"), Nothing)
                Case Else : Return E("Error 6040: نوع آمار نامعتبر است")
            End Select
            Dim Table As DataTable = New_Table("Code_Shobe", "Name_Shobe", "Count")
            For Each Shobe As DataRow In Rows("Shobe")
                If Can_See(Caller, Shobe("Code_Shobe")) Then
                    Table.Rows.Add(Shobe("Code_Shobe"), Shobe("Name_Shobe"), Rows(Source).Count(Function(R) Convert.ToString(Of_Shobe(R)) = Convert.ToString(Shobe("Code_Shobe"))))
                End If
            Next
            Return Reply(Table)
        End SyncLock
    End Function

    <WebMethod()>
    Public Function Search_Madad(Code_User As String, IPSender As String, Code_Melli As String) As String
        SyncLock Data
            Dim Caller As Long = Caller_Shobe(Code_User)
            Dim Table As DataTable = New_Table("Code_Melli", "Name_Madadjoo", "Date_Madad", "Amount", "Name_Shobe")
            For Each Aid As DataRow In Rows("Madad")
                If CStr(Aid("Code_Melli")) = D(Code_Melli) AndAlso Can_See(Caller, Aid("Code_Shobe")) Then
                    Table.Rows.Add(Aid("Code_Melli"), Aid("Name_Madadjoo"), Aid("Date_Madad"), Aid("Amount"), Shobe_Row(Aid("Code_Shobe"))("Name_Shobe"))
                End If
            Next
            Return Reply(Table)
        End SyncLock
    End Function

#End Region

#Region "Users"

    <WebMethod()>
    Public Function Get_Users_List(Code_User As String, Code_Ostan As String, Code_Shobe As String, Code_User_F As String, Name_User_F As String, IPSender As String) As String
        SyncLock Data
            Dim Caller As Long = Caller_Shobe(Code_User)
            Dim Ostan As Double = Val(D(Code_Ostan)), Shobe As Double = Val(D(Code_Shobe)), Code As Double = Val(D(Code_User_F))
            Dim Name As String = PM_Clear_Text(D(Name_User_F))
            Dim Table As DataTable = New_Table("Code", "Code_User", "Name_User", "Name_Shobe")
            For Each User As DataRow In Rows("Users")
                Dim User_Shobe As DataRow = Shobe_Row(User("Code_Shobe"))
                If Can_See(Caller, User("Code_Shobe")) AndAlso (Ostan = 0 OrElse Ostan = CLng(User_Shobe("Code_Ostan"))) AndAlso
                   (Shobe = 0 OrElse Shobe = CLng(User("Code_Shobe"))) AndAlso (Code = 0 OrElse Code = CLng(User("Code_User"))) AndAlso
                   CStr(User("Name_User")).Contains(Name) Then
                    Table.Rows.Add(User("Code_User"), User("Code_User"), User("Name_User"), User_Shobe("Name_Shobe"))
                End If
            Next
            Return Reply(Table)
        End SyncLock
    End Function

    <WebMethod()>
    Public Function Get_User_Data(Code_User As String, Code_User_F As String, IPSender As String) As String
        SyncLock Data
            Dim User As DataRow = Find("Users", "Code_User", Val(D(Code_User_F)))
            If User Is Nothing OrElse Not Can_See(Caller_Shobe(Code_User), User("Code_Shobe")) Then Return E("Error 6020")
            Dim Table As DataTable = New_Table("Code_User", "Name_User", "Name_Shobe", "ID_SW")
            Table.Rows.Add(User("Code_User"), User("Name_User"), Shobe_Row(User("Code_Shobe"))("Name_Shobe"), User("ID_SW"))
            Return Reply(Table)
        End SyncLock
    End Function

    <WebMethod()>
    Public Function Get_User_Max() As String
        SyncLock Data
            Return E(CStr(Rows("Users").Select(Function(R) CLng(R("Code_User"))).DefaultIfEmpty(0).Max() + 1))
        End SyncLock
    End Function

    ''' <summary>STID 0 adds a user (a known branch, a free code, a name and a password); any other
    ''' STID updates that user, the password only when IS_Pass. Plain "True" or "False".</summary>
    <WebMethod()>
    Public Function Save_User_Data(Code_User As String, User_Data As String, IPSender As String) As String
        SyncLock Data
            Dim Sync As JObject = JObject.Parse(D(User_Data))
            Dim Name As String = PM_Clear_Text(CStr(Sync("Name_User")))
            Dim Pass As String = CStr(Sync("PASS_W"))
            Dim User As DataRow
            If CLng(Sync("STID")) = 0 Then
                If Shobe_Row(CLng(Sync("Code_Shobe"))) Is Nothing OrElse CLng(Sync("Code_User")) <= 0 OrElse
                   Find("Users", "Code_User", CLng(Sync("Code_User"))) IsNot Nothing OrElse Name = "" OrElse String.IsNullOrEmpty(Pass) Then Return "False"
                User = Data.Tables("Users").Rows.Add(CLng(Sync("Code_User")), Name, CLng(Sync("Code_Shobe")), Pass, CStr(Sync("PASS_S")), "")
            Else
                User = Find("Users", "Code_User", CLng(Sync("STID")))
                If User Is Nothing OrElse Name = "" Then Return "False"
                User("Name_User") = Name
                If CBool(Sync("IS_Pass")) Then
                    If String.IsNullOrEmpty(Pass) Then Return "False"
                    User("PASS_W") = Pass
                    User("PASS_S") = CStr(Sync("PASS_S"))
                End If
            End If
            User("ID_SW") = If(CBool(Sync("IS_Master")), "1", "")
            Return "True"
        End SyncLock
    End Function

    <WebMethod()>
    Public Function Set_User_Delete(Code_User As String, User_Delete As String, IPSender As String) As Boolean
        SyncLock Data
            Dim User As DataRow = Find("Users", "Code_User", Val(D(User_Delete)))
            If User Is Nothing OrElse Not Can_See(Caller_Shobe(Code_User), User("Code_Shobe")) OrElse Val(D(Code_User)) = Val(D(User_Delete)) Then Return False
            Data.Tables("Users").Rows.Remove(User)
            Return True
        End SyncLock
    End Function

#End Region

End Class
