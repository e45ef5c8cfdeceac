' Holds one row of the ECom_ItemShippingTypes table and writes it back with insert, update and
' delete statements. The row links an item ID to a shipping type ID and carries unit, fixed and
' variable amounts plus formula and label text. String properties keep their value already wrapped
' as a SQL literal, and each write method pastes the fields straight into the statement text. The
' constructor sets the current thread's culture to en-US, so decimals print with a period inside
' those statements. Insert keeps the value returned by ExecuteInsertCommand as ItemShippingTypeID,
' which update and delete then use in their Where clause.
Imports Microsoft.VisualBasic
Imports System
Imports System.Web
Imports System.Web.Security
Imports System.XML.XPath
Imports System.Globalization

''' <summary>
''' ItemShippingTypeID is the key the update and delete methods filter on. It is 0 until it is set
''' by hand or by an insert.
''' </summary>
Public Class IG_eComItemShippingTypes

    Private mint_ItemShippingTypeID As Integer
    Private mint_ItemID As Integer
    Private mint_ShippingTypeID As Integer
    Private mdec_ShippingUnits As Decimal
    Private mdec_FixedAmount As Decimal
    Private mstr_Formula As String
    Private mdec_VariableAmount As Decimal
    Private mstr_ShippingUnitLabel As String

    Public Property ItemShippingTypeID() As Integer
        Get
            Return mint_ItemShippingTypeID
        End Get
        Set(ByVal value As Integer)
            mint_ItemShippingTypeID = value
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
    Public Property ShippingTypeID() As Integer
        Get
            Return mint_ShippingTypeID
        End Get
        Set(ByVal value As Integer)
            mint_ShippingTypeID = value
        End Set
    End Property
    Public Property ShippingUnits() As Decimal
        Get
            Return mdec_ShippingUnits
        End Get
        Set(ByVal value As Decimal)
            mdec_ShippingUnits = value
        End Set
    End Property
    Public Property FixedAmount() As Decimal
        Get
            Return mdec_FixedAmount
        End Get
        Set(ByVal value As Decimal)
            mdec_FixedAmount = value
        End Set
    End Property
    Public Property Formula() As String
        Get
            Return mstr_Formula
        End Get
        Set(ByVal value As String)
            ' Stores the text as a ready SQL literal: the outer quotes are added and each inner
            ' quote is doubled, so O'Brien becomes 'O''Brien'. The getter returns that quoted
            ' form, so passing it back into the setter quotes it again. A Nothing value makes
            ' Replace return Nothing, and the result is ''.
            mstr_Formula = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property VariableAmount() As Decimal
        Get
            Return mdec_VariableAmount
        End Get
        Set(ByVal value As Decimal)
            mdec_VariableAmount = value
        End Set
    End Property

    Public Property ShippingUnitLabel() As String
        Get
            Return mstr_ShippingUnitLabel
        End Get
        Set(ByVal value As String)
            ' This setter wraps the text the same way as Formula, so it must be given raw text,
            ' not text that is already quoted.
            mstr_ShippingUnitLabel = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Numbers start at 0 and both strings at '', the empty SQL literal. An insert made without
    ''' setting them therefore still has a value in every position.
    ''' </summary>
    Public Sub New()
        mint_ItemShippingTypeID = 0
        mint_ItemID = 0
        mint_ShippingTypeID = 0
        mdec_ShippingUnits = 0
        mdec_FixedAmount = 0
        mstr_Formula = "''"
        mdec_VariableAmount = 0
        mstr_ShippingUnitLabel = "''"

        '---------------
        ' Set the default language for the day class 
        ' to English US
        '---------------
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
    End Sub

    Public Sub InsertECom_ItemShippingTypes()
        Try
            Dim Data As New IG_Data("")

            ' The column list and the value list must stay in the same order. The values are
            ' separated only by commas, so a decimal printed as 1,5 under another culture would
            ' add an extra value. The result of ExecuteInsertCommand becomes ItemShippingTypeID.
            mint_ItemShippingTypeID = Data.ExecuteInsertCommand("Insert Into ECom_ItemShippingTypes(ItemID, ShippingTypeID, " _
                                                                                & "ShippingUnits, FixedAmount, Formula, VariableAmount, ShippingUnitLabel)" _
                                                            & "VALUES(" & mint_ItemID.ToString & ", " & mint_ShippingTypeID.ToString & ", " _
                                                            & mdec_ShippingUnits.ToString & ", " & mdec_fixedAmount.ToString & ", " _
                                                            & mstr_Formula & ", " & mdec_VariableAmount.ToString & ", " & mstr_ShippingUnitLabel & ")", Nothing, Nothing)
            Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Sub UpdateECom_ItemShippingTypes()
        Try
            Dim Data As New IG_Data("")

            ' Overwrites every column of the row whose ItemShippingTypeID equals the field. With
            ' the default 0 it targets only a row keyed 0.
            Data.ExecuteUpdateCommand("Update ECom_ItemShippingTypes Set ItemID = " & mint_ItemID.ToString _
                                      & " , ShippingTypeID = " & mint_ShippingTypeID.ToString _
                                      & " , ShippingUnits = " & mdec_ShippingUnits.ToString _
                                      & " , FixedAmount = " & mdec_FixedAmount.ToString _
                                      & " , Formula = " & mstr_Formula _
                                      & ", VariableAmount = " & mdec_VariableAmount.ToString _
                                      & ", ShippingUnitLabel = " & mstr_ShippingUnitLabel _
                                      & " Where ItemShippingTypeID = " & mint_ItemShippingTypeID.ToString, Nothing, Nothing)
            Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Sub DeleteECom_ItemShippingTypes()
        Try
            Dim Data As New IG_Data("")

            ' Removes only the row matching ItemShippingTypeID, so that key must be set first.
            Data.ExecuteUpdateCommand("Delete From ECom_ItemShippingTypes Where ItemShippingTypeID = " & mint_ItemShippingTypeID.ToString, Nothing, Nothing)
            Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
