Partial Public Class frmProfilesMainWeb
    Inherits WC_WindowsForm

    Private WithEvents cellColumnManagerRow11DateCreated7 As Xceed.Grid.ColumnManagerCell

    Private WithEvents cellDataRow3DateCreated7 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow11DateChanged7 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3DateChanged7 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow11ChangedBY7 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3ChangedBY7 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow11ASF7 As Xceed.Grid.ColumnManagerCell

    Private WithEvents cellDataRow3ASF7 As Xceed.Grid.DataCell
    
    Private WithEvents cellColumnManagerRow11Target7 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3Target7 As Xceed.Grid.DataCell
    
    Private WithEvents cellColumnManagerRow11BannerName7 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3BannerName7 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow18ContentID8 As Xceed.Grid.ColumnManagerCell

    Private WithEvents celldataRowTemplate15ContentID8 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow18ContentTitle8 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ContentTitle8 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow18ContentDescr8 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ContentDescr8 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow18ContentFormat8 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ContentFormat8 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow18FileType8 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15FileType8 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow18ContentTypeID8 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ContentTypeID8 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow18HTML8 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15HTML8 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ReferralType8 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ReferralType8 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ProfileID8 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ProfileID8 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18Expires8 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15Expires8 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18DateExpires8 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15DateExpires8 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18Approved8 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15Approved8 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ApprovedBy8 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ApprovedBy8 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ApprovedDate8 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ApprovedDate8 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18RestrictForMembersOnly8 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15RestrictForMembersOnly8 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18RestrictForAffiliations8 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15RestrictForAffiliations8 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18MenuText8 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15MenuText8 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18MetaKeywords8 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15MetaKeywords8 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18MetaDescription8 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15MetaDescription8 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18PageTitle8 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15PageTitle8 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ContentDate8 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ContentDate8 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ChangedBy8 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ChangedBy8 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18DateCreated8 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15DateCreated8 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18DateChanged8 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15DateChanged8 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18RestrictedMessage8 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15RestrictedMessage8 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ShowRestrictedAsTeaser8 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ShowRestrictedAsTeaser8 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ReportDirectExport8 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ReportDirectExport8 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ReportDirectExportType8 As Xceed.Grid.ColumnManagerCell


End Class
