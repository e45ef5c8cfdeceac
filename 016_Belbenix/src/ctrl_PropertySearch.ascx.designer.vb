Option Strict Off
Option Explicit On

Partial Public Class ctrl_PropertySearch

    '''<summary>
    '''ddlSearchProperty1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlSearchProperty1 As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlSearchCategory1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlSearchCategory1 As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''reqdSearchEntry1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents reqdSearchEntry1 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''Property1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Property1 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''pnlInput1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlInput1 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''ddlSearchInput1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlSearchInput1 As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''hidVal1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hidVal1 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''hidVal1Label control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hidVal1Label As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''pnlText1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlText1 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''txtSearchEntry1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtSearchEntry1 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Condition1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Condition1 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''Join1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Join1 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''pnlSearch2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlSearch2 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''ddlSearchProperty2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlSearchProperty2 As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlSearchCategory2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlSearchCategory2 As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''reqdSearchEntry2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents reqdSearchEntry2 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''Property2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Property2 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''pnlInput2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlInput2 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''ddlSearchInput2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlSearchInput2 As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''hidVal2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hidVal2 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''hidVal2Label control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hidVal2Label As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''pnlText2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlText2 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''txtSearchEntry2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtSearchEntry2 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Condition2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Condition2 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''Join2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Join2 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''pnlSearch3 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlSearch3 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''ddlSearchProperty3 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlSearchProperty3 As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlSearchCategory3 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlSearchCategory3 As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''reqdSearchEntry3 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents reqdSearchEntry3 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''Property3 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Property3 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''pnlInput3 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlInput3 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''ddlSearchInput3 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlSearchInput3 As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''hidVal3 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hidVal3 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''hidVal3Label control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hidVal3Label As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''pnlText3 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlText3 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''txtSearchEntry3 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtSearchEntry3 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Condition3 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Condition3 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''Join3 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Join3 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''pnlSearch4 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlSearch4 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''ddlSearchProperty4 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlSearchProperty4 As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlSearchCategory4 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlSearchCategory4 As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''reqdSearchEntry4 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents reqdSearchEntry4 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''Property4 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Property4 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''pnlInput4 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlInput4 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''ddlSearchInput4 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlSearchInput4 As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''hidVal4 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hidVal4 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''hidVal4Label control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hidVal4Label As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''pnlText4 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlText4 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''txtSearchEntry4 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtSearchEntry4 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Condition4 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Condition4 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''Join4 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Join4 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''pnlSearch5 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlSearch5 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''ddlSearchProperty5 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlSearchProperty5 As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlSearchCategory5 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlSearchCategory5 As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''reqdSearchEntry5 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents reqdSearchEntry5 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''Property5 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Property5 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''pnlInput5 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlInput5 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''ddlSearchInput5 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlSearchInput5 As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''hidVal5 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hidVal5 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''hidVal5Label control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hidVal5Label As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''pnlText5 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlText5 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''txtSearchEntry5 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtSearchEntry5 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Condition5 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Condition5 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''Join5 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Join5 As Global.System.Web.UI.WebControls.HiddenField
End Class
