Imports Xceed.Grid

Partial Class frmCapWizData
    Inherits WC_WindowsForm

    Dim WithEvents celldataRowTemplate1PREFIX As Xceed.Grid.DataCell
    Dim WithEvents celldataRowTemplate1EMAIL As Xceed.Grid.DataCell
    Dim WithEvents celldataRowTemplate1ADDRESS As Xceed.Grid.DataCell
    Dim WithEvents celldataRowTemplate1CITY As Xceed.Grid.DataCell
    Dim WithEvents celldataRowTemplate1STATE As Xceed.Grid.DataCell
    Dim WithEvents celldataRowTemplate1AZIP As Xceed.Grid.DataCell
    Dim WithEvents celldataRowTemplate1BZIP As Xceed.Grid.DataCell
    Dim WithEvents celldataRowTemplate1PHONE As Xceed.Grid.DataCell
    Dim WithEvents celldataRowTemplate1FAX As Xceed.Grid.DataCell
    Dim WithEvents celldataRowTemplate1EXTERNAL_ID As Xceed.Grid.DataCell
    Dim WithEvents cellColumnManagerRow1FIRST As ColumnManagerCell
    Dim WithEvents cellColumnManagerRow1LAST As ColumnManagerCell
    Dim WithEvents cellColumnManagerRow1PREFIX As ColumnManagerCell
    Dim WithEvents cellColumnManagerRow1EMAIL As ColumnManagerCell
    Dim WithEvents cellColumnManagerRow1ADDRESS As ColumnManagerCell
    Dim WithEvents cellColumnManagerRow1CITY As ColumnManagerCell
    Dim WithEvents cellColumnManagerRow1STATE As ColumnManagerCell
    Dim WithEvents cellColumnManagerRow1AZIP As ColumnManagerCell
    Dim WithEvents cellColumnManagerRow1BZIP As ColumnManagerCell
    Dim WithEvents cellColumnManagerRow1PHONE As ColumnManagerCell
    Dim WithEvents cellColumnManagerRow1FAX As ColumnManagerCell
    Dim WithEvents cellColumnManagerRow1EXTERNAL_ID As ColumnManagerCell
    Dim WithEvents dgCapWizProfiles As Xceed.Grid.GridControl
    Dim WithEvents colID As Xceed.Grid.DataBoundColumn
    Dim WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Dim WithEvents colcapwiz_id As Xceed.Grid.DataBoundColumn
    Dim WithEvents colsubscription_status As Xceed.Grid.DataBoundColumn
    Dim WithEvents colfederal_district As Xceed.Grid.DataBoundColumn
    Dim WithEvents colstate_district_upper As Xceed.Grid.DataBoundColumn
    Dim WithEvents colstate_district_lower As Xceed.Grid.DataBoundColumn
    Dim WithEvents collast_update As Xceed.Grid.DataBoundColumn
    Dim WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Dim WithEvents celldataRowTemplate2ID As Xceed.Grid.DataCell
    Dim WithEvents celldataRowTemplate2ProfileID As Xceed.Grid.DataCell
    Dim WithEvents celldataRowTemplate2capwiz_id As Xceed.Grid.DataCell
    Dim WithEvents celldataRowTemplate2subscription_status As Xceed.Grid.DataCell
    Dim WithEvents celldataRowTemplate2federal_district As Xceed.Grid.DataCell
    Dim WithEvents celldataRowTemplate2state_district_upper As Xceed.Grid.DataCell
    Dim WithEvents celldataRowTemplate2state_district_lower As Xceed.Grid.DataCell
    Dim WithEvents celldataRowTemplate2last_update As Xceed.Grid.DataCell
    Dim WithEvents GroupByRow2 As Xceed.Grid.GroupByRow
    Dim WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Dim WithEvents cellColumnManagerRow2ID As ColumnManagerCell
    Dim WithEvents cellColumnManagerRow2ProfileID As ColumnManagerCell
    Dim WithEvents cellColumnManagerRow2capwiz_id As ColumnManagerCell
    Dim WithEvents cellColumnManagerRow2subscription_status As ColumnManagerCell
    Dim WithEvents cellColumnManagerRow2federal_district As ColumnManagerCell
    Dim WithEvents cellColumnManagerRow2state_district_upper As ColumnManagerCell
    Dim WithEvents cellColumnManagerRow2state_district_lower As ColumnManagerCell
    Dim WithEvents cellColumnManagerRow2last_update As ColumnManagerCell

    Private WithEvents dgCapWizOfficials As GridControl
    Private WithEvents dataRowTemplate3 As Xceed.Grid.DataRow
    Private WithEvents GroupByRow3 As GroupByRow
    Private WithEvents ColumnManagerRow3 As ColumnManagerRow
    Private WithEvents colID1 As DataBoundColumn
    Private WithEvents colProfileID1 As DataBoundColumn
    Private WithEvents colcapwiz_id1 As DataBoundColumn
    Private WithEvents coltitle As DataBoundColumn
    Private WithEvents colfirst_name As DataBoundColumn
    Private WithEvents collast_name As DataBoundColumn
    Private WithEvents colparty As DataBoundColumn
    Private WithEvents coloffice As DataBoundColumn
    Private WithEvents coldistrict As DataBoundColumn
    Private WithEvents colurl As DataBoundColumn
    Private WithEvents colfull_description As DataBoundColumn
    Private WithEvents colseat_id As DataBoundColumn
    Private WithEvents colRepType As DataBoundColumn
    Private WithEvents celldataRowTemplate3ID As DataCell
    Private WithEvents celldataRowTemplate3ProfileID As DataCell
    Private WithEvents celldataRowTemplate3capwiz_id As DataCell
    Private WithEvents celldataRowTemplate3title As DataCell
    Private WithEvents celldataRowTemplate3first_name As DataCell
    Private WithEvents celldataRowTemplate3last_name As DataCell
    Private WithEvents celldataRowTemplate3party As DataCell

End Class
