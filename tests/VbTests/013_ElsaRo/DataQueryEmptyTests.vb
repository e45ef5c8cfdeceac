Imports ElsaRo
Imports Xunit

''' <summary>
''' The data export tool refuses a query built from a data group with no field picked, with its own message, before
''' any SQL goes to the database (GetSQL would give only " From Profile_View ").
''' </summary>
Public Class DataQueryEmptyTests

    <Fact>
    Public Sub AQueryWithNoFieldPickedIsRefusedWithTheViewModelsMessage()
        Dim vm As New WC_DataQueryViewModel(-1, False)
        vm.DataQuery.FromTableView = "Profile_View"

        Dim refused As Exception = Assert.Throws(Of Exception)(Sub() vm.PreviewDataCommand.Execute(Nothing))
        Assert.Equal("The query has no fields selected.", refused.Message)
        Assert.Null(vm.PreviewDataTable)
    End Sub

End Class
