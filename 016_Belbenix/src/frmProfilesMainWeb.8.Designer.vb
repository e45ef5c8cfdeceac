Partial Public Class frmProfilesMainWeb
    Inherits WC_WindowsForm


    Private WithEvents cellDataRow3ProfileID1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11ImageURl1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3ImageURl1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11NavigateURL1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3NavigateURL1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11AlternateText1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3AlternateText1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11Keyword1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3Keyword1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11DisplayStartDate1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3DisplayStartDate1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11DisplayEndDate1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3DisplayEndDate1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11DateCreated1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3DateCreated1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11DateChanged1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3DateChanged1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11ChangedBY1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3ChangedBY1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11ASF1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3ASF1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11Target1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3Target1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11BannerName1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3BannerName1 As Xceed.Grid.DataCell

    ' Contents
    Private WithEvents cellColumnManagerRow18ContentID2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ContentID2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ContentTitle2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ContentTitle2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ContentDescr2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ContentDescr2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ContentFormat2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ContentFormat2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18FileType2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15FileType2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ContentTypeID2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ContentTypeID2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18HTML2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15HTML2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ReferralType2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ReferralType2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ProfileID2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ProfileID2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18Expires2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15Expires2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18DateExpires2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15DateExpires2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18Approved2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15Approved2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ApprovedBy2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ApprovedBy2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ApprovedDate2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ApprovedDate2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18RestrictForMembersOnly2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15RestrictForMembersOnly2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18RestrictForAffiliations2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15RestrictForAffiliations2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18MenuText2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15MenuText2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18MetaKeywords2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15MetaKeywords2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18MetaDescription2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15MetaDescription2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18PageTitle2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15PageTitle2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ContentDate2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ContentDate2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ChangedBy2 As Xceed.Grid.ColumnManagerCell

End Class
