' Holds one adjustment type's fields and saves, updates or deletes its AdjustmentType row. It uses
' its own SqlCommand bound to one SqlConnection, both built in InitializeComponent with the
' application's connection string. String setters store SQL-quoted literals that the command
' methods splice into statement text. Each command method closes the shared connection if it is
' open, reopens it, runs one batch and closes it again in Finally. Errors come back as the
' returned message rather than as exceptions, and deleting first clears the type's promo codes
' through a separate manager.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data
Imports System.Configuration

Public Class IG_AdjustmentType
    Inherits System.ComponentModel.Component

#Region " C-Tor "

    ''' <summary>
    ''' Runs the parameterless constructor first, so the command and connection exist before the
    ''' container takes the component.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()
        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()
        'This call is required by the Component Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If

        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

#End Region

    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' String fields default to an empty SQL literal; InsertCode and UpdateCode compare m_Code
    ''' against this exact value to detect a missing code.
    ''' </summary>
    Private m_Code As String = "''"
    Private m_Descr As String = "''"
    ''' <summary>
    ''' Holds the code of the row InsertCode deletes before inserting; left at its default, that
    ''' delete targets rows whose AdjustmentType is an empty string.
    ''' </summary>
    Private m_CodeOLD As String = "''"
    Private m_AdjustmentID As Integer = 0
    Private m_GLAccountNum As String = "''"
    ''' <summary>
    ''' Already quoted, so an insert made without calling the NormalBalance setter writes 'Debit'.
    ''' </summary>
    Private m_NormalBalance As String = "'Debit'"

    Private mstr_DebitAccount As String = "''"
    Private mstr_CreditAccount As String = "''"
    Private mint_CashBasis As Integer = 0
    Private mint_AdjustmentTypeID As Integer = 0
    'AccountingPackageID was added to support NetSuite.
    Private mint_AccountingPackageID As Integer = 0
    Private mint_ReversingEntry As Integer = 0

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim objAppReader As New System.Configuration.AppSettingsReader

        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection

        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString


    End Sub

    Public Property ReversingEntry() As Integer
        Get
            Return mint_ReversingEntry
        End Get
        Set(ByVal Value As Integer)
            mint_ReversingEntry = Value
        End Set
    End Property

    'needed for NetSuite
    Public Property AccountingPackageID() As Integer
        Get
            Return mint_AccountingPackageID
        End Get
        Set(ByVal Value As Integer)
            mint_AccountingPackageID = Value
        End Set
    End Property

    Public Property AdjustmentTypeID() As Integer
        Get
            Return mint_AdjustmentTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_AdjustmentTypeID = Value
        End Set
    End Property

    Public Property Code() As String
        Get
            Return m_Code
        End Get
        Set(ByVal Value As String)
            ' Each setter wraps the value in quotes and doubles inner quotes, so Code = "A'B"
            ' stores 'A''B' and the getter returns that literal.
            m_Code = "'" & Replace(Value, "'", "''") & "'"

        End Set
    End Property

    Public Property Descr() As String
        Get
            Return m_Descr
        End Get
        Set(ByVal Value As String)
            m_Descr = "'" & Replace(Value, "'", "''") & "'"

        End Set
    End Property

    Public Property CodeOLD() As String
        Get
            Return m_CodeOLD
        End Get
        Set(ByVal Value As String)
            m_CodeOLD = "'" & Replace(Value, "'", "''") & "'"

        End Set
    End Property

    Public Property GLAccountNum() As String
        Get
            Return m_GLAccountNum
        End Get
        Set(ByVal Value As String)
            m_GLAccountNum = "'" & Replace(Value, "'", "''") & "'"

        End Set
    End Property

    Public Property NormalBalance() As String
        Get
            Return m_NormalBalance
        End Get
        Set(ByVal Value As String)
            m_NormalBalance = "'" & Replace(Value, "'", "''") & "'"

        End Set
    End Property

    Public Property AdjustmentID() As Integer
        Get
            Return m_AdjustmentID
        End Get
        Set(ByVal Value As Integer)
            m_AdjustmentID = Value

        End Set
    End Property

    Public Property DebitAccount() As String
        Get
            Return mstr_DebitAccount
        End Get
        Set(ByVal Value As String)
            mstr_DebitAccount = "'" & Replace(Value, "'", "''") & "'"

        End Set
    End Property

    Public Property CreditAccount() As String
        Get
            Return mstr_CreditAccount
        End Get
        Set(ByVal Value As String)
            mstr_CreditAccount = "'" & Replace(Value, "'", "''") & "'"

        End Set

    End Property


    Public Property CashBasis() As Integer
        Get
            Return mint_CashBasis
        End Get
        Set(ByVal Value As Integer)
            mint_CashBasis = Value
        End Set
    End Property

    Public Function InsertCode() As String

        Try

            Dim strInsertString As String
            ' An unset or empty Code leaves the default literal, so the method returns this
            ' message without touching the database; Finally still runs and closes a connection
            ' that was never opened.
            If m_Code = "''" Then
                Return "Please have a valid code to insert"
            End If

            'added CashBasis, AccountingPackageID and ReversingEntry
            Dim strDeleteString As String = " Delete From AdjustmentType Where AdjustmentType = " & m_CodeOLD.ToString
            ' DateCreated and DateChanged both get the full Now.ToString text, formatted by the
            ' thread culture that InitializeComponent set to en-US.
            strInsertString = " Insert Into AdjustmentType(AdjustmentType, Descr,  GLAccountNum, NormalBalance, DateCreated, DateChanged, DebitAccount, CreditAccount, CashBasis, AccountingPackageID, ReversingEntry )" & _
                            "Values(" & m_Code & ", " & _
                                        m_Descr & ", " & _
                                        m_GLAccountNum & ", " & _
                                        m_NormalBalance & ", " & _
                                        "'" & Now.ToString & "', " & _
                                        "'" & Now.ToString & "', " & _
                                        mstr_DebitAccount & ", " & mstr_CreditAccount & ", " & mint_CashBasis.ToString & ", " & mint_AccountingPackageID.ToString & ", " & mint_ReversingEntry.ToString & ")"


            ' Delete and insert go out as one batch, so saving under a changed code replaces the
            ' row keyed by CodeOLD instead of adding a second one. If the delete matches nothing,
            ' the insert still runs.
            SqlCommand1.CommandText = strDeleteString & strInsertString

            ' The connection is a field reused across calls, and Open throws on a connection that
            ' is already open, so it is closed first.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            Return "Adjustment Type Saved"

        Catch Exp As Exception
            ' The exception becomes the returned text, so to the caller a failure looks like any
            ' other message string.
            Return Exp.Message
        Finally
            SqlConnection1.Close()
        End Try

    End Function

    Public Function UpdateCode() As String


        Try

            Dim strUpdateString As String
            ' Same guard as InsertCode, returning the same message text.
            If m_Code = "''" Then
                Return "Please have a valid code to insert"
            End If
            'added DebitAccount, CreditAccount, CashBasis, AccountingPackageID and ReversingEntry
            strUpdateString = " Update AdjustmentType SET AdjustmentType = " & m_Code & "," & _
                                    " Descr = " & m_Descr & "," & _
                                    "  GLAccountNum = " & m_GLAccountNum & "," & _
                                    " NormalBalance = " & m_NormalBalance & "," & _
                                    " DateCreated = '" & Now.ToShortDateString & "'," & _
                                    " DateChanged = '" & Now.ToShortDateString & "'," & _
                                    " DebitAccount = " & mstr_DebitAccount & "," & _
                                    " CreditAccount = " & mstr_CreditAccount & "," & _
                                    " CashBasis = " & mint_CashBasis.ToString & "," & _
                                    " AccountingPackageID = " & mint_AccountingPackageID.ToString & "," & _
                                    " ReversingEntry = " & mint_ReversingEntry.ToString & " WHERE AdjustmentTypeID = " & mint_AdjustmentTypeID.ToString

            ' The row is chosen by AdjustmentTypeID, not by CodeOLD. Both DateCreated and
            ' DateChanged are set to today's short date, so no time part is written and the
            ' earlier creation date is replaced.
            SqlCommand1.CommandText = strUpdateString

            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Adjustment Type Saved"

        Catch Exp As Exception
            Return Exp.Message
        Finally
            SqlConnection1.Close()
        End Try


    End Function

    Public Function DeleteCode() As String
        Try
            Dim strDeleteString As String

            'clear out the promo codes of this adjustment type
            Dim db As New BelreNo.WC_AdjustmentTypePromoCodeManager
            ' Promo codes linked to this type are deleted one by one through the manager, outside
            ' SqlConnection1, before the type row itself. If any of these deletes throws, the
            ' catch returns its message and the type row is left in place.
            Dim lst As List(Of WelviNo.WC_AdjustmentTypePromoCode) = db.GetAdjustmentTypePromoCodesByAdjustmentTypeID(mint_AdjustmentTypeID)
            lst.ForEach(Sub(objAdjustmentTypePromoCode)
                            db.Delete(objAdjustmentTypePromoCode)
                        End Sub)

            ' The row is keyed by AdjustmentTypeID, which must be set; the promo-code lookup above
            ' used the same ID.
            strDeleteString = " Delete From AdjustmentType Where AdjustmentTypeID = " & mint_AdjustmentTypeID.ToString

            SqlCommand1.CommandText = strDeleteString

            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Adjustment Type Deleted"

        Catch Exp As Exception
            Return Exp.Message
        Finally
            SqlConnection1.Close()
        End Try

    End Function



End Class
