Option Strict Off
Option Explicit On

Partial Public Class ctrl_radio_question

    '''<summary>
    '''rblAnswers control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rblAnswers As Global.System.Web.UI.WebControls.RadioButtonList

    '''<summary>
    '''reqAnswers control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents reqAnswers As Global.System.Web.UI.WebControls.RequiredFieldValidator
End Class
