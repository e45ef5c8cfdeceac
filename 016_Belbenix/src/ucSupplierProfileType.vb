' A Windows Forms user control that fills the supplier slot of a profile screen through the
' profile-type interface. On load it calls GetData and then CreateBindings, and any exception
' there is recorded with the user, database, form name and stack details, then shown in a message
' box. GetData, RefreshDependentData and Save each open and dispose a web API client without
' sending anything. IsDirty always reports False, so the host never sees pending changes.
Imports BelreNo

Public Class ucSupplierProfileType
    Implements IProfileTypeUserControl

#Region "Member Variables"
    Private mint_ProfileID As Integer = 0
    ''' <summary>
    ''' True only when the control is created through the parameterless constructor, which also sets
    ''' the ID to -1.
    ''' </summary>
    Private mbool_IsNew As Boolean = False
    Private mbool_IsDataLoaded = False
    Private mobj_VertAptAssoc_ProfileType_Supplier = Nothing

#End Region

    Public Event ProfileVerticalUserControlPropertyValueChanged As IProfileVerticalUserControl.ProfileVerticalUserControlPropertyValueChangedEventHandler Implements IProfileVerticalUserControl.ProfileVerticalUserControlPropertyValueChanged

#Region "Properties"
    Property ProfileId() As Integer Implements IProfileTypeUserControl.ProfileId
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal Value As Integer)
            mint_ProfileID = Value
        End Set
    End Property

    ReadOnly Property IsDirty() As Boolean Implements IProfileVerticalUserControl.IsDirty
        Get
            Return False
        End Get
    End Property

#End Region

#Region "Constructors"

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mint_ProfileID = -1
        mbool_IsNew = True

    End Sub

    Public Sub New(ByVal profileId As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mint_ProfileID = profileId

    End Sub

#End Region


#Region "Methods"

    Public Sub GetData() Implements IProfileTypeUserControl.GetData

        ' Loading runs once per instance. The flag is set only after the client block completes,
        ' so a throw leaves it False and a later call tries again.
        If mbool_IsDataLoaded = True Then Return

        Using client As New SyvaLio.WebAPIClient
        End Using

        mbool_IsDataLoaded = True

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

#Region "Events"

    Private Sub ucSupplierProfileType_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        Try
            GetData()
            CreateBindings()

        Catch ex As Exception

            'log the error
            Dim l_IG_Error As New IG_Error

            ' Stored as text in the current culture's default date format.
            l_IG_Error.ErrorDate = DateTime.Now.ToString
            l_IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            l_IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            l_IG_Error.StackTrace = ex.StackTrace
            l_IG_Error.ErrorMessage = ex.Message
            ' Inner exception text is copied only when one exists; otherwise the field keeps its
            ' default.
            If ex.InnerException IsNot Nothing Then
                l_IG_Error.InnerException = ex.InnerException.ToString
            End If
            l_IG_Error.FormName = Me.Name
            l_IG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

    End Sub

    Private Sub CreateBindings()

    End Sub

#End Region

End Class
