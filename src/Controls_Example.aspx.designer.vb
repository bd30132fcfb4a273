Option Strict On
Option Explicit On

Partial Public Class Controls_Example

    '''<summary>
    '''Slider_1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Slider_1 As Global.Quadetra.Portal.Slider1

    '''<summary>
    '''ESH_Combo1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ESH_Combo1 As Global.Quadetra.Portal.ESH_Combo

    '''<summary>
    '''ESH_Combo_Find1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ESH_Combo_Find1 As Global.Quadetra.Portal.ESH_Combo_Find

    '''<summary>
    '''EO_Date1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents EO_Date1 As Global.Quadetra.Portal.EO_Date

    '''<summary>
    '''Pic_Load1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Pic_Load1 As Global.Quadetra.Portal.Pic_Load

    '''<summary>
    '''cmdCheck control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmdCheck As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''lblResult control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblResult As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''ESH_Image1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ESH_Image1 As Global.Quadetra.Portal.ESH_Image
End Class
