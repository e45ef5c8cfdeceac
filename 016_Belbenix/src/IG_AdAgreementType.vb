' Holds one AdAgreementType row and writes it with literal SQL run through a new IG_Data object
' per call. The AgreementType and Descr setters wrap text in quotes and double embedded quotes,
' e.g. Print's becomes 'Print''s', so the statements can use the fields as they are. Inserting
' saves the value returned by ExecuteInsertCommand in AgreementTypeID, so call insert before
' update or delete on a new object, or set AgreementTypeID yourself.
Imports System.Data.SqlClient
Imports BelreNo.WC_Globals
Public Class IG_AdAgreementType

#Region "Properties"
    Private mint_AgreementTypeID As Integer = 0
    Private mstr_AgreementType As String = "''"
    Private mstr_Descr As String = "''"

    Public Property AgreementTypeID() As Integer
        Get
            Return mint_AgreementTypeID
        End Get
        Set(ByVal Value As Integer)
           mint_AgreementTypeID = Value
        End Set
    End Property
    Public Property AgreementType() As String
        Get
            Return mstr_AgreementType
        End Get
        Set(ByVal Value As String)
            mstr_AgreementType = "'" & Replace(Value, "'", "''") & "'"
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

    Public Sub InsertAdAgreementType()
        Try
            'Object declarations
            Dim DataObject As New IG_Data("")
            Dim InsertStatement As String
            InsertStatement = "Insert Into AdAgreementType(AgreementType, Descr)VALUES(" _
            & mstr_AgreementType & ", " _
            & mstr_Descr & ")"
            ' Storing this ID is what lets a later update or delete on the same object reach the
            ' row just inserted.
            mint_AgreementTypeID = DataObject.ExecuteInsertCommand(InsertStatement, Nothing, Nothing)
            DataObject.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub UpdateAdAgreementType()
        Try
            'Object declarations
            Dim DataObject As New IG_Data("")
            Dim UpdateStatement As String
            ' Every column is rewritten from the current fields, so unset text properties save
            ' empty strings.
            UpdateStatement = "Update AdAgreementType " _
            & "Set AgreementType = " & mstr_AgreementType _
            & " , Descr = " & mstr_Descr _
            & " Where AgreementTypeID = " & mint_AgreementTypeID.ToString()
            DataObject.ExecuteUpdateCommand(UpdateStatement, Nothing, Nothing)
            DataObject.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub DeleteAdAgreementType()
        Try
            'Object declarations
            Dim DataObject As New IG_Data("")
            Dim DeleteStatement As String
            ' With AgreementTypeID still 0, only a row whose ID is 0 would be deleted.
            DeleteStatement = "Delete From AdAgreementType " _
            & "Where AgreementTypeID = " & mint_AgreementTypeID.ToString()
            DataObject.ExecuteDeleteCommand(DeleteStatement, Nothing, Nothing)
            DataObject.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
