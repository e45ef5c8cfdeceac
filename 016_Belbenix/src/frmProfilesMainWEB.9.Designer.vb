Partial Class frmProfilesMainWeb
    Inherits WC_WindowsForm

    Private WithEvents celldataRowTemplate15ChangedBy2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18DateCreated2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15DateCreated2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18DateChanged2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15DateChanged2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18RestrictedMessage2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15RestrictedMessage2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ShowRestrictedAsTeaser2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ShowRestrictedAsTeaser2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ReportDirectExport2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ReportDirectExport2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ReportDirectExportType2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ReportDirectExportType2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18NotifyEmail2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15NotifyEmail2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18Internal2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15Internal2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18StartDate2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15StartDate2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18SQL2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15SQL2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18SQLDirectExportType2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15SQLDirectExportType2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18RoleID2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15RoleID2 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow18ContentType2 As Xceed.Grid.ColumnManagerCell

    Private WithEvents celldataRowTemplate15ContentType2 As Xceed.Grid.DataCell


    Private WithEvents cellColumnManagerRow10CouponID2 As Xceed.Grid.ColumnManagerCell

    Private WithEvents celldataRowTemplate8CouponID2 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow10ProfileID2 As Xceed.Grid.ColumnManagerCell

    Private WithEvents celldataRowTemplate8ProfileID2 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow10Title2 As Xceed.Grid.ColumnManagerCell

    Private WithEvents celldataRowTemplate8Title2 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow10Descr2 As Xceed.Grid.ColumnManagerCell

    Private WithEvents celldataRowTemplate8Descr2 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow10URL2 As Xceed.Grid.ColumnManagerCell

    Private WithEvents celldataRowTemplate8URL2 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow10Expires2 As Xceed.Grid.ColumnManagerCell

    Private WithEvents celldataRowTemplate8Expires2 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow10Email2 As Xceed.Grid.ColumnManagerCell

    Private WithEvents celldataRowTemplate8Email2 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow10Phone2 As Xceed.Grid.ColumnManagerCell

    Private WithEvents celldataRowTemplate8Phone2 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow10DisplayName2 As Xceed.Grid.ColumnManagerCell

    Private WithEvents celldataRowTemplate8DisplayName2 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow10Address12 As Xceed.Grid.ColumnManagerCell

    Private WithEvents celldataRowTemplate8Address12 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow10Address22 As Xceed.Grid.ColumnManagerCell

    Private WithEvents celldataRowTemplate8Address22 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow10City2 As Xceed.Grid.ColumnManagerCell

    Private WithEvents celldataRowTemplate8City2 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow10State2 As Xceed.Grid.ColumnManagerCell

    Private WithEvents celldataRowTemplate8State2 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow10Zip2 As Xceed.Grid.ColumnManagerCell

    Private WithEvents celldataRowTemplate8Zip2 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow10Approved2 As Xceed.Grid.ColumnManagerCell

    Private WithEvents celldataRowTemplate8Approved2 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow10ApprovedBy2 As Xceed.Grid.ColumnManagerCell

    Private WithEvents celldataRowTemplate8ApprovedBy2 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow10Price2 As Xceed.Grid.ColumnManagerCell

    Private WithEvents celldataRowTemplate8Price2 As Xceed.Grid.DataCell


    Private WithEvents cellColumnManagerRow10Notes2 As Xceed.Grid.ColumnManagerCell

    Private WithEvents celldataRowTemplate8Notes2 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow10Reference2 As Xceed.Grid.ColumnManagerCell

    Private WithEvents celldataRowTemplate8Reference2 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow10CreatedByFirstName2 As Xceed.Grid.ColumnManagerCell


    Private WithEvents celldataRowTemplate8CreatedByFirstName2 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow10CreatedByLastName2 As Xceed.Grid.ColumnManagerCell

End Class
