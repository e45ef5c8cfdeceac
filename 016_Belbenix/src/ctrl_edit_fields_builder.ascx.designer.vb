Option Strict Off
Option Explicit On

Partial Public Class ctrl_edit_fields_builder

    '''<summary>
    '''Parameter1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Parameter1 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''lblCaption1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblCaption1 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''textValue1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents textValue1 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Parameter2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Parameter2 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''lblCaption2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblCaption2 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''textValue2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents textValue2 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Parameter3 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Parameter3 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''lblCaption3 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblCaption3 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''textValue3 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents textValue3 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Parameter4 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Parameter4 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''lblCaption4 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblCaption4 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''textValue4 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents textValue4 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Parameter5 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Parameter5 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''lblCaption5 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblCaption5 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''textValue5 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents textValue5 As Global.System.Web.UI.WebControls.TextBox
End Class
