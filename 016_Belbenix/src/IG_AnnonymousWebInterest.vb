' Maintains the AnnonymousWebInterestType lookup table and lists its entries. The setters store
' quoted, quote-doubled SQL literals, which are concatenated into statement text. Each method
' creates an IG_Data with an empty-string argument, runs one statement through it, disposes it,
' and rethrows any exception.
Imports BelreNo
Imports System.Data.SqlClient
Imports System.Threading

Public Class IG_AnnonymousWebInterest

#Region " Private Variables and Constants "

    Private mint_InterestTypeID As Integer = 0
    Private mstr_InterestType As String = "''"
    Private mstr_Descr As String = "''"

#End Region

#Region " Properites"

    Public Property InterestTypeID() As Integer
        Get
            Return mint_InterestTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_InterestTypeID = Value
        End Set
    End Property

    Public Property InterestType() As String
        Get
            Return mstr_InterestType
        End Get
        Set(ByVal Value As String)
            mstr_InterestType = "'" & Replace(Value, "'", "''") & "'"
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

#Region " Public Methods"

    ''' <summary>
    ''' Sets the calling thread's culture to en-US, and it stays set after construction.
    ''' </summary>
    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    ''' <summary>
    ''' InterestTypeID is not in the column list, so the table supplies it.
    ''' </summary>
    Public Sub InsertAnnonymousWebInterestType()
        Try
            Dim db As New IG_Data("")
            Dim str As String = "Insert Into AnnonymousWebInterestType(InterestType, Descr)VALUES(" & mstr_InterestType & ", " & mstr_Descr & ")"
            db.ExecuteInsertCommand(str, Nothing, Nothing)
            db.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub UpdateAnnonymousWebInterest()
        Try
            Dim db As New IG_Data("")
            ' Rewrites both text columns on the row matching InterestTypeID; the default 0 targets
            ' ID 0.
            Dim str As String = "Update AnnonymousWebInterestType Set InterestType = " & mstr_InterestType & " , Descr = " & mstr_Descr & " Where InterestTypeID = " & mint_InterestTypeID.ToString
            db.ExecuteUpdateCommand(str, Nothing, Nothing)
            db.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub DeleteAnnonymousWebInterest()
        Try
            Dim db As New IG_Data("")
            Dim str As String = "Delete From AnnonymousWebInterestType Where InterestTypeID = " & mint_InterestTypeID.ToString
            db.ExecuteDeleteCommand(str, Nothing, Nothing)
            db.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <remarks>Created 11/05/2009</remarks>
    Public Function GetWebInterestTypes() As DataTable
        ' The columns are defined before Fill, so the result columns are matched to them by name.
        ' Rows come back sorted by InterestType ascending.
        Dim dt As New DataTable()
        Try
            Dim db As New IG_Data("")

            Dim col As New DataColumn("InterestType", GetType(String))
            Dim ID As New DataColumn("InterestTypeID", GetType(Integer))
            dt.Columns.Add(col)
            dt.Columns.Add(ID)
            Dim str As String = "Select InterestType, InterestTypeID From AnnonymousWebInterestType Order By InterestType ASC"
            Dim da As SqlClient.SqlDataAdapter = db.GetDataAdapter(str, Nothing, Nothing, CommandType.Text, Nothing)
            da.Fill(dt)
            db.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return dt
    End Function

#End Region

End Class
