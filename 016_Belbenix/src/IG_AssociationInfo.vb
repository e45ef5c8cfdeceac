' Holds a single organisation profile and stores it in the AssociationInfo table, which this code
' treats as holding one row. Each property setter keeps its value as a quoted SQL literal with
' inner quotes doubled. SaveAssociationInfo joins these into a batch that first deletes every row
' and then inserts one, so each save replaces the whole profile. GetFieldValue reads one column of
' the first row through an IG_Data object, quoting the column name as a SQL Server identifier.
' Save reports success or failure as a message, while GetFieldValue lets exceptions reach the
' caller.
Imports BelreNo
Imports System.Data.SqlClient
Public Class IG_AssociationInfo
    Inherits System.ComponentModel.Component

#Region " Component Designer Generated Code "

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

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

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' InitializeComponent sets this connection's string from
    ''' WC_ApplicationManager.ApplicationInstance and switches the thread culture to en-US whenever
    ''' an instance is built.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim AppReader As New System.Configuration.AppSettingsReader

        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString

    End Sub

#End Region
#Region "Class Level Variables"
    'Class Level Variables
    Private mstr_OrgName As String = "''"
    Private mstr_Address1 As String = "''"
    Private mstr_Address2 As String = "''"
    Private mstr_City As String = "''"
    Private mstr_State As String = "''"
    Private mstr_Zip As String = "''"
    Private mstr_ZipExt As String = "''"
    Private mstr_County As String = "''"
    Private mstr_Phone As String = "''"
    Private mstr_Email As String = "''"
    Private mstr_PayPalEmail As String = "''"
    ''' <summary>
    ''' Saved into the LogoPath column; the property name and the column name differ.
    ''' </summary>
    Private mstr_LogoURL As String = "''"
    Private mstr_Mission As String = "''"
    ''' <summary>
    ''' These two have no default, and SaveAssociationInfo does not write them, so their setters
    ''' affect only what the getters return.
    ''' </summary>
    Private mstr_DateCreated As String
    Private mstr_DateChanged As String
    Private mstr_Fax As String = "''"
    Private mstr_TPNCode As String = "''"
    Private mstr_Website As String = "''"
    ''' <summary>
    ''' Saved into the ReportLogoPath column, not a column named after the property.
    ''' </summary>
    Private mstr_ReportLogoURL As String = "''"
    Private mstr_Country As String = "''"
    Private mstr_AreasServed As String = "''"

#End Region

#Region "Properties"

    Public Property OrgName() As String
        Get
            Return mstr_OrgName
        End Get
        Set(ByVal Value As String)
            ' A value of it's is stored as 'it''s'; every setter below follows the same pattern.
            mstr_OrgName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property


    Public Property Address1() As String
        Get
            Return mstr_Address1
        End Get
        Set(ByVal Value As String)
            mstr_Address1 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property


    Public Property Address2() As String
        Get
            Return mstr_Address2
        End Get
        Set(ByVal Value As String)
            mstr_Address2 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property


    Public Property City() As String
        Get
            Return mstr_City
        End Get
        Set(ByVal Value As String)
            mstr_City = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property


    Public Property State() As String
        Get
            Return mstr_State
        End Get
        Set(ByVal Value As String)
            mstr_State = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property


    Public Property Zip() As String
        Get
            Return mstr_Zip
        End Get
        Set(ByVal Value As String)
            mstr_Zip = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property


    Public Property ZipExt() As String
        Get
            Return mstr_ZipExt
        End Get
        Set(ByVal Value As String)
            mstr_ZipExt = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property County() As String
        Get
            Return mstr_County
        End Get
        Set(ByVal Value As String)
            mstr_County = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Phone() As String
        Get
            Return mstr_Phone
        End Get
        Set(ByVal Value As String)
            mstr_Phone = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Email() As String
        Get
            Return mstr_Email
        End Get
        Set(ByVal Value As String)
            mstr_Email = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property PayPalEmail() As String
        Get
            Return mstr_PayPalEmail
        End Get
        Set(ByVal Value As String)
            mstr_PayPalEmail = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property LogoURL() As String
        Get
            Return mstr_LogoURL
        End Get
        Set(ByVal Value As String)
            mstr_LogoURL = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Mission() As String
        Get
            Return mstr_Mission
        End Get
        Set(ByVal Value As String)
            mstr_Mission = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property DateCreated() As String
        Get
            Return mstr_DateCreated
        End Get
        Set(ByVal Value As String)
            mstr_DateCreated = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property DateChanged() As String
        Get
            Return mstr_DateChanged
        End Get
        Set(ByVal Value As String)
            mstr_DateChanged = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Fax() As String
        Get
            Return mstr_Fax
        End Get
        Set(ByVal Value As String)
            mstr_Fax = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property TPNCode() As String
        Get
            Return mstr_TPNCode
        End Get
        Set(ByVal Value As String)
            mstr_TPNCode = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Website() As String
        Get
            Return mstr_Website
        End Get
        Set(ByVal Value As String)
            mstr_Website = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property ReportLogoURL() As String
        Get
            Return mstr_ReportLogoURL
        End Get
        Set(ByVal Value As String)
            mstr_ReportLogoURL = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Country() As String
        Get
            Return mstr_Country
        End Get
        Set(ByVal Value As String)
            mstr_Country = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property AreasServed() As String
        Get
            Return mstr_AreasServed
        End Get
        Set(ByVal value As String)
            ' Same quoting as the other setters; the last value in the insert's value list.
            mstr_AreasServed = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

