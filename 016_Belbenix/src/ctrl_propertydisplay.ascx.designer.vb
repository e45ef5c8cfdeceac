Option Strict Off
Option Explicit On

Partial Public Class ctrl_propertydisplay

    '''<summary>
    '''Property1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Property1 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''Property2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Property2 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''Property3 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Property3 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''Property4 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Property4 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''Property5 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Property5 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''valueLabel1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents valueLabel1 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''valueLabel2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents valueLabel2 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''valueLabel3 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents valueLabel3 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''valueLabel4 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents valueLabel4 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''valueLabel5 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents valueLabel5 As Global.System.Web.UI.WebControls.Label
End Class
