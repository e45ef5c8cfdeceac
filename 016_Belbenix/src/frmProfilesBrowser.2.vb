' Declares the state and control fields of a profile browsing form built on WC_WindowsForm. Its
' private fields hold option flags, caller details and lists of profile IDs, all set to False,
' empty strings or new empty lists as the instance is created. Those initialisers run before the
' constructor body calls InitializeComponent. Dispose releases the components container before
' handing off to the base class. The WithEvents fields hold a SQL data adapter, connection and
' command, WinForms controls, and the rows, columns and cells of two Xceed grids, so event
' handlers in the class can attach to them.
Partial Public Class frmProfilesBrowser
    Inherits WC_WindowsForm

    ''' <summary>
    ''' These four labels are created with the form instance and are public, so other code can read
    ''' or change them directly; unlike the controls further down, they are not declared WithEvents.
    ''' </summary>
    Public lblRelatedToMemberRelationType As New Label
    Public lblRelatedToMemberRelationRole As New Label
    Public lblIncludeProfileWithRelationType As New Label
    Public lblIncludeProfileWithRelationRole As New Label

    ''' <summary>
    ''' These flags and strings start at False and empty, so a form opened without further setup has
    ''' no caller name or target control recorded.
    ''' </summary>
    Private mbol_IsLookUpForm As Boolean = False
    Private mstr_CallingFormsName As String = ""
    Private mstr_CallingFormsControlToPopulate As String = ""
    Private mbol_MultipleProfilesToReturn As Boolean = False
    ''' <summary>
    ''' Both ID lists are created here rather than left as Nothing, so code that adds to or counts
    ''' them on a fresh form finds an empty list.
    ''' </summary>
    Private mary_ReturnProfileIDs As New ArrayList
    Public mstr_WebsiteRootFolder As String = ""
    Private mbol_IncludeNumberOfUnitsView As Boolean = False
    Private mbol_UseExternalId As Boolean = False
    Private mstr_ProfileExternalIdName As String = ""
    Private mary_DefaultProfileIDs As ArrayList = New ArrayList()
    ''' <summary>
    ''' The selector control is constructed as a field initialiser, so it exists before
    ''' InitializeComponent runs in the constructor.
    ''' </summary>
    Private mobj_HbaProfileSelector As ucHbaProfileSelector = New ucHbaProfileSelector()

    Public mobj_ProfileSelectorGridSettings As New TeltaTia.WC_ProfileSelectorGridSettings

    Private mbol_UseCivicData As Boolean = False

    ''' <summary>
    ''' Load, search, focus and loading-in-progress guards; each begins False on every new instance.
    ''' </summary>
    Private _loadComplete As Boolean = False
    Private _searchOnLoad As Boolean = False
    Private mbol_InitalFocusSet As Boolean = False
    Private mbol_AddedCustomFieldsToProfileFieldsDropDown As Boolean = False
    Private mbol_loadingRelationRoles As Boolean = False
    Private mbol_loadingRelationTypes As Boolean = False

    Private mbol_IncludeBillingTable As Boolean = False

    ''' <summary>
    ''' Four separate ToolTip instances, each created with the form.
    ''' </summary>
    Private toolTipCatInclude As New ToolTip
    Private toolTipCatExclude As New ToolTip
    Private toolTipSubCatInclude As New ToolTip
    Private toolTipSubCatExclude As New ToolTip

    ''' <summary>
    ''' InitializeComponent runs first so the WithEvents fields are assigned before the form is
    ''' shown and their events can fire.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The components container is disposed only when disposing is True, that is on an explicit
    ''' Dispose call rather than finalisation, and the base call always runs so WC_WindowsForm can
    ''' release its own resources.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Declaring these WithEvents lets Handles clauses in the class attach to them once each field
    ''' is assigned.
    ''' </summary>
    Public WithEvents daProfiles As System.Data.SqlClient.SqlDataAdapter
    Public WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Public WithEvents cmdSelect As System.Windows.Forms.Button
    Public WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents cmdPreview As System.Windows.Forms.Button
    Public WithEvents TabControl1 As System.Windows.Forms.TabControl
    Public WithEvents TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents txtSearch As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents ddProfileFields As System.Windows.Forms.ComboBox
    Public WithEvents rdoTrue As System.Windows.Forms.RadioButton
    Public WithEvents rdoFalse As System.Windows.Forms.RadioButton
    Public WithEvents TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents grpAffCodeSelection As System.Windows.Forms.GroupBox
    Public WithEvents cmdAddAffCode As System.Windows.Forms.Button
    Public WithEvents rdoIncludeAffCode As System.Windows.Forms.RadioButton
    Public WithEvents rdoExcludeAffCode As System.Windows.Forms.RadioButton
    Public WithEvents lstIncludeAffCode As System.Windows.Forms.ListBox
    Public WithEvents lstExcludeAffCode As System.Windows.Forms.ListBox
    Public WithEvents ddAffCodes As System.Windows.Forms.ComboBox
    Public WithEvents lblExcludedAffCodes As System.Windows.Forms.Label
    Public WithEvents lblIncludeAffCodes As System.Windows.Forms.Label
    Public WithEvents ddOperator As System.Windows.Forms.ComboBox
    Public WithEvents lblRecordCount As System.Windows.Forms.Label
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Each grid column is paired with a header cell on the column manager row and a data cell on
    ''' the data row template.
    ''' </summary>
    Public WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Public WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Public WithEvents Column1 As Xceed.Grid.Column
    Public WithEvents cellColumnManagerRow1Column1 As Xceed.Grid.ColumnManagerCell
    Public WithEvents celldataRowTemplate1Column1 As Xceed.Grid.DataCell
    Public WithEvents Column2 As Xceed.Grid.Column
    Public WithEvents cellColumnManagerRow1Column2 As Xceed.Grid.ColumnManagerCell
    Public WithEvents celldataRowTemplate1Column2 As Xceed.Grid.DataCell
    Public WithEvents Column3 As Xceed.Grid.Column
    Public WithEvents cellColumnManagerRow1Column3 As Xceed.Grid.ColumnManagerCell
    Public WithEvents celldataRowTemplate1Column3 As Xceed.Grid.DataCell
    Public WithEvents Column6 As Xceed.Grid.Column
    Public WithEvents cellColumnManagerRow1Column6 As Xceed.Grid.ColumnManagerCell
    Public WithEvents celldataRowTemplate1Column6 As Xceed.Grid.DataCell
    Public WithEvents cmdAdd As System.Windows.Forms.Button
    Public WithEvents cmdRemove As System.Windows.Forms.Button
    Public WithEvents dgProfileCriteria As Xceed.Grid.GridControl
    Public WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Public WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Public WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    ''' <summary>
    ''' This second grid declares its columns as DataBoundColumn, unlike Column1 to Column6 above,
    ''' which are plain Column fields.
    ''' </summary>
    Public WithEvents colOrgInd As Xceed.Grid.DataBoundColumn
    Public WithEvents cellColumnManagerRow2OrgInd As Xceed.Grid.ColumnManagerCell
    Public WithEvents celldataRowTemplate2OrgInd As Xceed.Grid.DataCell
    Public WithEvents colOrgName As Xceed.Grid.DataBoundColumn
    Public WithEvents cellColumnManagerRow2OrgName As Xceed.Grid.ColumnManagerCell
    Public WithEvents celldataRowTemplate2OrgName As Xceed.Grid.DataCell
    Public WithEvents colFirstName As Xceed.Grid.DataBoundColumn
    Public WithEvents cellColumnManagerRow2FirstName As Xceed.Grid.ColumnManagerCell
    Public WithEvents celldataRowTemplate2FirstName As Xceed.Grid.DataCell
    Public WithEvents colLastName As Xceed.Grid.DataBoundColumn
    Public WithEvents cellColumnManagerRow2LastName As Xceed.Grid.ColumnManagerCell
    Public WithEvents celldataRowTemplate2LastName As Xceed.Grid.DataCell
    Public WithEvents colMi As Xceed.Grid.DataBoundColumn
    Public WithEvents cellColumnManagerRow2Mi As Xceed.Grid.ColumnManagerCell
    Public WithEvents celldataRowTemplate2Mi As Xceed.Grid.DataCell

End Class
