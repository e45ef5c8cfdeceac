' Holds one row of eCom_ItemType (a key, a name and a description) and writes it with hand-built
' insert and update statements. Deletion is handed to the item type manager of the imported
' BelreNo namespace. String properties keep their values pre-quoted as SQL literals. The
' constructor sets the thread culture to en-US, which also fixes the text form of the timestamps
' the write methods add.
Imports Microsoft.VisualBasic
Imports System
Imports System.Web
Imports System.Web.Security
Imports System.XML.XPath
Imports WC = BelreNo
Imports System.Globalization
Public Class IG_eComItemType
    Private mint_eComItemTypeID As Integer
    Private mstr_eComItemType As String
    Private mstr_eComItemTypeDescr As String

    Public Property eComItemTypeID() As Integer
        Get
            Return mint_eComItemTypeID
        End Get
        Set(ByVal value As Integer)
            mint_eComItemTypeID = value
        End Set
    End Property
    Public Property eComItemType() As String
        Get
            Return mstr_eComItemType
        End Get
        Set(ByVal value As String)
            ' Stores a quoted literal with inner quotes doubled, so Books 'n' Toys is kept as
            ' 'Books ''n'' Toys'. The getter returns that quoted text.
            mstr_eComItemType = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property eComItemTypeDescr() As String
        Get
            Return mstr_eComItemTypeDescr
        End Get
        Set(ByVal value As String)
            mstr_eComItemTypeDescr = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Sub New()
        mint_eComItemTypeID = 0
        mstr_eComItemType = "''"
        mstr_eComItemTypeDescr = "''"

        '---------------
        ' Set the default language for the day class 
        ' to English US
        '---------------
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
    End Sub

    Public Sub InserteComItemType()
        Try
            Dim Data As New IG_Data("")

            ' DateCreated comes from Date.Now.ToString, in the en-US month-first form, and is
            ' wrapped in quotes here. The value returned by the insert becomes eComItemTypeID.
            mint_eComItemTypeID = Data.ExecuteInsertCommand("Insert Into eCom_ItemType(ECOM_ItemType, ECOM_ItemTypeDesc, DateCreated)" _
                     & "VALUES(" & mstr_eComItemType & ", " & mstr_eComItemTypeDescr & ", '" & Date.Now.ToString & "')", Nothing, Nothing)
            Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Sub UpdateeComItemType()
        Try
            Dim Data As New IG_Data("")

            ' Also stamps DateChanged with the current time and ChangedBy with the application
            ' user name. The user name's quotes are doubled here because it does not pass through
            ' a property setter.
            Data.ExecuteUpdateCommand("Update eCom_ItemType Set ECOM_ItemType = " & mstr_eComItemType _
                                      & " , ECOM_ItemTypeDesc = " & mstr_eComItemTypeDescr _
                                      & " , DateChanged = '" & Date.Now.ToString & "'" _
                                      & " , ChangedBy = '" & Replace(WC.WC_ApplicationManager.ApplicationInstance.WC_Username, "'", "''") & "'" _
                                      & " Where ECOM_ItemTypeID = " & mint_eComItemTypeID.ToString, Nothing, Nothing)
            Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Sub DeleteeComItemType()
        Try
            ' Only eComItemTypeID is passed on; the other fields play no part in the delete.
            Dim TypeManager As New WC.WC_eCom_ItemTypeManager
            TypeManager.DeleteItemTypeByItemTypeID(mint_eComItemTypeID)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
