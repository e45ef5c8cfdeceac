' Holds part of a Windows form, derived from WC_WindowsForm, that declares the form's Xceed grid
' pieces, its profile-image and credential controls, two public events and three public
' properties. The grid fields come in matched sets: a DataBoundColumn, a template DataCell and a
' ColumnManagerCell for each data field. Because each field is declared WithEvents, any Handles
' clause on the class binds to whatever object is currently stored in the field. If the field is
' reassigned, those handlers move to the new object.
Partial Public Class frmProfilesMainWeb
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Each suffix-9 field name appears twice: once as a ColumnManagerCell in row 11 (the column
    ''' header) and once as a DataCell in row 3, giving a header and a value cell for that column.
    ''' </summary>
    Private WithEvents cellColumnManagerRow11NavigateURL9 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3NavigateURL9 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11AlternateText9 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3AlternateText9 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11Keyword9 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3Keyword9 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11DisplayStartDate9 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3DisplayStartDate9 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11DisplayEndDate9 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3DisplayEndDate9 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11DateCreated9 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3DateCreated9 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11DateChanged9 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3DateChanged9 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11ChangedBY9 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3ChangedBY9 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11ASF9 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3ASF9 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11Target9 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3Target9 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11BannerName9 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3BannerName9 As Xceed.Grid.DataCell
    ''' <summary>
    ''' These bound columns map grid columns to data source fields by name. The row-template-17
    ''' cells and column-manager-row-21 cells below repeat the same eight names, one cell per
    ''' column.
    ''' </summary>
    Private WithEvents colProfileURLID As Xceed.Grid.DataBoundColumn
    Private WithEvents colURLTypeID As Xceed.Grid.DataBoundColumn
    Private WithEvents colProfileID3 As Xceed.Grid.DataBoundColumn
    Private WithEvents colURL1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colDateCreated3 As Xceed.Grid.DataBoundColumn
    Private WithEvents colDateChanged3 As Xceed.Grid.DataBoundColumn
    Private WithEvents colChangedBy3 As Xceed.Grid.DataBoundColumn
    Private WithEvents colURLType As Xceed.Grid.DataBoundColumn
    ''' <summary>
    ''' These are cells of a data row template. Xceed Grid builds each displayed data row from that
    ''' template, so settings or handlers placed on these cells apply to every row it generates.
    ''' </summary>
    Private WithEvents celldataRowTemplate17ProfileURLID As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate17URLTypeID As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate17ProfileID As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate17URL As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate17DateCreated As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate17DateChanged As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate17ChangedBy As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate17URLType As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow21ProfileURLID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow21URLTypeID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow21ProfileID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow21URL As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow21DateCreated As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow21DateChanged As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow21ChangedBy As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow21URLType As Xceed.Grid.ColumnManagerCell
    Private WithEvents colChangedBy5 As Xceed.Grid.DataBoundColumn
    ''' <summary>
    ''' These are the controls of the profile image tab page: an upload and a remove button, a
    ''' picture box and an OpenFileDialog.
    ''' </summary>
    Friend WithEvents tpProfileImage As System.Windows.Forms.TabPage
    Friend WithEvents btnImageUpload As System.Windows.Forms.Button
    Friend WithEvents pbProfileImage As System.Windows.Forms.PictureBox
    Friend WithEvents dlgProfileImageUpload As System.Windows.Forms.OpenFileDialog
    Friend WithEvents bntImageRemove As System.Windows.Forms.Button
    ''' <summary>
    ''' These labels are declared as overlays on the content-record and banner-ad areas.
    ''' </summary>
    Friend WithEvents lblContentRecordsDisabledOverlay As System.Windows.Forms.Label
    Friend WithEvents lblBannerAdsDisabledOverlay As System.Windows.Forms.Label
    Friend WithEvents lnkResetPassword As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As ToolTip
    ''' <summary>
    ''' Save, Edit and Cancel are three separate buttons for the credential-editing controls.
    ''' </summary>
    Friend WithEvents btnSaveCredentials As Button
    Friend WithEvents btnEditCredentials As Button
    Friend WithEvents btnCancelEditCredentials As Button

    ''' <summary>
    ''' Handlers for these events must match the UsernameChangedEventHandler and
    ''' PasswordChangedEventHandler delegate signatures. Attach them with AddHandler, or with
    ''' Handles on a WithEvents reference to this form.
    ''' </summary>
    Public Event UsernameChanged As UsernameChangedEventHandler
    Public Event PasswordChanged As PasswordChangedEventHandler

    ''' <summary>
    ''' ProfileID passes values straight through to mint_ProfileID with no checks, so zero or a
    ''' negative number is stored as given; setting it to 42 and then reading it returns 42.
    ''' </summary>
    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
        End Set
    End Property
    ''' <summary>
    ''' OrgInd and Email are auto-implemented properties. Until they are assigned, OrgInd is False
    ''' and Email is Nothing.
    ''' </summary>
    Public Property OrgInd As Boolean
    Public Property Email As String
End Class
