' Records which ad unit types an agreement makes available, as rows in AdUnitTypeAvailability that
' pair an AgreementID with an AdUnitTypeID. Insert adds one pair taken from the two ID properties.
' Delete removes many pairs at once for the current AgreementID. Both methods open their own
' IG_Data, run one statement and dispose it, and failures propagate as exceptions.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Public Class IG_AdUnitTypeAvailability

    Private mint_AdUnitTypeAvailablityID As Integer = 0
    Private mint_AgreementID As Integer = 0
    Private mint_AdUnitTypeID As Integer = 0

    Public Property AdUnitTypeAvailablityID() As Integer
        Get
            Return mint_AdUnitTypeAvailablityID
        End Get
        Set(ByVal Value As Integer)
            mint_AdUnitTypeAvailablityID = Value
        End Set
    End Property

    Public Property AgreementID() As Integer
        Get
            Return mint_AgreementID
        End Get
        Set(ByVal Value As Integer)
            mint_AgreementID = Value
        End Set
    End Property

    Public Property AdUnitTypeID() As Integer
        Get
            Return mint_AdUnitTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_AdUnitTypeID = Value
        End Set
    End Property

    Public Sub New()

        MyBase.New()

        ' Set the default culture
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

    End Sub

    Public Sub InsertAdUnitTypeAvailablity()

        Try
            Dim IDA As New IG_Data("")

            ' Both IDs come from the properties, so AgreementID and AdUnitTypeID must be set
            ' before the call; the row's own ID is left for the table to supply.
            Dim strInsertString As String = " Insert Into AdUnitTypeAvailability(AgreementID, AdUnitTypeID)" & _
                                            "Values(" & mint_AgreementID.ToString & ", " & mint_AdUnitTypeID.ToString & ")"

            IDA.ExecuteInsertCommand(strInsertString, Nothing, Nothing)
            IDA.Dispose()


        Catch Exp As Exception
            Throw Exp

        End Try

    End Sub

    Public Sub DeleteAdUnitTypeAvailablities(ByVal ary As ArrayList)

        Try
            Dim IDA As New IG_Data("")
            ' IG_Data turns the list into the text of the IN list. The AgreementID condition
            ' limits removal to this agreement, so the same ad unit types stay linked to other
            ' agreements.
            Dim strDeleteString As String = " Delete From AdUnitTypeAvailability Where AdUnitTypeID IN (" & IDA.ConvertArraylistToCommaSeperatedString(ary) & ") And AgreementID = " & mint_AgreementID.ToString

            IDA.ExecuteUpdateCommand(strDeleteString, Nothing, Nothing)
            IDA.Dispose()

        Catch Exp As Exception
            Throw Exp
        End Try

    End Sub

End Class
