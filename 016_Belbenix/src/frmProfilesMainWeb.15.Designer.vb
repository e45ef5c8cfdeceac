Partial Class frmProfilesMainWeb
    Inherits WC_WindowsForm

    Private WithEvents cellColumnManagerRow11Keyword4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3Keyword4 As Xceed.Grid.DataCell

    Private WithEvents celldataRowTemplate17ProfileURL As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow21ProfileURL As Xceed.Grid.ColumnManagerCell

    Private WithEvents cellColumnManagerRow18ContentID5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ContentID5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ContentTitle5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ContentTitle5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ContentDescr5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ContentDescr5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ContentFormat5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ContentFormat5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18FileType5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15FileType5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ContentTypeID5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ContentTypeID5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18HTML5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15HTML5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ReferralType5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ReferralType5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ProfileID5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ProfileID5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18Expires5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15Expires5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18DateExpires5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15DateExpires5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18Approved5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15Approved5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ApprovedBy5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ApprovedBy5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ApprovedDate5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ApprovedDate5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18RestrictForMembersOnly5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15RestrictForMembersOnly5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18RestrictForAffiliations5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15RestrictForAffiliations5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18MenuText5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15MenuText5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18MetaKeywords5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15MetaKeywords5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18MetaDescription5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15MetaDescription5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18PageTitle5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15PageTitle5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ContentDate5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ContentDate5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ChangedBy5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ChangedBy5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18DateCreated5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15DateCreated5 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18DateChanged5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15DateChanged5 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow11DisplayStartDate4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3DisplayStartDate4 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow11DisplayEndDate4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3DisplayEndDate4 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow11DateCreated4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3DateCreated4 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow11DateChanged4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3DateChanged4 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow11ChangedBY4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3ChangedBY4 As Xceed.Grid.DataCell


    Private WithEvents cellColumnManagerRow11ASF4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3ASF4 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow11Target4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3Target4 As Xceed.Grid.DataCell


    Private WithEvents cellColumnManagerRow11BannerName4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3BannerName4 As Xceed.Grid.DataCell

End Class
