Option Strict On
Option Explicit On


Partial Public Class ESH_Textbox

    '''<summary>
    '''txt control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txt As Global.System.Web.UI.WebControls.TextBox
End Class
