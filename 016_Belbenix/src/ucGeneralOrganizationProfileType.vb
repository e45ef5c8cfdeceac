' Provides a general-organization profile-type panel that a profile editor drives through
' IProfileTypeUserControl. On load, GetData runs first and CreateBindings second, inside one Try
' block. Any failure in either is recorded as an IG_Error with the current user, database, stack
' trace and form name, then reported in a message box. GetData is guarded by mbool_IsDataLoaded so
' that repeated calls skip loading. Every web call creates a SyvaLio.WebAPIClient in a Using
' block, so each client is disposed when its method returns.
Imports System.Windows.Forms
Imports BelreNo

Public Class ucGeneralOrganizationProfileType
    Implements IProfileTypeUserControl
    Public Event ProfileVerticalUserControlPropertyValueChanged As IProfileVerticalUserControl.ProfileVerticalUserControlPropertyValueChangedEventHandler Implements IProfileVerticalUserControl.ProfileVerticalUserControlPropertyValueChanged


    Private mint_ProfileID As New Integer
    Private mbool_IsNew As New Boolean

    Private mbool_IsDataLoaded = False
    Private mobj_VertAptAssoc_ProfileType_GeneralOrganization = Nothing


    ''' <summary>
    ''' The no-argument constructor flags a new profile and sets the ID to -1 until ProfileId is
    ''' assigned.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.mint_ProfileID = -1
        Me.mbool_IsNew = True
    End Sub
    ''' <summary>
    ''' mbool_IsNew stays False because New Boolean defaults to False, which marks a profile loaded
    ''' by ID as existing.
    ''' </summary>
    Public Sub New(profileId As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.mint_ProfileID = profileId
    End Sub
#Region "IProfileTypeUserControl Implementation"
    Public Property ProfileId As Integer Implements IProfileTypeUserControl.ProfileId
        Get
            Return Me.mint_ProfileID
        End Get
        Set(value As Integer)
            Me.mint_ProfileID = value
        End Set
    End Property


    Public ReadOnly Property IsDirty As Boolean Implements IProfileTypeUserControl.IsDirty
        Get
            ' Returns False whatever the control holds, so a caller's unsaved-changes check
            ' passes.
            Return False
        End Get
    End Property

    Public Sub GetData() Implements IProfileTypeUserControl.GetData
        ' Once a load finishes, further calls leave immediately. If the client block throws, the
        ' flag stays False and a later call repeats the load.
        If Me.mbool_IsDataLoaded = True Then Exit Sub

        Using client As New SyvaLio.WebAPIClient
        End Using

        Me.mbool_IsDataLoaded = True

    End Sub

    Public Sub RefreshDependentData() Implements IProfileTypeUserControl.RefreshDependentData
        Using client As New SyvaLio.WebAPIClient
        End Using

    End Sub

    Public Sub Save() Implements IProfileTypeUserControl.Save
        Using client As New SyvaLio.WebAPIClient


        End Using

    End Sub

#End Region


    Private Sub ucGeneralOrganizationProfileType_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.GetData()
            Me.CreateBindings()


        Catch ex As Exception
            Dim objERR As New IG_Error
            objERR.ErrorDate = Date.Now.ToString
            objERR.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objERR.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objERR.StackTrace = ex.StackTrace
            objERR.ErrorMessage = ex.Message
            ' InnerException is filled in only when the caught exception carries one.
            If ex.InnerException IsNot Nothing Then
                objERR.InnerException = ex.InnerException.ToString
            End If
            objERR.FormName = Me.Name
            objERR.RecordError()
            ' The message box ends the handler without rethrowing, so the load failure stays
            ' inside this control.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub CreateBindings()


    End Sub

End Class
