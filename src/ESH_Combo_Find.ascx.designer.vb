Option Strict On
Option Explicit On

Partial Public Class ESH_Combo_Find

    '''<summary>
    '''Combox control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Combox As Global.System.Web.UI.HtmlControls.HtmlSelect
End Class
