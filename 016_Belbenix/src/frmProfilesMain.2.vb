Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Net.Mail
Imports BelreNo
Imports TelviTo
Imports TwitterVB
Imports WelviNo
Imports TeltaTia
Imports ElsaRo
Imports SyvaLio

Partial Public Class frmProfilesMain
    Inherits WC_WindowsForm

#Region " Windows Form Designer generated code "


    'Required by the Windows Form Designer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from the finalizer, and managed objects such
            ' as components must not be touched.
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            ' This runs in Finally so the base form still releases its handle and controls even if
            ' disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Important to note that this form has to work as stand-alone and
    ''' integrated. And because of the development-cycle load-dependencies
    ''' the variables and options are set from an outside source. Each setter
    ''' method will evaluate those options or variables that are set to
    ''' finalize the behaviors for the form.
    '''
    ''' When the form is loaded by an external application it is important to
    ''' pass the following on at load-time:
    '''
    '''     frmMember.TransactionCategories
    '''     frmMember.DataProfileKeys
    '''
    ''' Failure to do this can result in unpredictable results. The recommended
    ''' method is to use the LaunchForm() that is layered on top of OpenForm(),
    ''' or to externally LoadProfiles() and CreateProfile() for form population.
    '''</summary>
    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The declaration leaves SqlConnection1 as Nothing, so this must follow
        ' InitializeComponent. Setting the string only prepares the connection and does not open
        ' it.
        SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
    End Sub

#End Region

#Region " Form Globals "


    ' Naming Standard for forms and controls
    '----------------------------------------------------------------------
    ' Naming convention for VB4.0 variables based upon prefixes
    ' All form names should start with frm.
    ' All button names should start with btn.
    ' All label names should start with lbl.
    ' All text-box names should start with txt.
    ' All combo-box names should start with cbo.
    ' All list-box names should start with lst.
    ' All check-box names should start with chk.
    ' All radio button names should start with rad.
    '
    ' PLUS
    ' Properties and Class-level Variables
    ' mstr_[name]        string variable
    ' mint_[name]        integer variable
    ' mdbl_[name]        double variable
    ' mbol_[name]        boolean variable
    ' mobj_[name]        object variable
    '																(e.g., dynaset)
    ' Local Variables
    ' pstr_[name]        string variable (function or sub parameter)
    ' pint_[name]        integer variable
    ' pdbl_[name]        double variable
    ' pbol_[name]        boolean variable
    ' pobj_[name]        object variable
    '
    ' str_[name]         string variable
    ' int_[name]         integer variable
    ' dbl_[name]         double variable
    ' bol_[name]         boolean variable
    ' obj_[name]         object variable
    '
    ' VB Constants (only when scope is global to entire project)
    ' Use all upper case separated by underscores.
    ' Preceded with the type followed by an underscore and the
    ' "project" name of the library the constant is declared.
    ' e.g., STR_GC_DB_CONST
    '
    ' MS Access - References
    ' Database references prefixes:
    ' tbl_, qry_, rpt_, frm_ (use when using DoCmd.OpenForm, etc.)
    ' VB filenames use the above prefix followed by the VB_ to
    ' differentiate VB files (forms w/o databound controls, pure vb code files).


    Public Property UsingLoadProfilesMethod As Boolean = False

    ''' <summary>
    ''' Each form instance creates its own client, so it is not shared between open windows.
    ''' </summary>
    Private _webApiClient As New WebAPIClient


    ' This sets our initial loading flag
    Dim mbol_InitialLoadComplete As Boolean = False

    ' This lets the form know when it is loading or closing
    Dim mbol_LoadComplete As Boolean = False

    ' This lets the form know when we have already setup the basic info
    Dim mbol_SetupComplete As Boolean = False

    Dim mbol_OptionForSocialMediaPost As Boolean = False

    ' This the connect to the administration website to create a deep link to the profile website page
    Dim mstr_WebsiteRootFolder As String = ""

    Private _profileTypesManager As New WC_ProfileTypeManager
    Private _emailManager As New WC_ProfileEmailManager

    ''' <summary>
    ''' Keys use the default string comparer, so lookups are case-sensitive.
    ''' </summary>
    Dim mobj_WorkingProfileTypes As New Dictionary(Of String, Object)
    Dim mbol_ForceIsDirty As Boolean = False

    ''' <summary>
    ''' 5000 ms is 5 seconds.
    ''' </summary>
    Private ReadOnly mint_fadeTime As Integer = 5000 '5 seconds

    ''' <summary>
    ''' &amp;HFF666666 is fully opaque grey with red, green and blue each at 102.
    ''' </summary>
    Dim mobj_chkMemberDisabledColor As Color = Color.FromArgb(&HFF666666)

    Dim mbol_Saving As Boolean = False


    Dim mbol_PerfMon As Boolean = False

    ''' <summary>
    ''' Int16 holds at most 32767, so 30000 ms (30 seconds) leaves little room. A value above 32767
    ''' will not compile as an Int16.
    ''' </summary>
    Private ReadOnly mint_ChangeTimerMaxInterval As Int16 = 30000 'how long a user can stop typing and then it will save
    ''' <summary>
    ''' 3000 ms is 3 seconds, one tenth of the maximum interval above.
    ''' </summary>
    Private ReadOnly mint_ChangeTimerMinInterval As Int16 = 3000 'how fast to type so saving of the profile does not occur


    Private mbol_HasWriteAccess As Boolean = False
    Dim chkMember_Enabled As Boolean = True
    Private _addDropLinksEnabled As Boolean = True
    ''' <summary>
    ''' This ToolTip is created without the designer's components container, so the
    ''' components.Dispose call in Dispose does not release it.
    ''' </summary>
    Private ReadOnly toolTip As New System.Windows.Forms.ToolTip
    Private _profileTypesSupported As Boolean = False
    ''' <summary>
    ''' This separates "not yet determined" from a real False in _profileTypesSupported.
    ''' </summary>
    Private _profileTypesSupportedIsSet As Boolean = False

    Private mstr_CustomTab1Name As String = "Custom URL"
    Private _hasMembershipLevelManagement As Boolean = False


#End Region

#Region " Form Procedures "

    Private mobj_ProfileTypes As New List(Of WC_ProfileType)
    ''' <summary>
    ''' Affiliate code side of TreeView
    ''' </summary>
    ''' <remarks></remarks>
    Private _selectedSelectedAffCodes As New List(Of String)

    ''' <summary>
    ''' Available affiliate code neighbor to the right of _selectedSelectedAffCodes
    ''' removed those that are in _selectedSelectedAffCodes.
    ''' </summary>
    ''' <remarks></remarks>
    Private _selectedAvailableAffCodes As New List(Of String)

    ' keep the same node highlighted in tree rather than just the first one
    ' keep the same node highlighted in tree rather than just the first one
    Private _membershipLevelDdSource As New BindingList(Of WC_MembershipLevel)


    Dim mstr_Saved = "Profile(s) Saved"
    Dim mstr_Canceled = "Save Canceled"

    ' tried to figure out ways to set the current tab
    Dim lastProfileChildRecordsProfileId As Integer = -1
    Dim lastProfileChildTabName As String = ""
    Dim lastProfileTypeId As Integer = -1


    ' this limits the transaction amounts to this form only
    Dim mbol_TransactionMenuIsReadOnly As Boolean = False

    Dim mbol_MemberCheckBoxNotVisiblePerSecurity As Boolean = False
    Dim mbol_ProspectCheckBoxNotVisiblePerSecurity As Boolean = False
    Dim mbol_MemberCheckBoxNotEnabledPerSecurity As Boolean = False
    Dim mbol_ProspectCheckBoxNotEnabledPerSecurity As Boolean = False
    Dim lastProfileTypeDataProfileId As Integer = 0
    Dim securitySet As Boolean = False
    Dim securityAccessRights As New List(Of WelviNo.WC_NameValue)

    Dim lastMainContactProfileId As Integer = 0


#End Region


End Class
