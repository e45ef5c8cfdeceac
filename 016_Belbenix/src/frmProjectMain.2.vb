Partial Public Class frmProjectMain
    Inherits WC_WindowsForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Class Vars"
    ''' <summary>
    ''' The explicit False matches the Boolean default, so read-only mode applies only once this is
    ''' set to True.
    ''' </summary>
    Private mbol_UserHasReadOnlyAccess As Boolean = False

    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so string calls on it do not throw before it
    ''' is assigned.
    ''' </summary>
    Private mstr_WebsiteRootFolder As String = ""
#End Region

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed objects are released only on an explicit Dispose call, not from the finalizer,
        ' when they may already have been finalized.
        If disposing Then
            ' components stays Nothing when the designer created no container, so it must be
            ' checked before use.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call comes last so WC_WindowsForm and Form release their own resources after
        ' this form's container.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' This is Public while the other controls are Friend, so code outside this assembly can read
    ''' and change the SQL text.
    ''' </summary>
    Public WithEvents txtSQLText As System.Windows.Forms.TextBox
End Class
