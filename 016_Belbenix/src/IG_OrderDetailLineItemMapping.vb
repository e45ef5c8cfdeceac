' Holds one link between an order detail row and a line item and writes it to the
' OrderDetailLineItemMapping table through IG_Data. The insert can join a caller's connection and
' transaction or let IG_Data work without them. Afterwards ID holds the value the insert returned.
Option Strict On
Option Explicit On

Imports System.Globalization.CultureInfo

Public Class IG_OrderDetailLineItemMapping

    ''' <summary>
    ''' ID is overwritten by InsertOrderDetailLineItemMapping with the result of
    ''' ExecuteInsertCommand.
    ''' </summary>
    Private mint_ID As Integer = 0
    Private mint_OrderDetailsID As Integer = 0
    Private mint_LineItemID As Integer = 0

#Region "Properties"

    Public Property ID() As Integer
        Get
            ID = mint_ID
        End Get
        Set(ByVal Value As Integer)
            mint_ID = Value
        End Set
    End Property

    Public Property OrderDetailsID() As Integer
        Get
            OrderDetailsID = mint_OrderDetailsID
        End Get
        Set(ByVal Value As Integer)
            mint_OrderDetailsID = Value
        End Set
    End Property

    Public Property LineItemID() As Integer
        Get
            LineItemID = mint_LineItemID
        End Get
        Set(ByVal Value As Integer)
            mint_LineItemID = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Only OrderDetailsID and LineItemID are written; both are integers, so the SQL text holds
    ''' just their digits, e.g. VALUES(12, 7).
    ''' </summary>
    Public Sub InsertOrderDetailLineItemMapping(Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try

            Dim data As New IG_Data("")

            'create the command
            Dim sSQL As String = "Insert Into OrderDetailLineItemMapping(" &
                                 "OrderDetailsID, " &
                                 "LineItemID)" &
                             "VALUES(" &
                                 mint_OrderDetailsID.ToString & ", " &
                                 mint_LineItemID.ToString &
                                 ")"

            ' The transaction object is passed only when a connection is given; a transaction
            ' supplied without a connection is dropped and both arguments go as Nothing.
            If TransactionConnection Is Nothing = False Then

                'with a database connection and transaction object close after saved
                mint_ID = data.ExecuteInsertCommand(sSQL, TransactionConnection, TransactionObject)

            Else

                'default behaviour as done in original programming
                mint_ID = data.ExecuteInsertCommand(sSQL, Nothing, Nothing)

            End If

            data.Dispose()

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

End Class