#End Region

#Region "Functions"

    ''' <summary>
    ''' Replaces the table's whole contents with one row built from the current field values, and
    ''' returns a status message.
    ''' </summary>
    Public Function SaveAssociationInfo() As String

        Dim TransString0 As String
        Dim TransString As String
        Dim TransCmd As String

        ' OrgName is the only required field; the check compares against the unset or empty quoted
        ' form.
        If mstr_OrgName = "''" Then
            Return "Please select an OrgName"
        End If

        'Concatenates SQL Function
        TransString0 = "Delete From AssociationInfo  "
        ' The nineteen columns and the nineteen values below pair up by position, so any change
        ' must keep both lists in the same order.
        TransString = "Insert Into AssociationInfo(OrgName, Address1, Address2, City, State, Zip, ZipExt, LogoPath, Mission, PayPalEmail, Phone, County, Email, Fax, TPNCode, Website, ReportLogoPath, Country, AreasServed) " & _
                           "Values(" & mstr_OrgName & ", " & mstr_Address1 & ", " & mstr_Address2 & ", " & mstr_City & ", " & mstr_State & ", " & _
                                     mstr_Zip & ", " & mstr_ZipExt & ", " & mstr_LogoURL & ", " & mstr_Mission & ", " & _
                                     mstr_PayPalEmail & ", " & mstr_Phone & ", " & mstr_County & ", " & mstr_Email & ", " & _
                                     mstr_Fax & ", " & mstr_TPNCode & ", " & mstr_Website & ", " & mstr_ReportLogoURL & ", " & mstr_Country & ", " & mstr_AreasServed & ")"

        ' The trailing spaces in the delete text separate it from the insert, so the two run as
        ' one batch on a single ExecuteNonQuery.
        TransCmd = TransString0 & TransString


        Try
            ' Closes any connection left open by an earlier call so that Open below does not
            ' throw.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()

            SqlCommand1.CommandText = TransCmd
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            Return "Association Information Saved"
        Catch ex As Exception
            ' Errors come back as text, not as exceptions, so callers compare the returned message
            ' to the success text.
            Return ex.Message.ToString
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()

        End Try
    End Function

    ''' <summary>
    ''' Returns the value of column FieldName from the first AssociationInfo row. Any failure,
    ''' including an unknown column, is rethrown to the caller rather than returned as text.
    ''' </summary>
    Public Function GetFieldValue(ByVal FieldName As String) As String
        Dim lobj_Data As IG_Data
        Dim lstr_RetVal As String = ""
        Try
            Dim lstr_Column As String
            Using lobj_Builder As New SqlCommandBuilder()
                ' QuoteIdentifier wraps the name in brackets and doubles any closing bracket
                ' inside it: Mission becomes [Mission] and a]b becomes [a]]b].
                lstr_Column = lobj_Builder.QuoteIdentifier(FieldName)
            End Using

            lobj_Data = New IG_Data("")

            ' Top 1 without an order picks whichever row the server returns first, which matches
            ' the one-row layout SaveAssociationInfo keeps.
            lstr_RetVal = lobj_Data.ExecuteScalarCommand("Select top 1 " & lstr_Column & " From AssociationInfo", IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString

            lobj_Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

        ' Holds the column value as text once the read succeeds.
        Return lstr_RetVal

    End Function

#End Region
End Class
