Option Strict Off
Option Explicit On


Partial Public Class ctrl_SearchRanking

    '''<summary>
    '''cboFields control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cboFields As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''cboWeight control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cboWeight As Global.System.Web.UI.WebControls.DropDownList
End Class
