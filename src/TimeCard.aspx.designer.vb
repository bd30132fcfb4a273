Option Strict On
Option Explicit On

Partial Public Class TimeCard

    '''<summary>
    '''Name_EMP control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Name_EMP As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''WorkDayIns control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents WorkDayIns As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''OverHour control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents OverHour As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''DelayMin control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents DelayMin As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''Absence control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Absence As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''MissionDay control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents MissionDay As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''Shift control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Shift As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''Sentry control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Sentry As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''AB_Jarime control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents AB_Jarime As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''AB_Vam control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents AB_Vam As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''AB_Mosaede control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents AB_Mosaede As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''AB_Mosharekat control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents AB_Mosharekat As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''AB_Mosharekat2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents AB_Mosharekat2 As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''AB_Peyk control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents AB_Peyk As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''AB_Madad control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents AB_Madad As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''Reward control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Reward As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''cmdSave control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmdSave As Global.System.Web.UI.HtmlControls.HtmlButton
End Class
