' Carries one invoice line item's identifiers and its adjusted amount, paid and due values, and
' derives a display description and a paid or open status from them. The three read-only
' properties are computed on each read from the settable ones and store nothing, so they always
' reflect the current values. Fields start at 0, empty text and the day of construction, which
' keeps the string trims from meeting Nothing unless a caller assigns it.
Imports WelviNo.WC_Billing
Imports System
Imports System.ComponentModel
Imports System.Windows.Controls
Imports System.Windows
Imports System.Security.Cryptography
Imports System.Runtime.CompilerServices
Imports Newtonsoft.Json


Public Class WC_LineItemSummary
    'Summary Class
    'the lineitem information used to post to accounting, 
    'with adjustments applied

    'private
    Private _LineItemId As Integer = 0
    Private _InvoiceNum As Integer = 0
    ''' <summary>
    ''' Evaluated when the object is built, so an instance kept past midnight keeps the earlier day.
    ''' </summary>
    Private _ApplyDate As Date = Date.Today
    Private _ItemNum As Integer = 0
    Private _ItemName As String = ""
    Private _Descr As String = ""
    Private _AdjustedLineItemAmount As Double = 0
    Private _AdjustedAmountPaid As Double = 0
    Private _AdjustedAmountDue As Double = 0
    'public
    Public Property LineItemId() As Integer
        Get
            Return _LineItemId
        End Get
        Set(ByVal value As Integer)
            _LineItemId = value
        End Set
    End Property
    Public Property InvoiceNum() As Integer
        Get
            Return _InvoiceNum
        End Get
        Set(ByVal value As Integer)
            _InvoiceNum = value
        End Set
    End Property
    Public Property ApplyDate() As Date
        Get
            Return _ApplyDate
        End Get
        Set(ByVal value As Date)
            _ApplyDate = value
        End Set
    End Property
    Public Property ItemNum() As Integer
        Get
            Return _ItemNum
        End Get
        Set(ByVal value As Integer)
            _ItemNum = value
        End Set
    End Property
    Public Property ItemName() As String
        Get
            Return _ItemName
        End Get
        Set(ByVal value As String)
            _ItemName = value
        End Set
    End Property
    Public Property Descr() As String
        Get
            Return _Descr
        End Get
        Set(ByVal value As String)
            _Descr = value
        End Set
    End Property
    Public Property AdjustedLineItemAmount() As Double
        Get
            Return _AdjustedLineItemAmount
        End Get
        Set(ByVal value As Double)
            _AdjustedLineItemAmount = value
        End Set
    End Property
    Public Property AdjustedAmountPaid() As Double
        Get
            Return _AdjustedAmountPaid
        End Get
        Set(ByVal value As Double)
            _AdjustedAmountPaid = value
        End Set
    End Property
    Public Property AdjustedAmountDue() As Double
        Get
            Return _AdjustedAmountDue
        End Get
        Set(ByVal value As Double)
            _AdjustedAmountDue = value
        End Set
    End Property
    Public ReadOnly Property DisplayDescr() As String
        Get
            ' Blank or whitespace-only Descr falls back to ItemName: Descr "  Setup fee " gives
            ' "Setup fee", while Descr "   " with ItemName "Dues" gives "Dues".
            If Descr.Trim <> "" Then
                Return Descr.Trim
            Else
                Return ItemName.Trim
            End If

        End Get
    End Property
    Public ReadOnly Property IsPaid() As Double
        Get
            ' Only AdjustedAmountDue decides: 0.01 due is open, while 0 or a negative credit
            ' counts as paid. Because the property is Double, True comes back as -1 and False as
            ' 0.
            If AdjustedAmountDue > 0 Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property
    Public ReadOnly Property IsOpen() As Double
        Get
            ' Not turns IsPaid's -1 into 0 and its 0 into -1, so an open item gives -1 and a paid
            ' one gives 0.
            Return Not (IsPaid)
        End Get
    End Property

End Class
