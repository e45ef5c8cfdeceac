Partial Class frmProfilesMainWeb
    Inherits WC_WindowsForm

    Private WithEvents celldataRowTemplate8CreatedByLastName2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10CreatedByEmail2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8CreatedByEmail2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10CreatedByPhone2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8CreatedByPhone2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10CouponTypeID2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8CouponTypeID2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10LogoLocation2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8LogoLocation2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10LogoLink2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8LogoLink2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10DateCreated2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8DateCreated2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10DateChanged2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8DateChanged2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow10ChangedBY2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate8ChangedBY2 As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow11BannerID2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3BannerID2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11ProfileID2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3ProfileID2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11ImageURl2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3ImageURl2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11NavigateURL2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3NavigateURL2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11AlternateText2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3AlternateText2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11Keyword2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3Keyword2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11DisplayStartDate2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3DisplayStartDate2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11DisplayEndDate2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3DisplayEndDate2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11DateCreated2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3DateCreated2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11DateChanged2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3DateChanged2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11ChangedBY2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3ChangedBY2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11ASF2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3ASF2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11Target2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3Target2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow11BannerName2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow3BannerName2 As Xceed.Grid.DataCell


    Private WithEvents cellColumnManagerRow18ContentID3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ContentID3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ContentTitle3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ContentTitle3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ContentDescr3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ContentDescr3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ContentFormat3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ContentFormat3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18FileType3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15FileType3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ContentTypeID3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ContentTypeID3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18HTML3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15HTML3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ReferralType3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ReferralType3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18ProfileID3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15ProfileID3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18Expires3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15Expires3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18DateExpires3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate15DateExpires3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow18Approved3 As Xceed.Grid.ColumnManagerCell
End Class
