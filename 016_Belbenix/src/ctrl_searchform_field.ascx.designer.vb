Option Strict Off
Option Explicit On

Partial Public Class ctrl_searchform_field

    '''<summary>
    '''pnlFieldWhere control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlFieldWhere As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''ddlWhere control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlWhere As Global.System.Web.UI.WebControls.ListBox
End Class
