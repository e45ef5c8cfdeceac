Partial Class frmProfilesMainWeb
    Inherits WC_WindowsForm


    Private WithEvents dataRowTemplate8 As Xceed.Grid.DataRow

    Private WithEvents celldataRowTemplate8CouponID As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate8ProfileID As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate8Title As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate8Descr As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate8URL As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate8Expires As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate8Email As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate8Phone As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate8DisplayName As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate8Address1 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate8Address2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate8City As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate8State As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate8Zip As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate8Approved As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate8ApprovedBy As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate8Price As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate8Notes As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate8Reference As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate8CreatedByFirstName As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate8CreatedByLastName As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate8CreatedByEmail As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate8CreatedByPhone As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate8CouponTypeID As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate8LogoLocation As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate8LogoLink As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate8DateCreated As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate8DateChanged As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate8ChangedBY As Xceed.Grid.DataCell


    Private WithEvents GroupByRow12 As Xceed.Grid.GroupByRow
    Private WithEvents ColumnManagerRow10 As Xceed.Grid.ColumnManagerRow

    Private WithEvents cellColumnManagerRow10CouponID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow10ProfileID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow10Title As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow10Descr As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow10URL As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow10Expires As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow10Email As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow10Phone As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow10DisplayName As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow10Address1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow10Address2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow10City As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow10State As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow10Zip As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow10Approved As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow10ApprovedBy As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow10Price As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow10Notes As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow10Reference As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow10CreatedByFirstName As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow10CreatedByLastName As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow10CreatedByEmail As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow10CreatedByPhone As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow10CouponTypeID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow10LogoLocation As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow10LogoLink As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow10DateCreated As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow10DateChanged As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow10ChangedBY As Xceed.Grid.ColumnManagerCell

    Private WithEvents colReference As Xceed.Grid.DataBoundColumn
    Private WithEvents colCreatedByFirstName As Xceed.Grid.DataBoundColumn
    Private WithEvents colCreatedByLastName As Xceed.Grid.DataBoundColumn
    Private WithEvents colCreatedByEmail As Xceed.Grid.DataBoundColumn
    Private WithEvents colCreatedByPhone As Xceed.Grid.DataBoundColumn
    Private WithEvents colCouponTypeID As Xceed.Grid.DataBoundColumn
    Private WithEvents colLogoLocation As Xceed.Grid.DataBoundColumn
    Private WithEvents colLogoLink As Xceed.Grid.DataBoundColumn
    Private WithEvents colDateCreated1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colDateChanged1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colChangedBY1 As Xceed.Grid.DataBoundColumn


End Class
