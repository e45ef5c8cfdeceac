' Holds one row of eCOM_ShippingType (a key, a name, a description and an ItemNum integer) and
' inserts, updates or deletes it by concatenating its fields into SQL text. Text properties store
' pre-quoted SQL literals and integers are printed with ToString. The constructor sets the thread
' culture to en-US. The key returned by the insert is kept, so later update and delete calls on
' the same object act on the same row.
Imports Microsoft.VisualBasic
Imports System
Imports System.Web
Imports System.Web.Security
Imports System.XML.XPath
Imports System.Globalization
Public Class IG_eComShippingType
    Private mint_ShippingTypeID As Integer
    Private mstr_ShippingType As String
    Private mstr_Descr As String
    ''' <summary>
    ''' ItemNum is written as a bare number in both the insert and the update.
    ''' </summary>
    Private mint_ItemNum As Integer
    Public Property ShippingTypeID() As Integer
        Get
            Return mint_ShippingTypeID
        End Get
        Set(ByVal value As Integer)
            mint_ShippingTypeID = value
        End Set
    End Property
    Public Property ShippingType() As String
        Get
            Return mstr_ShippingType
        End Get
        Set(ByVal value As String)
            ' Stores a quoted literal with inner quotes doubled, so Next-day's becomes
            ' 'Next-day''s'. The getter returns it quoted.
            mstr_ShippingType = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal value As String)
            mstr_Descr = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property ItemNum() As Integer
        Get
            Return mint_ItemNum
        End Get
        Set(ByVal value As Integer)
            mint_ItemNum = value
        End Set
    End Property

    Public Sub New()
        mint_ShippingTypeID = 0
        mstr_ShippingType = "''"
        mstr_Descr = "''"
        mint_ItemNum = 0
        '---------------
        ' Set the default language for the day class 
        ' to English US
        '---------------
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
    End Sub

    Public Sub InserteCOM_ShippingType()
        Try
            Dim Data As New IG_Data("")
            ' The key from ExecuteInsertCommand replaces ShippingTypeID, overwriting any value set
            ' before the call.
            mint_ShippingTypeID = Data.ExecuteInsertCommand("Insert Into eCOM_ShippingType(ShippingType, " _
                                                                      & "Descr, ItemNum)" _
                                                            & "VALUES(" & mstr_ShippingType & ", " _
                                                            & mstr_Descr & ", " & mint_ItemNum.ToString & ")", Nothing, Nothing)

            Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Sub UpdateeCOM_ShippingType()
        Try
            Dim Data As New IG_Data("")
            ' All three columns are rewritten from the fields, and a text field that was never set
            ' writes ''.
            Data.ExecuteUpdateCommand("Update eCOM_ShippingType Set ShippingType = " & mstr_ShippingType _
                                      & " , Descr = " & mstr_Descr _
                                      & ", ItemNum = " & mint_ItemNum.ToString _
                                      & " Where ShippingTypeID = " & mint_ShippingTypeID.ToString, Nothing, Nothing)
            Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Sub DeleteeCOM_ShippingType()
        Try
            Dim Data As New IG_Data("")
            ' Removes the row whose ShippingTypeID matches the field, so the key must be set or
            ' come from an insert first.
            Data.ExecuteUpdateCommand("Delete From eCOM_ShippingType Where ShippingTypeID = " & mint_ShippingTypeID.ToString, Nothing, Nothing)
            Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
