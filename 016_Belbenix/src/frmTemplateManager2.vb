Imports WC_WebToolsClassLibrary
Imports WC_Menu
Imports WC_Shared.data_tools
Imports WC_Shared.file_tools
Imports WC_Shared.data_compares
Imports WC_Shared.web_tools
Imports Belbenix.WC_DBfunctions
Imports Newtonsoft.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTemplateManager2
    Inherits WC_WindowsForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel


#Region "Private class level variabls"
    ''' <summary>
    ''' This field is Nothing until an object is assigned. Any member call made through it before
    ''' then raises NullReferenceException.
    ''' </summary>
    Private mobj_FTP As IG_FTP                                                      ' You can attach to an FTP source using the FTP class on the Client Machine
    ''' <summary>
    ''' Until it is assigned, an enum field holds the member whose value is 0.
    ''' </summary>
    Private mobj_WebMenuEditMode As WebMenuItemEditModeEnum
    ''' <summary>
    ''' This holds a reference to the target box, not its text, so downloaded HTML is appended to
    ''' whichever box was assigned most recently.
    ''' </summary>
    Private mobj_TextBoxToReceiveHTML As System.Windows.Forms.RichTextBox   ' We use ths variable to store the reference to the text box were we want to append the HTML we are going to download
    Private mobj_ContentImageMenuItem As System.Windows.Forms.MenuItem      ' We use this variable to determine the type of webcontent we are dowloading
    ''' <summary>
    ''' This starts at the enum member with value 0, so that member is the form's mode until another
    ''' is stored.
    ''' </summary>
    Private mobj_TemplateManagerMode As TemplateManagerModeEnum             ' This variable is used to indicator the mode in which the form is operating in

#End Region

End Class
