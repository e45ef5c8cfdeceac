' Holds one pledge campaign's values and writes them to the PledgeCampaign table through a single
' SqlConnection/SqlCommand pair built in InitializeComponent. Callers set the properties first,
' then call InsertPledgeCampaign, UpdatePledgeCampaign or DeletePledgeCampaign. Each of these
' concatenates the stored values into SQL text, opens the connection, runs the statement and
' closes it again. String properties keep their values already quoted as SQL literals, so the
' command methods paste them in unchanged, while integer and decimal fields go through ToString.
' Each command method reports its outcome as a returned message string rather than by throwing.
Imports System.Data.SqlClient
Public Class IG_PledgeCampaign
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Registers the component with a designer container, so disposing the container also disposes
    ''' this instance.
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
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

#End Region

    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim resources As New System.Configuration.AppSettingsReader
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        '
        ' SqlCommand1
        '
        Me.SqlCommand1.Connection = SqlConnection1
        '
    End Sub

    ''' <summary>
    ''' Integer fields default to 0 until set, so an update or delete run with no PledgeCampaignID
    ''' set targets ID 0.
    ''' </summary>
    Dim mint_PledgeCampaignID, mint_PledgeCampaignTypeID, mint_CampaignYear As Integer
    Public Property PledgeCampaignID() As Integer
        Get
            Return mint_PledgeCampaignID
        End Get
        Set(ByVal Value As Integer)
            mint_PledgeCampaignID = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the value as a ready SQL string literal; the default of two single quotes is an empty
    ''' literal, so unset text columns are written as empty strings.
    ''' </summary>
    Dim mstr_CampaignName As String = "''"
    Public Property CampaignName() As String
        Get
            Return mstr_CampaignName
        End Get
        Set(ByVal Value As String)
            ' Wraps the value in quotes and doubles embedded quotes, e.g. Spring's Drive becomes
            ' 'Spring''s Drive'; the getter returns this quoted form, so reading it and setting it
            ' back quotes it a second time.
            mstr_CampaignName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property PledgeCampaignTypeID() As Integer
        Get
            Return mint_PledgeCampaignTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_PledgeCampaignTypeID = Value
        End Set
    End Property

    Dim mstr_Descr As String = "''"
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal Value As String)
            mstr_Descr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Dim mstr_StartDate As String = "''"
    Public Property StartDate() As String
        Get
            Return mstr_StartDate
        End Get
        Set(ByVal Value As String)
            ' Dates are kept as quoted text, so they reach SQL Server exactly as the caller wrote
            ' them, with no date formatting applied here.
            mstr_StartDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Dim mstr_EndDate As String = "''"
    Public Property EndDate() As String
        Get
            Return mstr_EndDate
        End Get
        Set(ByVal Value As String)
            mstr_EndDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Goal is formatted by Decimal.ToString under the en-US culture set in InitializeComponent, so
    ''' 1500.5 is written with a period separator as 1500.5.
    ''' </summary>
    Dim mdec_Goal As Decimal = 0.00
    Public Property Goal() As Decimal
        Get
            Return mdec_Goal
        End Get
        Set(ByVal Value As Decimal)
            mdec_Goal = Value
        End Set
    End Property

    Dim mstr_ChangedBy As String = "''"
    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal Value As String)
            mstr_ChangedBy = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Dim mstr_DateCreated As String = "''"
    Public Property DateCreated() As String
        Get
            Return mstr_DateCreated
        End Get
        Set(ByVal Value As String)
            mstr_DateCreated = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Dim mstr_DateChanged As String = "''"
    Public Property DateChanged() As String
        Get
            Return mstr_DateChanged
        End Get
        Set(ByVal Value As String)
            mstr_DateChanged = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property CampaignYear() As Integer
        Get
            Return mint_CampaignYear
        End Get
        Set(ByVal Value As Integer)
            mint_CampaignYear = Value
        End Set
    End Property

    ''' <summary>
    ''' The VALUES order must match the column list, from CampaignName through CampaignYear;
    ''' PledgeCampaignID is not inserted, and no generated ID is read back into the component.
    ''' </summary>
    Public Function InsertPledgeCampaign() As String
        Try
            SqlCommand1.CommandText = "Insert Into PledgeCampaign(CampaignName, PledgeCampaignTypeID, Descr, StartDate, EndDate, Goal, ChangedBy, " & _
            "DateCreated, DateChanged, CampaignYear)" & _
            "VALUES(" & mstr_CampaignName & ", " & mint_PledgeCampaignTypeID.ToString & ", " & mstr_Descr & ", " & mstr_StartDate & ", " & _
            mstr_EndDate & ", " & mdec_Goal.ToString & ", " & mstr_ChangedBy & ", " & mstr_DateCreated & ", " & mstr_DateChanged & ", " & mint_CampaignYear.ToString & ")"

            ' The connection stays open only for this one statement; the Finally block closes it
            ' if ExecuteNonQuery threw while it was open.
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()

            Return "Pledge Campaign Saved"
        Catch e As Exception
            ' The exception text is returned in place of the success message, so callers must
            ' compare the returned string to learn whether the save worked.
            Return e.Message
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Function

    ''' <summary>
    ''' Overwrites every column, DateCreated included, with the current property values, so all
    ''' properties must be set before calling; fields left unset go in as empty strings or 0.
    ''' </summary>
    Public Function UpdatePledgeCampaign() As String
        Try
            SqlCommand1.CommandText = "Update PledgeCampaign Set CampaignName = " & mstr_CampaignName & " , " & _
            "PledgeCampaignTypeID = " & mint_PledgeCampaignTypeID.ToString & " , " & _
            "Descr = " & mstr_Descr & " , " & _
            "StartDate = " & mstr_StartDate & " , " & _
            "EndDate = " & mstr_EndDate & " , " & _
            "Goal = " & mdec_Goal.ToString & " , " & _
            "ChangedBy = " & mstr_ChangedBy & " , " & _
            "DateCreated = " & mstr_DateCreated & " , " & _
            "DateChanged = " & mstr_DateChanged & ", CampaignYear = " & mint_CampaignYear.ToString & _
            " Where PledgeCampaignID = " & mint_PledgeCampaignID.ToString

            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()

            Return "Pledge Campaign Saved"
        Catch e As Exception
            Return e.Message
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Function
    Public Function DeletePledgeCampaign() As String
        Try
            ' Only PledgeCampaignID is used here; the other properties have no effect on the
            ' delete.
            SqlCommand1.CommandText = "Delete From PledgeCampaign Where PledgeCampaignID = " & mint_PledgeCampaignID.ToString

            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()

            Return "Pledge Campaign Deleted"
        Catch e As Exception
            Return e.Message
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try

    End Function
End Class
