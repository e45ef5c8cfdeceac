' Holds one option-type assignment for an eCom item and saves it to eCom_ItemOptionTypes through
' concatenated SQL. The title is stored as a quoted literal with inner quotes doubled; the integer
' fields, including Required, are written as plain numbers. Insert records the value returned by
' ExecuteInsertCommand as the row ID used by Update and Delete.
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Threading

Public Class IG_eComItemOptionTypes
    Private mint_ItemOptionTypeID As Integer
    Private mint_ItemID As Integer
    Private mint_OptionTypeID As Integer
    Private mint_SortOrder As Integer
    Private mint_Required As Integer
    Private mstr_Title As String

    Public Property ItemOptionTypeID() As Integer
        Get
            Return mint_ItemOptionTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_ItemOptionTypeID = Value
        End Set
    End Property
    Public Property ItemID() As Integer
        Get
            Return mint_ItemID
        End Get
        Set(ByVal Value As Integer)
            mint_ItemID = Value
        End Set
    End Property
    Public Property OptionTypeID() As Integer
        Get
            Return mint_OptionTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_OptionTypeID = Value
        End Set
    End Property

    Public Property SortOrder() As Integer
        Get
            Return mint_SortOrder
        End Get
        Set(ByVal Value As Integer)
            mint_SortOrder = Value
        End Set
    End Property
    ''' <summary>
    ''' Kept as an integer and written unchanged into the SQL; the class does not limit it to 0 or
    ''' 1.
    ''' </summary>
    Public Property Required() As Integer
        Get
            Return mint_Required
        End Get
        Set(ByVal Value As Integer)
            mint_Required = Value
        End Set
    End Property
    Public Property Title() As String
        Get
            Return mstr_Title
        End Get
        Set(ByVal Value As String)
            ' Uses String.Replace on the value, so setting the title to Nothing throws a
            ' NullReferenceException instead of storing a literal.
            mstr_Title = "'" & Value.Replace("'", "''") & "'"
        End Set
    End Property

    Public Sub New()
        mint_ItemOptionTypeID = 0
        mint_ItemID = 0
        mint_OptionTypeID = 0
        mint_SortOrder = 0
        mint_Required = 0
        ' An empty SQL string literal, so a title that was never set still gives a valid
        ' statement.
        mstr_Title = "''"

        ' Sets the culture of the calling thread, not just of this object.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
    End Sub

    Public Sub InserteCom_ItemOptionTypes()

        Try
            Dim objData As New IG_Data("")
            ' The returned value becomes ItemOptionTypeID, the key Update and Delete filter on.
            mint_ItemOptionTypeID = objData.ExecuteInsertCommand("Insert Into eCom_ItemOptionTypes(ItemID, OptionTypeID, SortOrder, Required, Title)" & _
                   "VALUES(" & mint_ItemID.ToString & ", " & mint_OptionTypeID.ToString & ", " & mint_SortOrder.ToString & ", " & mint_Required.ToString & ", " & mstr_Title & ")", Nothing, Nothing)

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Sub UpdateeCom_ItemOptionTypes()

        Try
            Dim objData As New IG_Data("")
            ' Rewrites all five columns of the row matched by ItemOptionTypeID.
            objData.ExecuteUpdateCommand("Update eCom_ItemOptionTypes Set ItemID = " & mint_ItemID.ToString & " , OptionTypeID = " & mint_OptionTypeID.ToString & " , SortOrder = " & mint_SortOrder.ToString & ", Required = " & mint_Required.ToString & ", Title = " & mstr_Title & " Where ItemOptionTypeID = " & mint_ItemOptionTypeID.ToString, Nothing, Nothing)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    Public Sub DeleteeCom_ItemOptionTypes()

        Try
            Dim objData As New IG_Data("")
            ' Removes only the row whose ItemOptionTypeID matches, using ExecuteUpdateCommand to
            ' run the DELETE.
            objData.ExecuteUpdateCommand("Delete From eCom_ItemOptionTypes Where ItemOptionTypeID = " & mint_ItemOptionTypeID.ToString, Nothing, Nothing)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

End Class
