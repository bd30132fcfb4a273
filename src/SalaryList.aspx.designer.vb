Option Strict On
Option Explicit On

Partial Public Class SalaryList

    '''<summary>
    '''cmdCompute control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmdCompute As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''cmdDesign control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmdDesign As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''DGW control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents DGW As Global.Telerik.Web.UI.RadGrid
End Class
