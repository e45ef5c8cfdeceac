' Converts custom field data from XML export files into rows for profile custom fields,
' affiliations and profile-affiliation links, then hands the filled tables to the
' Belbenix_Conversion gateway for bulk loading. Callers set both connection strings, call
' SetStatusMessage and InitializeConversion, and only then RunConversion, which needs the message
' sink and the gateway those calls create. Reader methods parse the source files with inferred
' schemas and turn each populated custom column into a numbered custom field. They append the
' resulting rows to in-memory destination tables kept in fields. Individual profile IDs come from
' the destination database through a uc2-to-profileid lookup, and affiliation rows are
' deduplicated with uppercase keys.
Imports PrisaLin
Imports System.Data.OleDb
Imports BraraLin.ProfileTableAdapters
Imports BraraLin
Imports Belbenix_Ext


Public Class _Conv_Membee_Custom_Fields
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Created by InitializeConversion from the destination connection string and used by
    ''' RunConversion to bulk-load the three destination tables, so RunConversion fails with a null
    ''' reference if InitializeConversion was not called first.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion
    ''' <summary>
    ''' Used as a folder path rather than a real connection string: file names are appended after a
    ''' backslash, so "C:\export" yields "C:\export\imorgcus.xml".
    ''' </summary>
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""
    Private mobj_SourceConnectionObject As OleDbConnection
    Private mobj_SourceDataAdapter As OleDbDataAdapter

    Private mobj_DestinationConnectionObject As SqlClient.SqlConnection
    Private mobj_DestinationDataAdapter As SqlClient.SqlDataAdapter

    Private mobj_SourceDataset_REL As New DataSet
    Private mobj_SourceDataset_OCU As New DataSet
    Private mobj_SourceDataset_CCU As New DataSet

    ''' <summary>
    ''' Uppercased affiliation codes already added to the Affiliation table, so codes that differ
    ''' only in case produce one row.
    ''' </summary>
    Private marl_Aff As New ArrayList
    ''' <summary>
    ''' Uppercased code concatenated with the profile ID, such as "ABC" and 12 giving "ABC12",
    ''' recording which AffPro links already exist.
    ''' </summary>
    Private marl_AffPro As New ArrayList
    ''' <summary>
    ''' Maps the trimmed uc2 text of individual profiles to their profileid, filled by
    ''' Fill_INDProfileID.
    ''' </summary>
    Private mhst_INDProfileID As New Hashtable

    ''' <summary>
    ''' These three tables only accumulate rows in memory; nothing reaches the database until
    ''' RunConversion passes them to the gateway.
    ''' </summary>
    Private mobj_DestTable_ProfileCustomFields As New dsProfileCustomFields.ProfileCustomFieldsDataTable
    Private mobj_DestTable_AffPro As New DsAffPro.AffProDataTable
    Private mobj_DestTable_Affiliation As New dsAffiliation1.AffiliationDataTable

    Private mobj_Message As StatusMessage

#Region " Component Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub


    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

