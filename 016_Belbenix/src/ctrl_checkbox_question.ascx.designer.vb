Option Strict Off
Option Explicit On

Partial Public Class ctrl_checkbox_question

    '''<summary>
    '''chkAnswer control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents chkAnswer As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''hidAnswerID control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hidAnswerID As Global.System.Web.UI.WebControls.HiddenField
End Class
