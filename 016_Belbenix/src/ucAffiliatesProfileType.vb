' Hosts one profile-type panel inside a larger profile editor through IProfileTypeUserControl.
' When the control loads, it calls GetData and then CreateBindings. Any exception from either call
' is logged with the user and database names and then shown in a message box. GetData runs at most
' once per instance because mbool_IsDataLoaded stays set after a successful pass.
' RefreshDependentData and Save each open and dispose their own SyvaLio.WebAPIClient on every
' call.
Imports System.Windows.Forms
Imports BelreNo

Public Class ucAffiliatesProfileType
    Implements IProfileTypeUserControl
    Public Event ProfileVerticalUserControlPropertyValueChanged As IProfileVerticalUserControl.ProfileVerticalUserControlPropertyValueChangedEventHandler Implements IProfileVerticalUserControl.ProfileVerticalUserControlPropertyValueChanged


    Private mint_ProfileID As New Integer
    Private mbool_IsNew As New Boolean

    Private mbool_IsDataLoaded = False
    Private mobj_VertAptAssoc_ProfileType_Affiliate = Nothing


    ''' <summary>
    ''' The parameterless form marks the control as new and uses -1 as its profile ID.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.mint_ProfileID = -1
        Me.mbool_IsNew = True
    End Sub
    ''' <summary>
    ''' mbool_IsNew keeps its default of False here, so a control built with an ID counts as an
    ''' existing profile.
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
            ' Reports False in every case, so callers never see pending changes from this control.
            Return False
        End Get
    End Property

    Public Sub GetData() Implements IProfileTypeUserControl.GetData
        ' Later calls return at once. The flag is set only after the client block ends, so an
        ' exception there leaves it False and the next call tries again.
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


    Private Sub ucAffiliatesProfileType_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
            ' The inner exception is recorded only when one exists; otherwise that field is left
            ' unset.
            If ex.InnerException IsNot Nothing Then
                objERR.InnerException = ex.InnerException.ToString
            End If
            objERR.FormName = Me.Name
            objERR.RecordError()
            ' The exception is handled here after logging, so a failed load shows a message
            ' instead of propagating to the host form.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub CreateBindings()


    End Sub

End Class
