Partial Public Class dsBuilderFusion
    Inherits Global.System.Data.DataSet

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
    Public Delegate Sub Export_BELBETOInformation1RowChangeEventHandler(ByVal sender As Object, ByVal e As Export_BELBETOInformation1RowChangeEvent)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
    Public Delegate Sub Export_BELBETOInformation2RowChangeEventHandler(ByVal sender As Object, ByVal e As Export_BELBETOInformation2RowChangeEvent)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
    Public Delegate Sub Export_NotesRowChangeEventHandler(ByVal sender As Object, ByVal e As Export_NotesRowChangeEvent)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
    Public Delegate Sub Export_RelationshipsRowChangeEventHandler(ByVal sender As Object, ByVal e As Export_RelationshipsRowChangeEvent)
End Class
