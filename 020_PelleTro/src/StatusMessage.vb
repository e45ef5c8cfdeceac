''' <summary>
''' Collects status text as rows of a one-column DataTable named "Message", which callers read
''' through GetMessageDataTable after adding lines with AddMessage. A message containing "flush" in
''' any letter case first clears every earlier row and is then stored itself as the only row. Errors
''' in the constructor or in AddMessage are rethrown as a new Exception that carries the base
''' exception's text.
''' </summary>
Public Class StatusMessage
    Private mobj_DTMessages As DataTable

    Public Sub New()
        Try

            mobj_DTMessages = New DataTable("Message")
            Dim ldc_Message = New DataColumn("Message")

            mobj_DTMessages.Columns.Add(ldc_Message)

        Catch l_Exception As Exception
            Throw New Exception(l_Exception.GetBaseException.ToString)
        End Try
    End Sub

    Public ReadOnly Property GetMessageDataTable() As DataTable
        Get
            Return mobj_DTMessages
        End Get
    End Property

    Public Enum MessageType
        Message = 0
        Exception = 1
    End Enum

    Public Sub AddMessage(ByVal Message As String, Optional ByVal MessageType As MessageType = 0)
        Try

            If Message.ToLower.Contains("flush") Then
                mobj_DTMessages.Rows.Clear()
            End If

            Dim ldr_Row As DataRow = mobj_DTMessages.NewRow
            ldr_Row.Item(0) = Message

            mobj_DTMessages.Rows.Add(ldr_Row)

        Catch l_Exception As Exception
            Throw New Exception(l_Exception.GetBaseException.ToString)
        End Try

    End Sub

End Class
