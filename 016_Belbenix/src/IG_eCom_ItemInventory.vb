' Reads and adjusts an item's stock quantity in eCom_ItemInventory. Both methods work from their
' arguments rather than the object's fields. The adjustment adds to the stored quantity, and
' inserts a row for the item when none exists yet.
Imports Microsoft.VisualBasic
Imports System
Imports System.Web
Imports System.Web.Security
Imports System.XML.XPath
Imports System.Globalization
Public Class IG_eCom_ItemInventory

    Private mint_InventoryID As Integer
    Private mint_ItemID As Integer
    Private mdec_Quantity As Decimal

    Public Property InventoryID() As Integer
        Get
            Return mint_InventoryID
        End Get
        Set(ByVal value As Integer)
            mint_InventoryID = value
        End Set
    End Property
    Public Property ItemID() As Integer
        Get
            Return mint_ItemID
        End Get
        Set(ByVal value As Integer)
            mint_ItemID = value
        End Set
    End Property
    Public Property Quantity() As Decimal
        Get
            Return mdec_Quantity
        End Get
        Set(ByVal value As Decimal)
            mdec_Quantity = value
        End Set
    End Property

    Public Sub New()
        mint_InventoryID = 0
        mint_ItemID = 0
        mdec_Quantity = 0
        '---------------
        ' Set the default language for the day class 
        ' to English US
        '---------------
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
    End Sub
    ''' <summary>
    ''' Returns 0 without touching the database when ItemID is 0 or less. Otherwise it reads the
    ''' Quantity of the first matching row and converts it with CDbl.
    ''' </summary>
    Public Function GetItemInventory(ByVal ItemID As Integer) As Double
        Dim dblRetVal As Double = 0

        Try
            If ItemID > 0 Then
                Dim Data As New IG_Data("")

                dblRetVal = CDbl(Data.ExecuteScalarCommand("Select Top 1 Quantity From eCom_ItemInventory Where ItemID = " & ItemID.ToString, IG_Data.ExpectedType.NumberType, Nothing, Nothing))
                Data.Dispose()

            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return dblRetVal
    End Function
    ''' <summary>
    ''' dblQuantity is a change, not a new total: with 10 in stock, passing -3 leaves 7. When the
    ''' item has no row, a new row is inserted holding dblQuantity itself, so passing 5 starts the
    ''' stock at 5.
    ''' </summary>
    Public Sub UpdateItemInventoryQuantity(ByVal dblQuantity As Double, ByVal intItemID As Integer)
        Try
            Dim Data As New IG_Data("")

            ' Counts the item's rows first to decide between update and insert.
            If CType(Data.ExecuteScalarCommand("Select Count(*) From eCom_ItemInventory Where ItemID = " & intItemID.ToString, IG_Data.ExpectedType.NumberType, Nothing, Nothing), Integer) > 0 Then
                ' Every row for the item is adjusted, since the filter is ItemID alone. The en-US
                ' culture keeps a value like 2.5 printed with a period.
                Data.ExecuteUpdateCommand("Update eCom_ItemInventory Set Quantity = Quantity + " & dblQuantity.ToString & " Where ItemID = " & intItemID.ToString, Nothing, Nothing)
            Else
                Data.ExecuteInsertCommand("Insert Into eCom_ItemInventory(ItemID, Quantity)VALUES(" & intItemID.ToString & ", " & dblQuantity.ToString & ")", Nothing, Nothing)
            End If
            Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
