' Holds one page's ID and virtual path and writes them to the PE_Pages table.
' SaveLayoutContainerChanges sets VirtualPath and calls InsertPE_Pages on its own transaction,
' then reads PageID back to link the container rows to this page.
Imports System.Data.SqlClient
Imports WelviNo
Public Class WC_PE_Pages

#Region "   Data Members"

    Private mint_PageID As Int32 = 0

    Private mstr_VirtualPath As String = "''"

#End Region


#Region "   Properties"

    Public Property PageID() As Int32
        Get
            Return mint_PageID
        End Get

        Set(ByVal value As Int32)
            mint_PageID = value
        End Set
    End Property

    Public Property VirtualPath() As String
        Get
            Return mstr_VirtualPath
        End Get

        Set(ByVal value As String)
            ' Stores the path as an SQL literal with apostrophes doubled and wrapped in quotes, so
            ' /a'b becomes '/a''b'. The getter returns that quoted form.
            mstr_VirtualPath = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

#End Region


#Region "   Public Methods"

    Public Sub InsertPE_Pages(ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
        Try
            Dim oData As New WC_Data()
            Dim strInsert As String = "Insert Into PE_Pages(VirtualPath)VALUES(" & Me.mstr_VirtualPath & ")"
            ' The value returned by the insert becomes PageID, which the caller reads after this
            ' call.
            Me.mint_PageID = CInt(oData.ExecuteInsertCommand(strInsert, TransactionConnection, TransactionObject))
            oData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub UpdatePE_Pages(ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
        Try
            Dim oData As New WC_Data()
            Dim strUpdate As String = "Update PE_Pages Set VirtualPath = " & Me.mstr_VirtualPath & " Where PageID = " & Me.mint_PageID.ToString
            oData.ExecuteUpdateCommand(strUpdate, TransactionConnection, TransactionObject)
            oData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub DeletePE_Pages()
        Try
            Dim oData As New WC_Data()
            ' Deletes only the page row, on a connection of its own rather than on a caller's
            ' transaction.
            Dim strDelete As String = "Delete From PE_Pages Where PageID = " & Me.mint_PageID.ToString
            oData.ExecuteDeleteCommand(strDelete)
            oData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

End Class
