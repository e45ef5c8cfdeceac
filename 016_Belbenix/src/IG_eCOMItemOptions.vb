' Holds one item-option row and writes it to eCom_ItemOptions as SQL text built by concatenation.
' The string properties store their values already wrapped in single quotes with inner quotes
' doubled, so getters return SQL literals and the statements paste the fields in directly. Numbers
' go in through ToString, which depends on the en-US culture the constructor forces on the thread
' so decimals use a point. Each method creates its own IG_Data, runs one command and disposes it.
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Threading

Public Class IG_eComItemOptions
    Private mint_OptionID As Integer
    Private mint_ItemID As Integer
    Private mstr_Title As String
    Private mstr_Descr As String
    Private mdbl_AddToPrice As Double
    Private mdbl_AddToShippingUnits As Double
    Private mdbl_AddToShippingPrice As Double
    Private mint_SortOrder As Integer
    Private mint_ItemOptionTypeID As Integer

    Public Property OptionID() As Integer
        Get
            Return mint_OptionID
        End Get
        Set(ByVal Value As Integer)
            mint_OptionID = Value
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
    Public Property Title() As String
        Get
            Return mstr_Title
        End Get
        Set(ByVal Value As String)
            ' Stores a ready SQL literal: O'Neil is kept as 'O''Neil', quotes included, and that
            ' is also what the getter gives back.
            mstr_Title = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal Value As String)
            mstr_Descr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property AddToPrice() As Double
        Get
            Return mdbl_AddToPrice
        End Get
        Set(ByVal Value As Double)
            mdbl_AddToPrice = Value
        End Set
    End Property
    Public Property AddToShippingUnits() As Double
        Get
            Return mdbl_AddToShippingUnits
        End Get
        Set(ByVal Value As Double)
            mdbl_AddToShippingUnits = Value
        End Set
    End Property
    Public Property AddToShippingPrice() As Double
        Get
            Return mdbl_AddToShippingPrice
        End Get
        Set(ByVal Value As Double)
            mdbl_AddToShippingPrice = Value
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
    Public Property ItemOptionTypeID() As Integer
        Get
            Return mint_ItemOptionTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_ItemOptionTypeID = Value
        End Set
    End Property


    Public Sub New()
        mint_OptionID = 0
        mint_ItemID = 0
        ' Two single quotes form an empty SQL string, so an unset title or description still
        ' yields a valid statement.
        mstr_Title = "''"
        mstr_Descr = "''"
        mdbl_AddToPrice = 0.00
        mdbl_AddToShippingUnits = 0.00
        mdbl_AddToShippingPrice = 0.00
        mint_SortOrder = 0
        mint_ItemOptionTypeID = 0

        ' Affects the whole calling thread, not just this object; it makes the Double values print
        ' as 1.5 rather than 1,5 in the SQL.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
    End Sub

    ''' <summary>
    ''' The value returned by ExecuteInsertCommand is discarded, so OptionID keeps whatever it held
    ''' and must be set before Update or Delete is used on a new row.
    ''' </summary>
    Public Sub InserteCom_ItemOptions()

        Try
            Dim objData As New IG_Data("")
            ' The closing parenthesis of the column list lets VALUES follow with no space and
            ' still parse.
            objData.ExecuteInsertCommand("Insert Into eCom_ItemOptions(ItemID, Title, Descr, AddToPrice, AddToShippingUnits, AddToShippingPrice, SortOrder, ItemOptionTypeID)" & _
                   "VALUES(" & mint_ItemID.ToString & ", " & mstr_Title & ", " & mstr_Descr & ", " & mdbl_AddToPrice.ToString & ", " & mdbl_AddToShippingUnits.ToString & ", " & mdbl_AddToShippingPrice.ToString & ", " & mint_SortOrder.ToString & ", " & mint_ItemOptionTypeID.ToString & ")", Nothing, Nothing)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' Rewrites every column of the row whose OptionID matches the field; with the default of 0,
    ''' only a row with that ID would change.
    ''' </summary>
    Public Sub UpdateeCom_ItemOptions()

        Try
            Dim objData As New IG_Data("")
            objData.ExecuteUpdateCommand("Update eCom_ItemOptions Set ItemID = " & mint_ItemID.ToString & " , Title = " & mstr_Title & " , Descr = " & mstr_Descr & " , AddToPrice = " & mdbl_AddToPrice.ToString & " , AddToShippingUnits = " & mdbl_AddToShippingUnits.ToString & " , AddToShippingPrice = " & mdbl_AddToShippingPrice.ToString & ", SortOrder = " & mint_SortOrder.ToString & ", ItemOptionTypeID = " & mint_ItemOptionTypeID.ToString & " Where OptionID = " & mint_OptionID.ToString, Nothing, Nothing)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    Public Sub DeleteeCom_ItemOptions()

        Try
            Dim objData As New IG_Data("")
            ' The DELETE runs through ExecuteUpdateCommand; the statement text, not the method
            ' name, decides what happens.
            objData.ExecuteUpdateCommand("Delete From eCom_ItemOptions Where OptionID = " & mint_OptionID.ToString, Nothing, Nothing)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub
End Class
