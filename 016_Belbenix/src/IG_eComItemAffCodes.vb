' Holds one affiliate code for an eCom item and writes it to ECOM_ItemAffCodes with concatenated
' SQL, the code being stored as a quoted literal by its setter. Deletion works two ways: by item,
' removing every code of that item, or by the row ID held in the object.
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Threading

Public Class IG_eComItemAffCodes
    Private mint_ID As Integer
    Private mint_ECOM_itemid As Integer
    Private mstr_AffCode As String
    Public Property ID() As Integer
        Get
            Return mint_ID
        End Get
        Set(ByVal Value As Integer)
            mint_ID = Value
        End Set
    End Property

    Public Property ECOM_itemid() As Integer
        Get
            Return mint_ECOM_itemid
        End Get
        Set(ByVal Value As Integer)
            mint_ECOM_itemid = Value
        End Set
    End Property

    Public Property AffCode() As String
        Get
            Return mstr_AffCode
        End Get
        Set(ByVal Value As String)
            mstr_AffCode = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' Starts with ID and item ID 0 and an empty SQL string literal for the code, then sets the
    ''' thread culture to en-US.
    ''' </summary>
    Public Sub New()
        mint_ID = 0
        mint_ECOM_itemid = 0
        mstr_AffCode = "''"
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
    End Sub

    ''' <summary>
    ''' Ignores the object's fields and removes every row for the item ID passed in, so zero rows or
    ''' many may go.
    ''' </summary>
    Public Sub DeleteECOM_ItemAffCodes(ByVal ECOM_Itemid As Integer)

        Try
            Dim objData As New IG_Data("")

            objData.ExecuteDeleteCommand("Delete From ECOM_ItemAffCodes Where ECOM_itemid = " & ECOM_Itemid.ToString, Nothing, Nothing)

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Sub InsertECOM_ItemAffCodes()

        Try
            Dim objData As New IG_Data("")
            mint_ECOM_itemid = objData.ExecuteInsertCommand("Insert Into ECOM_ItemAffCodes(ECOM_itemid, AffCode)" & _
                   "VALUES(" & mint_ECOM_itemid.ToString & ", " & mstr_AffCode & ")", Nothing, Nothing)

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Sub UpdateECOM_ItemAffCodes()

        Try
            Dim objData As New IG_Data("")
            ' Identifies the row by ID and rewrites both the item and the code.
            objData.ExecuteUpdateCommand("Update ECOM_ItemAffCodes Set ECOM_itemid = " & mint_ECOM_itemid.ToString & " , AffCode = " & mstr_AffCode & " Where ID = " & mint_ID.ToString, Nothing, Nothing)

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Sub DeleteECOM_ItemAffCodes()

        Try
            Dim objData As New IG_Data("")
            ' This overload deletes exactly the row with the held ID, running the DELETE through
            ' ExecuteUpdateCommand.
            objData.ExecuteUpdateCommand("Delete From ECOM_ItemAffCodes Where ID = " & mint_ID.ToString, Nothing, Nothing)

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub
End Class
