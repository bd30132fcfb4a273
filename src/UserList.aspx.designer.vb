Option Strict On
Option Explicit On

Partial Public Class UserList

    '''<summary>
    '''DGW control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents DGW As Global.Telerik.Web.UI.RadGrid
End Class
