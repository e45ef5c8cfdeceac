' On form load, fills a grid with Arb rows that are active, have a billing record and have a
' positive expiration month and year, ordered by year then month. A link exports the same dataset
' to Excel, so export depends on GetData having filled it.
Imports BelreNo

Public Class frmArbExpirations
    Private _ds As New DataSet
    Private Sub frmArbExpirations_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GetData()
    End Sub
    Private Sub GetData()
        Dim db As New WC_Data("")

        Dim dt As New DataTable("Arb")
        _ds.Tables.Add(dt)

        ' Filtering on Billing.BillingID > 0 drops Arb rows with no billing match, so the left
        ' join on Billing works like an inner join here.
        Dim strSelect As String = "Select ISNULL(Profile.ReportName, '') as ProfileName, ISNULL(Billing.BillingId, 0) as BillingId, Arb.*" _
        & " From Arb" _
        & " Left Outer join billing on Billing.ArbId = Arb.Arbid" _
        & " Left Outer Join Profile on Billing.ProfileID = Profile.ProfileID" _
        & " Where Billing.BillingID > 0" _
        & " And Arb.Inactive = 0 and ExpireMonth > 0 and ExpireYear > 0" _
        & " Order By Inactive, ExpireYear, ExpireMonth"
        db.GetDataAdapter(strSelect, Nothing, Nothing, CommandType.Text, Nothing).Fill(_ds.Tables(0))

        Me.dgArbExpirations.DataSource = _ds.Tables(0)
    End Sub

    Private Sub lnkExport_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkExport.LinkClicked
        Dim exporter As New IG_ExcelExport
        exporter.CreateExcelFile(_ds, _ds.Tables(0).TableName)
    End Sub

End Class
