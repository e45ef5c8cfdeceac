' Replaces a profile's seven listing text sections in one round trip. It deletes any existing rows
' for the profile in each of the seven tables, optionally sets the Member table's EnhancedListing
' flag, and then inserts one fresh row per table. Everything is built as a single SQL batch and
' run with one ExecuteNonQuery on the component's own connection. The result is a message string:
' either the success text or the exception message.
Imports System
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Globalization
Imports System.Configuration

''' <summary>
''' IG_MemberDetails is the class used for maintaining information for Member Enhanced Listing Data. 
''' It is derived from the base class Component.
''' </summary>
Public Class IG_MemberDetails
    Inherits System.ComponentModel.Component


#Region " Component Designer generated code "

    'REQUIRED BY THE COMPONENT DESIGNER

    Private components As System.ComponentModel.IContainer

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
    'COMPONENT OVERRIDES DISPOSE TO CLEAN UP THE COMPONENT LIST.

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: THE FOLLOWING PROCEDURE IS REQUIRED BY THE COMPONENT DESIGNER
    'IT MAY BE MODIFIED IN DESIGN AS WELL THOUGH IT IS NOT RECOMMENDED
    'DO NOT MODIFY IT USING THE CODE EDITOR.
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        Dim AppSettings As New System.Configuration.AppSettingsReader

        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand

        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlCommand1.Connection = Me.SqlConnection1


    End Sub

