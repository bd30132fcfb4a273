Option Strict On
Option Explicit On

Partial Public Class EO_Date

    '''<summary>
    '''txtSal control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtSal As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''CalPic control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CalPic As Global.System.Web.UI.HtmlControls.HtmlImage
End Class
