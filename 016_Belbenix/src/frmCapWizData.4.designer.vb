Partial Class frmCapWizData
    Inherits WC_WindowsForm

    Private WithEvents celldataRowTemplate3office As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate3district As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate3url As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate3full_description As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate3seat_id As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate3RepType As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow3ID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3ProfileID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3capwiz_id As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3title As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3first_name As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3last_name As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3party As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3office As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3district As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3url As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3full_description As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3seat_id As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3RepType As Xceed.Grid.ColumnManagerCell

    Private WithEvents dgCapWizMessages As Xceed.Grid.GridControl
    Private WithEvents dataRowTemplate5 As Xceed.Grid.DataRow
    Private WithEvents GroupByRow5 As Xceed.Grid.GroupByRow
    Private WithEvents ColumnManagerRow5 As Xceed.Grid.ColumnManagerRow

    Private WithEvents dgCapWizActions As Xceed.Grid.GridControl
    Private WithEvents dataRowTemplate4 As Xceed.Grid.DataRow
    Private WithEvents GroupByRow4 As Xceed.Grid.GroupByRow
    Private WithEvents ColumnManagerRow4 As Xceed.Grid.ColumnManagerRow

    Private WithEvents colID2 As Xceed.Grid.DataBoundColumn
    Private WithEvents colProfileID2 As Xceed.Grid.DataBoundColumn
    Private WithEvents colcapwiz_id2 As Xceed.Grid.DataBoundColumn
    Private WithEvents colaction_date As Xceed.Grid.DataBoundColumn
    Private WithEvents colrecipient_full As Xceed.Grid.DataBoundColumn
    Private WithEvents colalert As Xceed.Grid.DataBoundColumn
    Private WithEvents colsubject As Xceed.Grid.DataBoundColumn
    Private WithEvents colintended_delivery_method As Xceed.Grid.DataBoundColumn
    Private WithEvents colactual_delivery_method As Xceed.Grid.DataBoundColumn
    Private WithEvents coldelivery_status As Xceed.Grid.DataBoundColumn
    Private WithEvents colalert_id As Xceed.Grid.DataBoundColumn
    Private WithEvents colmessage_id As Xceed.Grid.DataBoundColumn

    Private WithEvents celldataRowTemplate4ID As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate4ProfileID As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate4capwiz_id As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate4action_date As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate4recipient_full As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate4alert As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate4subject As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate4intended_delivery_method As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate4actual_delivery_method As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate4delivery_status As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate4alert_id As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate4message_id As Xceed.Grid.DataCell

    Private WithEvents cellColumnManagerRow4ID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow4ProfileID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow4capwiz_id As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow4action_date As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow4recipient_full As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow4alert As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow4subject As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow4intended_delivery_method As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow4actual_delivery_method As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow4delivery_status As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow4alert_id As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow4message_id As Xceed.Grid.ColumnManagerCell

    Private WithEvents colID3 As Xceed.Grid.DataBoundColumn
    Private WithEvents colProfileID3 As Xceed.Grid.DataBoundColumn
    Private WithEvents coldate_sent As Xceed.Grid.DataBoundColumn
    Private WithEvents colsubject1 As Xceed.Grid.DataBoundColumn
    Private WithEvents coldelivery_status1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colmessage_id1 As Xceed.Grid.DataBoundColumn

    Private WithEvents celldataRowTemplate5ID As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate5ProfileID As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate5date_sent As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate5subject As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate5delivery_status As Xceed.Grid.DataCell

End Class
