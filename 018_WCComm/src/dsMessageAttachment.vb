''' <summary>
''' Typed DataSet over COM_MessageAttachement (the table's own spelling): the files attached to a
''' queued message, by AttachementPath under AttachmentsFolder or by ContentID in WebContent.
''' </summary>
<Global.System.Serializable(), Global.System.ComponentModel.DesignerCategory("code")>
Partial Public Class dsMessageAttachment
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsMessageAttachment"
        Dim tbl As New Global.System.Data.DataTable("COM_MessageAttachement")
        tbl.Columns.Add("MessageID", GetType(Integer))
        tbl.Columns.Add("AttachementPath", GetType(String))
        tbl.Columns.Add("ContentID", GetType(Integer))
        Me.Tables.Add(tbl)
    End Sub

End Class