#End Region

    ''' <summary>
    ''' Callers pass raw text, because every text argument is quoted and has its apostrophes doubled
    ''' inside this method before use.
    ''' </summary>
    Public Function SaveMemberDetailInfo(ByVal bUpdateEnhacedListingField As Boolean, ByVal bEnhancedListingValue As Boolean, ByVal sProfileID As String, ByVal sDirectoryDescr As String, _
       ByVal sGenBusInfo As String, ByVal sProductsAndServices As String, ByVal sBusLocation As String, _
       ByVal sBusDirections As String, ByVal sGuaranteePolicy As String, ByVal sPaymentAccepted As String) As String
        Try

            Dim sSQLDeleteMDD As String
            Dim sSQLDeleteMGBI As String
            Dim sSQLDeleteMPAS As String
            Dim sSQLDeleteMBL As String
            Dim sSQLDeleteMBD As String
            Dim sSQLDeleteMGP As String
            Dim sSQLDeleteMPA As String

            Dim sSQLMDD As String
            Dim sSQLMGBI As String
            Dim sSQLMPAS As String
            Dim sSQLMBL As String
            Dim sSQLMBD As String
            Dim sSQLMGP As String
            Dim sSQLMPA As String

            Dim sSQLCommands As String
            Dim sSQLDeleteCommands As String
            Dim sSQLInsertCommands As String

            Dim iProfileID As Integer
            ' The parse only rejects bad input; the original sProfileID text, not iProfileID, is
            ' what goes into every statement. Integer.TryParse accepts surrounding whitespace,
            ' which then reaches the SQL unchanged.
            If Not Integer.TryParse(sProfileID, iProfileID) Then
                Throw New ArgumentException("ProfileID must be a whole number")
            End If

            ' Example: "Joe's Tires" becomes 'Joe''s Tires' including the outer quotes, ready to
            ' be placed straight into a VALUES list.
            sDirectoryDescr = "'" & Replace(sDirectoryDescr, "'", "''") & "'"
            sGenBusInfo = "'" & Replace(sGenBusInfo, "'", "''") & "'"
            sProductsAndServices = "'" & Replace(sProductsAndServices, "'", "''") & "'"
            sBusLocation = "'" & Replace(sBusLocation, "'", "''") & "'"
            sBusDirections = "'" & Replace(sBusDirections, "'", "''") & "'"
            sGuaranteePolicy = "'" & Replace(sGuaranteePolicy, "'", "''") & "'"
            sPaymentAccepted = "'" & Replace(sPaymentAccepted, "'", "''") & "'"

            Dim sEnhancedListingValue As String
            ' The Boolean becomes the literal 1 or 0 for the EnhancedListing column.
            If bEnhancedListingValue = True Then
                sEnhancedListingValue = "1"
            Else
                sEnhancedListingValue = "0"
            End If

            'delete From Directory if record already exists
            sSQLDeleteMDD = " Delete MemberDirectoryDescr Where ProfileID = " & sProfileID
            sSQLDeleteMGBI = " Delete From MemberGenBusInfo Where ProfileID = " & sProfileID
            sSQLDeleteMPAS = " Delete From MemberProductsAndServices Where ProfileID = " & sProfileID
            sSQLDeleteMBL = " Delete From MemberBusLocation Where ProfileID = " & sProfileID
            sSQLDeleteMBD = " Delete From MemberBusDirections Where ProfileID = " & sProfileID
            sSQLDeleteMGP = " Delete From MemberGuaranteePolicy Where ProfileID = " & sProfileID
            sSQLDeleteMPA = " Delete From MemberPaymentAccepted Where ProfileID = " & sProfileID

            ' The deletes are joined with no semicolons. Each starts with a space, which is enough
            ' for SQL Server to read them as separate statements.
            sSQLDeleteCommands = sSQLDeleteMDD & sSQLDeleteMGBI & sSQLDeleteMPAS & sSQLDeleteMBL & sSQLDeleteMBD & sSQLDeleteMGP & sSQLDeleteMPA

            'Insert the details again
            sSQLMDD = "INSERT INTO MemberDirectoryDescr(DirectoryDescr, ProfileID)VALUES(" & sDirectoryDescr & "," & sProfileID & ")"
            sSQLMGBI = "INSERT INTO MemberGenBusInfo(GenBusInfo, ProfileID)VALUES(" & sGenBusInfo & "," & sProfileID & ")"
            sSQLMPAS = "INSERT INTO MemberProductsAndServices(ProductsAndServices, ProfileID)Values(" & sProductsAndServices & "," & sProfileID & ")"
            sSQLMBL = "INSERT INTO MemberBusLocation(BusLocation, ProfileID)Values(" & sBusLocation & "," & sProfileID & ")"
            sSQLMBD = "INSERT INTO MemberBusDirections(BusDirections, ProfileID)Values(" & sBusDirections & "," & sProfileID & ")"
            sSQLMGP = "INSERT INTO MemberGuaranteePolicy(GuaranteePolicy, ProfileID)Values(" & sGuaranteePolicy & "," & sProfileID & ")"
            sSQLMPA = "INSERT INTO MemberPaymentAccepted(PaymentAccepted, ProfileID)Values(" & sPaymentAccepted & "," & sProfileID & ")"

            ' Deletes run before inserts, so each table ends with exactly one row for the profile
            ' when the batch completes.
            sSQLInsertCommands = sSQLMDD & "; " & sSQLMGBI & "; " & sSQLMPAS & "; " & sSQLMBL & "; " & sSQLMBD & "; " & sSQLMGP & "; " & sSQLMPA

            ' When bUpdateEnhacedListingField is False the Member table is untouched and
            ' bEnhancedListingValue has no effect. The leading space in either branch keeps the
            ' first statement apart from the last delete.
            If bUpdateEnhacedListingField = True Then
                sSQLCommands = " Update Member set EnhancedListing = " & sEnhancedListingValue & " Where ProfileID = " & sProfileID & "; " & sSQLInsertCommands
            Else
                sSQLCommands = " " & sSQLInsertCommands
            End If

            ' The deletes, the optional update and the inserts are sent as one command text and
            ' run in that order.
            Me.SqlCommand1.CommandText = sSQLDeleteCommands & sSQLCommands
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()

            SaveMemberDetailInfo = "Member Details Saved"
        Catch ex As Exception
            ' Errors come back as text instead of being thrown, so callers must check whether the
            ' result equals the success message.
            SaveMemberDetailInfo = ex.Message
        End Try
    End Function


End Class
