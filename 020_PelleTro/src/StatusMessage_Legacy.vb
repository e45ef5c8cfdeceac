' Collects status messages as rows of a single-column DataTable, which the constructor creates,
' AddMessage fills and callers read back through GetMessageDataTable.
#Region "Class : StatusMessage_Legacy"
Public Class StatusMessage_Legacy

#Region "Enum Declarations"
    Public Enum MessageType
        Message
        Exception

    End Enum

#End Region

#Region "Private Variable Declarations"

    Private mobj_DTMessages As DataTable

#End Region

#Region "Initialization and Termination"

    Sub New()
        Try
            mobj_DTMessages = New DataTable("Message")

            'Add columns
            Dim myDC As DataColumn = New DataColumn("Message")
            mobj_DTMessages.Columns.Add(myDC)

        Catch ex As Exception
            ' Any failure is rethrown as a plain Exception whose message is the innermost
            ' exception's full text.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub

#End Region

#Region "Properties"

    Public ReadOnly Property GetMessageDataTable() As DataTable
        Get
            ' Returns the same table instance, so rows added later show up for anyone already
            ' holding it.
            Return mobj_DTMessages
        End Get
    End Property

#End Region

#Region "Function/Subroutine : Add Message"

    Public Sub AddMessage(ByVal Message As String, Optional ByVal MessageType As MessageType = StatusMessage_Legacy.MessageType.Message)

        Try

            Dim myDR As DataRow = mobj_DTMessages.NewRow
            ' Index 0 is the "Message" column, the only column the constructor adds.
            myDR(0) = Message
            mobj_DTMessages.Rows.Add(myDR)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)

        End Try
    End Sub

#End Region

End Class
#End Region
