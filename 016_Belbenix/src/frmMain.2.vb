Imports BelreNo

Partial Public Class frmMain
    Inherits WC_WindowsForm

    Friend mstr_WebsiteRootFolder As String = ""
    Friend mint_BackgroundProcessId As Integer = 0

    ''' <summary>
    ''' The button is created when the form is constructed. Because it is WithEvents, assigning a
    ''' new button to this field moves every Handles mobj_item handler to the new button and
    ''' detaches it from the old one.
    ''' </summary>
    Friend WithEvents mobj_item As New ToolStripButton

    ''' <summary>
    ''' The connection string is read once, here, from the application instance, so a later change
    ''' to it does not reach this form's connection.
    ''' </summary>
    Sub New()

        ' This method is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerStepThrough()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from the finalizer, so other managed objects must
        ' not be touched and only the base cleanup runs.
        If disposing Then
            ' components can be Nothing when the designer has added no container-held components.
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' The base class is called whether or not disposing is True.
        MyBase.Dispose(disposing)
    End Sub

End Class
