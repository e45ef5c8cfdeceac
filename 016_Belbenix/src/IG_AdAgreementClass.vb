' Holds one AdAgreementClass row (ID, class code and description) and saves it with literal SQL
' run through a new IG_Data object per call. Class and Descr are stored already quoted with single
' quotes doubled, so they go into the statements directly. Insert stores the value returned by
' ExecuteInsertCommand in ClassID, so a later update or delete on the same object targets the new
' row, while on a new object they target ClassID 0.
Imports System.Data.SqlClient
Imports BelreNo.WC_Globals
Public Class IG_AdAgreementClass

#Region "Properties"
    Private mint_ClassID As Integer = 0
    Private mstr_Class As String = "''"
    Private mstr_Descr As String = "''"

    Public Property ClassID() As Integer
        Get
            Return mint_ClassID
        End Get
        Set(ByVal Value As Integer)
           mint_ClassID = Value
        End Set
    End Property
    ''' <summary>
    ''' The brackets are needed because Class is a Visual Basic keyword.
    ''' </summary>
    Public Property [Class]() As String
        Get
            Return mstr_Class
        End Get
        Set(ByVal Value As String)
            mstr_Class = "'" & Replace(Value, "'", "''") & "'"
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

#End Region

    Public Sub New()

        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

    End Sub

    Public Sub InsertAdAgreementClass()
        Try
            'Object declarations
            Dim DataObject As New IG_Data("")
            Dim InsertStatement As String
            InsertStatement = "Insert Into AdAgreementClass(Class, Descr)VALUES(" _
            & mstr_Class & ", " _
            & mstr_Descr & ")"
            ' ClassID takes the value returned by ExecuteInsertCommand, and UpdateAdAgreementClass
            ' and DeleteAdAgreementClass depend on it.
            mint_ClassID = DataObject.ExecuteInsertCommand(InsertStatement, Nothing, Nothing)
            DataObject.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub UpdateAdAgreementClass()
        Try
            'Object declarations
            Dim DataObject As New IG_Data("")
            Dim UpdateStatement As String
            ' Both text columns are always overwritten, so a property left unset writes an empty
            ' string over the stored value.
            UpdateStatement = "Update AdAgreementClass " _
            & "Set Class = " & mstr_Class _
            & " , Descr = " & mstr_Descr _
            & " Where ClassID = " & mint_ClassID.ToString()
            DataObject.ExecuteUpdateCommand(UpdateStatement, Nothing, Nothing)
            DataObject.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub DeleteAdAgreementClass()
        Try
            'Object declarations
            Dim DataObject As New IG_Data("")
            Dim DeleteStatement As String
            DeleteStatement = "Delete From AdAgreementClass " _
            & "Where ClassID = " & mint_ClassID.ToString()
            DataObject.ExecuteDeleteCommand(DeleteStatement, Nothing, Nothing)
            DataObject.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
