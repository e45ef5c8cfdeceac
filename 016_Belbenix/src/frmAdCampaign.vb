<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAdCampaign
    Inherits WC_WindowsForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Boolean fields start as False, and nothing here gives this one another value. It reads False
    ''' until some method of the class sets it.
    ''' </summary>
    Private mbol_InitialLoadComplete As Boolean
End Class
