Imports BelreNo
Partial Public Class frmNewProfileWizard
    Inherits WC_WindowsForm
#Region "Class variables"
    ''' <summary>
    ''' Field initializers run before the constructor body, so this control exists before
    ''' InitializeComponent. It is not WithEvents, so no Handles clause can bind to its events, and
    ''' it is separate from TabControl1.
    ''' </summary>
    Friend mobj_MasterTabControl As New TabControl
    ''' <summary>
    ''' Starts empty, so any comparison against it fails until a page name is assigned.
    ''' </summary>
    Dim mstr_FirstTabPageName As String = "" ' tp1
    Dim mstr_LastTabPageName As String = "" ' tp8
    ''' <summary>
    ''' Only this ID is Public, so code outside the form can read or set it. The others stay private
    ''' to the form.
    ''' </summary>
    Public mint_RelationTypeID As Integer = 0
    Dim mint_InvRelationTypeID As Integer = 0
    Dim mint_AssignedTo As Integer = 0 'Sales Person Responsible
    Dim mint_SoldBy As Integer = 0 'Sales Person
#End Region

    ''' <summary>
    ''' InitializeComponent must run first. Until it does, every WithEvents control field below is
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, never from the finalizer
        ' path.
        If disposing Then
            ' components stays Nothing when the designer added no non-visual components.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs in both paths so the base form can release its child controls and window handle.
        MyBase.Dispose(disposing)
    End Sub
End Class
