Partial Class frmProfilesMainWeb
    Inherits WC_WindowsForm

#Region " Windows Form Designer generated code "


  Private WithEvents colDateChanged4 As Xceed.Grid.DataBoundColumn
  Private WithEvents colChangedBy4 As Xceed.Grid.DataBoundColumn

  Private WithEvents cellColumnManagerRow18ContentID9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15ContentID9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18ContentTitle9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15ContentTitle9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18ContentDescr9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15ContentDescr9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18ContentFormat9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15ContentFormat9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18FileType9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15FileType9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18ContentTypeID9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15ContentTypeID9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18HTML9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15HTML9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18ReferralType9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15ReferralType9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18ProfileID9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15ProfileID9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18Expires9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15Expires9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18DateExpires9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15DateExpires9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18Approved9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15Approved9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18ApprovedBy9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15ApprovedBy9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18ApprovedDate9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15ApprovedDate9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18RestrictForMembersOnly9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15RestrictForMembersOnly9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18RestrictForAffiliations9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15RestrictForAffiliations9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18MenuText9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15MenuText9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18MetaKeywords9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15MetaKeywords9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18MetaDescription9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15MetaDescription9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18PageTitle9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15PageTitle9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18ContentDate9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15ContentDate9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18ChangedBy9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15ChangedBy9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18DateCreated9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15DateCreated9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18DateChanged9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15DateChanged9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18RestrictedMessage9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15RestrictedMessage9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow1ShowRestrictedAsTeaser9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate1ShowRestrictedAsTeaser9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18ReportDirectExport9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15ReportDirectExport9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18ReportDirectExportType9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15ReportDirectExportType9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18NotifyEmail9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15NotifyEmail9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18Internal9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15Internal9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18StartDate9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15StartDate9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18SQL9 As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate15SQL9 As Xceed.Grid.DataCell

  Private WithEvents cellColumnManagerRow18SQLDirectExportType9 As Xceed.Grid.ColumnManagerCell

#End Region

End Class