#End Region

    Public Property SourceConnectionString() As String
        Get
            Return mstr_SourceConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_SourceConnectionString = Value
        End Set
    End Property

    Public Property DestinationConnectionString() As String
        Get
            Return (mstr_DestinationConnectionString)
        End Get
        Set(ByVal Value As String)
            mstr_DestinationConnectionString = Value
        End Set
    End Property


    Public Sub InitializeConversion()
        Try

            ' The connection is not opened here; SqlDataAdapter.Fill opens and closes a closed
            ' connection itself.
            mobj_DestinationConnectionObject = New SqlClient.SqlConnection(mstr_DestinationConnectionString)

            mobj_DestinationDataAdapter = New SqlClient.SqlDataAdapter
            mobj_DestinationDataAdapter.SelectCommand = New SqlClient.SqlCommand
            mobj_DestinationDataAdapter.SelectCommand.Connection = mobj_DestinationConnectionObject
            ' The timeout of 360 seconds applies to every query run through this adapter,
            ' including the profile lookup in Fill_INDProfileID.
            mobj_DestinationDataAdapter.SelectCommand.CommandTimeout = 360

            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        mobj_Message = StatusMessage
    End Sub

    Public Sub RunConversion()

        ' Requires SetStatusMessage to have been called, otherwise mobj_Message is Nothing and
        ' this line throws.
        mobj_Message.AddMessage("Conversion Started:  " & Date.Now.ToString.Trim & " PID:  " & Process.GetCurrentProcess.Id, StatusMessage.MessageType.Message)

        AddORGCUS()


        ' Counts are taken after the source pass so that only tables with at least one row are
        ' sent to the gateway, and the same numbers go to the status log.
        Dim intPCFCount = mobj_DestTable_ProfileCustomFields.Rows.Count
        Dim intAFFCount = mobj_DestTable_Affiliation.Rows.Count
        Dim intAFFPROCount = mobj_DestTable_AffPro.Rows.Count

        mobj_Message.AddMessage("--------------------------------------------------", StatusMessage.MessageType.Message)
        mobj_Message.AddMessage("ProfileCustomFields " & intPCFCount.ToString, StatusMessage.MessageType.Message)
        mobj_Message.AddMessage("Affiliation " & intAFFCount.ToString, StatusMessage.MessageType.Message)
        mobj_Message.AddMessage("AffPro " & intAFFPROCount.ToString, StatusMessage.MessageType.Message)

        If intPCFCount > 0 Then
            mobj_ConversionGateway.PopulateProfileCustomFieldsTable(mobj_DestTable_ProfileCustomFields, False, False, Nothing) 'Bulk Copy
        End If

        If intAFFCount > 0 Then
            mobj_ConversionGateway.PopulateAffiliationTable(mobj_DestTable_Affiliation, False, False, Nothing) 'Bulk Copy
        End If

        If intAFFPROCount > 0 Then
            mobj_ConversionGateway.PopulateAffProTable(mobj_DestTable_AffPro, False, False, Nothing) 'Bulk Copy
        End If

        mobj_Message.AddMessage("Conversion Completed:  " & Date.Now.ToString.Trim, StatusMessage.MessageType.Message)

    End Sub

    Private Sub AddORGCUS()

        Try

            ' With InferSchema every inferred column is read as text, which is why the RowFilter
            ' below compares against '' and each value is trimmed and converted with CInt.
            mobj_SourceDataset_OCU.ReadXml(mstr_SourceConnectionString & "\imorgcus.xml", XmlReadMode.InferSchema)
            mobj_Message.AddMessage("OCU", StatusMessage.MessageType.Message)
            Dim dvOCU As DataView = mobj_SourceDataset_OCU.Tables(0).DefaultView

            ' Keeps a row when at least one of the five custom columns is non-empty; rows with all
            ' five blank never reach the loop.
            dvOCU.RowFilter = " ocu_custom036 <> '' or ocu_custom037 <> '' or ocu_custom038 <> '' or ocu_custom039 <> '' or ocu_custom040 <> ''"

            For Each DRV As DataRowView In dvOCU

                'ocu_custom039 = Source ID
                'ocu_custom040 = TF1

                If DRV("ocu_custom036").ToString.Trim <> "" AndAlso CInt(DRV("ocu_custom036").ToString.Trim) > 0 Then
                    'ocucustom036 = Organization_Type	 = PCF1
                    AddProfileCustomFields(CInt(DRV("ocu_orgfk")), CInt(DRV("ocu_custom036").ToString.Trim), 1)
                End If

                If DRV("ocu_custom037").ToString.Trim <> "" AndAlso CInt(DRV("ocu_custom037").ToString.Trim) > 0 Then
                    'ocucustom037 = Membership_Type	= PCF2
                    AddProfileCustomFields(CInt(DRV("ocu_orgfk")), CInt(DRV("ocu_custom037").ToString.Trim), 2)
                End If
                

                ' Custom039 is checked before custom038 because it maps to field 3 and custom038
                ' maps to field 4; the column numbers and field IDs do not follow the same order.
                If DRV("ocu_custom039").ToString.Trim <> "" AndAlso CInt(DRV("ocu_custom039").ToString.Trim) > 0 Then
                    'oucustom039 = Source_ID	= PCF3
                    AddProfileCustomFields(CInt(DRV("ocu_orgfk")), CInt(DRV("ocu_custom039").ToString.Trim), 3)
                End If

                If DRV("ocu_custom038").ToString.Trim <> "" AndAlso CInt(DRV("ocu_custom038").ToString.Trim) > 0 Then
                    'ocucustom038 = Status	= PCF4
                    AddProfileCustomFields(CInt(DRV("ocu_orgfk")), CInt(DRV("ocu_custom038").ToString.Trim), 4)
                End If

                If DRV("ocu_custom040").ToString.Trim <> "" AndAlso CInt(DRV("ocu_custom040").ToString.Trim) > 0 Then
                    'ocucustom040 = Type	= PCF5
                    AddProfileCustomFields(CInt(DRV("ocu_orgfk")), CInt(DRV("ocu_custom040").ToString.Trim), 5)
                End If

            Next

        Catch ex As Exception

        End Try

    End Sub

    Private Sub AddCONCUS()

        Try

            ' Must run before the relationship loop, because the loop resolves child keys through
            ' mhst_INDProfileID. Hashtable.Add throws on a duplicate uc2, and the empty Catch
            ' below would then skip the whole pass.
            Fill_INDProfileID()

            mobj_SourceDataset_REL.ReadXml(mstr_SourceConnectionString & "\imrelationship.xml", XmlReadMode.InferSchema)
            Dim dvREL As DataView = mobj_SourceDataset_REL.Tables(0).DefaultView
            mobj_Message.AddMessage("REL Count " & dvREL.Count, StatusMessage.MessageType.Message)

            mobj_SourceDataset_CCU.ReadXml(mstr_SourceConnectionString & "\imconcus.xml", XmlReadMode.InferSchema)
            Dim dvCCU As DataView = mobj_SourceDataset_CCU.Tables(0).DefaultView
            dvCCU.RowFilter = " ccu_custom002 <> '' or ccu_custom003 <> '' or ccu_custom004 <> '' or ccu_custom005 <> ''"
            mobj_Message.AddMessage("CCU Count " & dvCCU.Count, StatusMessage.MessageType.Message)

            For Each DRV_CCU As DataRowView In dvCCU

                ' The filter is rebuilt for every CCU row, so dvREL then lists only the active
                ' relationship rows whose rel_pk equals this row's ccu_relfk.
                dvREL.RowFilter = " rel_active = 'Y' and rel_pk = " & DRV_CCU("ccu_relfk")

                For Each DRV_Rel As DataRowView In dvREL

                    Dim intIndProfileID As Integer = 0
                    ' A key missing from the Hashtable returns Nothing and CInt(Nothing) is 0, so
                    ' unmatched children are skipped. The keys are trimmed uc2 strings, so the
                    ' child value must equal one exactly.
                    If CInt(mhst_INDProfileID(DRV_Rel("rel_childfk"))) > 0 Then
                        intIndProfileID = CInt(mhst_INDProfileID(DRV_Rel("rel_childfk")))
                    End If

                    If intIndProfileID > 0 Then
                        'Build PCF
                        If DRV_CCU("ccu_custom002").ToString.Trim <> "" Then
                            'concus-custom002 = Restriction	= PCF8
                            AddProfileCustomFields(intIndProfileID, DRV_CCU("ccu_custom002").ToString.Trim, 8)
                        End If

                        If DRV_CCU("ccu_custom003").ToString.Trim <> "" Then
                            'concus-custom003 = why restricted	= PCF9
                            AddProfileCustomFields(intIndProfileID, DRV_CCU("ccu_custom003").ToString.Trim, 9)
                        End If

                        If DRV_CCU("ccu_custom004").ToString.Trim <> "" Then
                            'concus-custom004 = Attendee Priority	= PCF10
                            AddProfileCustomFields(intIndProfileID, DRV_CCU("ccu_custom004").ToString.Trim, 10)
                        End If

                        If DRV_CCU("ccu_custom005").ToString.Trim <> "" Then
                            'concus-custom005 = Tags	= PCF11
                            AddProfileCustomFields(intIndProfileID, DRV_CCU("ccu_custom005").ToString.Trim, 11)
                        End If

                    End If

                Next

            Next

        Catch ex As Exception

        End Try

    End Sub

    Private Sub MapAffPro(ByVal intProfileID As Integer, ByVal strAFFCODE As String, Optional ByVal intAffCodeTypeID As Integer = 0)

        Try

            ' The first spelling seen becomes both AffCode and Descr, while later case variants
            ' only match through the uppercase key. ArrayList.Contains scans the list, so cost
            ' grows with the number of codes.
            If Not marl_Aff.Contains(strAFFCODE.ToUpper) Then
                Dim dr As dsAffiliation1.AffiliationRow
                dr = mobj_DestTable_Affiliation.NewAffiliationRow

                dr.AffCode = strAFFCODE
                dr.AffCodeTypeID = intAffCodeTypeID
                dr.Descr = strAFFCODE
                mobj_DestTable_Affiliation.Rows.Add(dr)
                marl_Aff.Add(strAFFCODE.ToUpper)
            End If

            If Not marl_AffPro.Contains(strAFFCODE.ToUpper & intProfileID.ToString) Then
                Dim dr As DsAffPro.AffProRow
                dr = mobj_DestTable_AffPro.NewAffProRow

                dr.AffCode = strAFFCODE
                dr.ProfileID = intProfileID
                mobj_DestTable_AffPro.Rows.Add(dr)
                marl_AffPro.Add(strAFFCODE.ToUpper & intProfileID.ToString)
            End If


        Catch ex As Exception
            ' Rethrows with only the base exception's text, so the original exception type is not
            ' kept.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Adds one row per call without checking for duplicates, so the same profile and field ID can
    ''' appear more than once if a source repeats it.
    ''' </summary>
    Private Sub AddProfileCustomFields(ByVal intProfileID As Integer, ByVal strFieldValue As String, ByVal intCustomFieldID As Integer)

        Try

            Dim dr As dsProfileCustomFields.ProfileCustomFieldsRow
            dr = mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow

            dr.CustomFieldID = intCustomFieldID
            dr.ProfileID = intProfileID
            dr.FieldValue = strFieldValue

            mobj_DestTable_ProfileCustomFields.Rows.Add(dr)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    Function Fill_INDProfileID()

        Dim dt As New DataTable

        ' orgind = 0 limits the lookup to individual profiles, which is why the Hashtable only
        ' resolves relationship children.
        mobj_DestinationDataAdapter.SelectCommand.CommandText = "select uc2, profileid from profile where orgind = 0"
        mobj_DestinationDataAdapter.Fill(dt)

        mobj_Message.AddMessage("IND Fill " & dt.Rows.Count, StatusMessage.MessageType.Message)

        For Each dr As DataRow In dt.Rows
            ' Keys are trimmed strings and values are integers, matching the CInt lookup in
            ' AddCONCUS.
            mhst_INDProfileID.Add(dr("uc2").ToString.Trim, CInt(dr("profileid")))
        Next

    End Function
    ''' <summary>
    ''' Runs a single non-query against the destination database on its own connection with a
    ''' 30-second timeout. Any failure is silently ignored and the function returns Nothing.
    ''' </summary>
    Function UpdateWC(ByVal strCommandText As String)

        Try
            Dim sqlCommand As New SqlClient.SqlCommand
            Dim SqlConn As New SqlClient.SqlConnection(mstr_DestinationConnectionString)
            SqlConn.Open()
            sqlCommand.Connection = SqlConn
            sqlCommand.CommandText = strCommandText
            sqlCommand.CommandTimeout = 30
            sqlCommand.ExecuteNonQuery()
            SqlConn.Close()

        Catch ex As Exception

        End Try

    End Function

End Class
