' Links an order detail row to a line item by holding two integer IDs under its own ID, all marked
' WC_DataStructure(True) and defaulting to 0. Each setter stores the value and then raises a
' notification naming the property, so listeners bound to the object see every assignment, even a
' repeated one.
Imports System.ComponentModel

Public Class WC_OrderDetailLineItemMapping
    Inherits WC_DataStructureBase

    Dim mint_ID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ID As Integer
        Get
            Return mint_ID
        End Get
        Set(value As Integer)
            mint_ID = value
            OnPropertyChanged(New PropertyChangedEventArgs("ID"))
        End Set
    End Property

    Dim mint_OrderDetailsID As Integer = 0
    <WC_DataStructure(True)>
    Public Property OrderDetailsID As Integer
        Get
            Return mint_OrderDetailsID
        End Get
        Set(value As Integer)
            mint_OrderDetailsID = value
            OnPropertyChanged(New PropertyChangedEventArgs("OrderDetailsID"))
        End Set
    End Property

    Dim mint_LineItemID As Integer = 0
    <WC_DataStructure(True)>
    Public Property LineItemID As Integer
        Get
            Return mint_LineItemID
        End Get
        Set(value As Integer)
            mint_LineItemID = value
            OnPropertyChanged(New PropertyChangedEventArgs("LineItemID"))
        End Set
    End Property


End Class
