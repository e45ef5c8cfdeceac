Option Strict Off
Option Explicit On


Partial Public Class Search_Rank_Setup

    '''<summary>
    '''master validation summary.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents master_validation_summary As Global.System.Web.UI.WebControls.ValidationSummary

    '''<summary>
    '''master displayMessage control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents master_displayMessage As Global.Belbenix.ErrorDisplay
End Class
