' Declares the designer-managed control fields for a form derived from WC_WindowsForm, along with
' one private field holding a WebInputControlTypeEnum value.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmWebInputTagDialogPicker
    Inherits WC_WindowsForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets code in this partial class attach event handlers to these controls through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents chkCreditCarShowPhoneNumber As CheckBox
    Friend WithEvents chkCreditCarShowZipExt As CheckBox
    Friend WithEvents chkCreditCarShowZip As CheckBox
    Friend WithEvents chkProfile1IsOrg As CheckBox
    Friend WithEvents chkProfile2IsOrg As CheckBox
    Friend WithEvents Label27 As Label
    Friend WithEvents ddDDRDOSubCategoryProfileIndicator As ComboBox
    Friend WithEvents ddDDRDOCategoryProfileIndicator As ComboBox
    Friend WithEvents ddDDRDOAffCodeProfileIndicator As ComboBox
    Friend WithEvents txtLoginMessage As TextBox
    Friend WithEvents chkRequireLogin As CheckBox
    Friend WithEvents Label28 As Label

#Region "Global Constants"
#End Region
#Region "Global Variables"
  ''' <summary>
  ''' Private, so only code within this class can read or set this enum value.
  ''' </summary>
  Private mobj_WebInputControlType As WebInputControlTypeEnum

#End Region

End Class
