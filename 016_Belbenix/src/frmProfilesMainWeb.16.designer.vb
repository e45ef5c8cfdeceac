Partial Class frmProfilesMainWeb
    Inherits WC_WindowsForm

#Region " Windows Form Designer generated code "

    Private WithEvents cellColumnManagerRow18RestrictedMessage5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15RestrictedMessage5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ShowRestrictedAsTeaser5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ShowRestrictedAsTeaser5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ReportDirectExport5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ReportDirectExport5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ReportDirectExportType5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ReportDirectExportType5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18NotifyEmail5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15NotifyEmail5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18Internal5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15Internal5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18StartDate5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15StartDate5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18SQL5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15SQL5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18SQLDirectExportType5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15SQLDirectExportType5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18RoleID5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15RoleID5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ContentType5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ContentType5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10CouponID5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8CouponID5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10ProfileID5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8ProfileID5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10Title5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8Title5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10Descr5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8Descr5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10URL5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8URL5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10Expires5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8Expires5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10Email5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8Email5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10Phone5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8Phone5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10DisplayName5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8DisplayName5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10Address15 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8Address15 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10Address25 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8Address25 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10City5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8City5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10State5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8State5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10Zip5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8Zip5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10Approved5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8Approved5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10ApprovedBy5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8ApprovedBy5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10Price5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8Price5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10Notes5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8Notes5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10Reference5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8Reference5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10CreatedByFirstName5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8CreatedByFirstName5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10CreatedByLastName5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8CreatedByLastName5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10CreatedByEmail5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8CreatedByEmail5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10CreatedByPhone5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8CreatedByPhone5 As Xceed.Grid.DataCell
#End Region

End Class
