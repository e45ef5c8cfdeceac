' Converts organization parameter data from XML export files into destination tables for profile
' custom fields, affiliations and affiliation-profile links, then passes those tables to a
' conversion gateway to be written. Callers set both connection strings, call InitializeConversion
' and SetStatusMessage, then RunConversion, which depends on the adapter, gateway and message
' object those two set up. The source connection string is used as a folder path that the XML file
' names are appended to. Parameter values are loaded into a hashtable, existing affiliation codes
' are read from the destination database, and each active parameter relationship is routed by its
' type to MapAffPro or AddProfileCustomFields.
Imports System.Data.SqlClient
Imports WelviNo
Imports BelreNo
Imports BraraLin

Public Class _Conv_Membee_ORG_Params
    Inherits System.ComponentModel.Component
    ''' <summary>
    ''' Appended verbatim to RowFilter "in" expressions; the Select Case in RunConversion has a
    ''' branch for each of these four type values, so a type added here also needs a matching Case.
    ''' </summary>
    Private mstr_ParamTypes As String = "(1,2,4,5)"
    Private mobj_ConversionGateway As Belbenix_Conversion

    'Connection Strings:
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""


    Public Property SourceConnectionString() As String
        Get
            Return mstr_SourceConnectionString
        End Get
        Set(Value As String)
            mstr_SourceConnectionString = Value
        End Set
    End Property
    Public Property DestinationConnectionString() As String
        Get
            Return mstr_DestinationConnectionString
        End Get
        Set(Value As String)
            mstr_DestinationConnectionString = Value
        End Set
    End Property


    'Source Objects:
    Private mobj_SourceConnectionObject As OleDb.OleDbConnection
    Private mobj_SourceDataAdapter As OleDb.OleDbDataAdapter
    'Destination Objects:
    Private mobj_DestinationConnectionObject As SqlClient.SqlConnection
    Private mobj_DestinationDataAdapter As SqlClient.SqlDataAdapter

    'Message Object:
    Private mobj_Message As StatusMessage

    'Standard Datasets
    Private mobj_SourceDataset_REL As New DataSet
    Private mobj_SourceDataset_REP As New DataSet
    ''' <summary>
    ''' Maps rpv_pk to the trimmed rpv_value; indexing with a key that was never added returns
    ''' Nothing.
    ''' </summary>
    Private mhst_RPV As New Hashtable
    ''' <summary>
    ''' Upper-cased affiliation codes already in the destination or already queued in the
    ''' Affiliation table, so each code gets at most one new Affiliation row.
    ''' </summary>
    Private marl_Aff As New ArrayList
    ''' <summary>
    ''' Keys are the upper-cased code followed by the profile ID, e.g. code "abc" and profile 12
    ''' give "ABC12".
    ''' </summary>
    Private marl_AffPro As New ArrayList

    'Destination Datasets
    Private mobj_DestTable_ProfileCustomFields As New dsProfileCustomFields.ProfileCustomFieldsDataTable
    Private mobj_DestTable_AffPro As New DsAffPro.AffProDataTable
    Private mobj_DestTable_Affiliation As New dsAffiliation1.AffiliationDataTable


    Public Sub InitializeConversion()
        Try

            'Initialize DestinationObjects:
            mobj_DestinationConnectionObject = New SqlClient.SqlConnection(mstr_DestinationConnectionString)
            mobj_DestinationDataAdapter = New SqlClient.SqlDataAdapter

            mobj_DestinationDataAdapter.SelectCommand = New SqlClient.SqlCommand

            mobj_DestinationDataAdapter.SelectCommand.Connection = mobj_DestinationConnectionObject
            ' 360 seconds, which covers the affiliation query run through this adapter in
            ' Fill_marlAff.
            mobj_DestinationDataAdapter.SelectCommand.CommandTimeout = 360
            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Sub SetStatusMessage(StatusMessage As StatusMessage)
        mobj_Message = StatusMessage
    End Sub

    Public Sub RunConversion()
        ' mobj_Message must already be set by SetStatusMessage, otherwise this call throws a
        ' NullReferenceException.
        mobj_Message.AddMessage("Conversion Started:  " & Date.Now.ToString.Trim & " PID:  " & Process.GetCurrentProcess.Id, StatusMessage.MessageType.Message)

        ' Both lookups must be filled before the loop: values are resolved through mhst_RPV, and
        ' MapAffPro checks marl_Aff. Fill_marlAff needs the adapter built by InitializeConversion.
        FillHashTables()
        Fill_marlAff()

        mobj_SourceDataset_REL.ReadXml(mstr_SourceConnectionString & "\imrelationship.xml", XmlReadMode.InferSchema)
        mobj_Message.AddMessage("REL", StatusMessage.MessageType.Message)
        Dim mobj_REL As DataView = mobj_SourceDataset_REL.Tables(0).DefaultView
        mobj_SourceDataset_REP.ReadXml(mstr_SourceConnectionString & "\imparameterrelationships.xml", XmlReadMode.InferSchema)
        mobj_Message.AddMessage("REP", StatusMessage.MessageType.Message)
        Dim mobj_REP As DataView = mobj_SourceDataset_REP.Tables(0).DefaultView
        ' Only active relationships of the four handled parameter types reach the loop.
        mobj_REP.RowFilter = " rep_active = 'Y' and rep_pfcfk in " + mstr_ParamTypes

        For Each mobj_DataRowView_REP As DataRowView In mobj_REP
            ' Re-filters the shared relationship view for each parameter row, so the inner loop
            ' sees only relationship rows whose rel_pk equals this row's rep_relfk.
            mobj_REL.RowFilter = " rel_pk = " & mobj_DataRowView_REP.Item("rep_relfk")

            For Each dr As DataRowView In mobj_REL
                mobj_Message.AddMessage("ProfileID " & dr.Item("rel_parentfk") & " rep_pfcfk " & mobj_DataRowView_REP("rep_pfcfk") & " value = " & mhst_RPV(mobj_DataRowView_REP("rep_rpvfk")), StatusMessage.MessageType.Message)

                ' Type 1 becomes an affiliation with code type 1 and type 2 one with code type 3;
                ' type 4 becomes custom field 2 and type 5 custom field 3, the latter only for a
                ' positive parent ID.
                Select Case mobj_DataRowView_REP("rep_pfcfk")
                    Case 1 ' Affiliation  Codes
                        MapAffPro(dr.Item("rel_parentfk"), mhst_RPV(mobj_DataRowView_REP("rep_rpvfk")), 1)
                    Case 2 ' Working
                        MapAffPro(dr.Item("rel_parentfk"), mhst_RPV(mobj_DataRowView_REP("rep_rpvfk")), 3)
                    Case 4 ' Email
                        AddProfileCustomFields(dr.Item("rel_parentfk"), mhst_RPV(mobj_DataRowView_REP("rep_rpvfk")), 2)
                    Case 5 ' WEBSITE
                        If dr.Item("rel_parentfk") > 0 Then
                            AddProfileCustomFields(dr.Item("rel_parentfk"), mhst_RPV(mobj_DataRowView_REP("rep_rpvfk")), 3)
                        End If


                End Select
            Next

        Next

        ' Counts are logged before the gateway calls, so they show the rows built in memory, not
        ' the rows written.
        Dim mint_CountProfileCustomFields As Integer = mobj_DestTable_ProfileCustomFields.Rows.Count
        Dim mint_CountAffiliation As Integer = mobj_DestTable_Affiliation.Rows.Count
        Dim mint_CountAffPro As Integer = mobj_DestTable_AffPro.Rows.Count
        mobj_Message.AddMessage("--------------------------------------------------", StatusMessage.MessageType.Message)
        mobj_Message.AddMessage("ProfileCustomFields " & mint_CountProfileCustomFields.ToString, StatusMessage.MessageType.Message)
        mobj_Message.AddMessage("Affiliation " & mint_CountAffiliation.ToString, StatusMessage.MessageType.Message)
        mobj_Message.AddMessage("AffPro " & mint_CountAffPro.ToString, StatusMessage.MessageType.Message)


        ' Each destination table is handed to the gateway in turn: custom fields first, then
        ' affiliations, then affiliation-profile links.
        mobj_ConversionGateway.PopulateProfileCustomFieldsTable(mobj_DestTable_ProfileCustomFields, False, False, Nothing)
        mobj_ConversionGateway.PopulateAffiliationTable(mobj_DestTable_Affiliation, False, False, Nothing)
        mobj_ConversionGateway.PopulateAffProTable(mobj_DestTable_AffPro, False, False, Nothing)

        mobj_Message.AddMessage("Conversion Completed:  " & Date.Now.ToString.Trim, StatusMessage.MessageType.Message)
    End Sub
    Function FillHashTables()
        Dim mds As New DataSet
        mds.ReadXml(mstr_SourceConnectionString & "\imparametervalues.xml", XmlReadMode.InferSchema)

        ' ReadXml leaves the dataset with no tables when the file holds no data rows, so the
        ' lookup would be empty.
        If mds.Tables.Count = 0 Then
            Throw New Exception("No ORG PARAMS data found.")
        End If
        mds.Tables(0).DefaultView.RowFilter = "rpv_pfcfk in " + mstr_ParamTypes
        For Each dr As DataRow In mds.Tables(0).Rows
            ' Hashtable.Add throws an ArgumentException if two rows share the same rpv_pk.
            mhst_RPV.Add(dr.Item("rpv_pk"), dr.Item("rpv_value").ToString.Trim)
        Next
    End Function
    Function Fill_marlAff()

        Dim mdrFND As DataRow
        Dim mdtFND As New DataTable

        ' See if we already created a stub for this AFFCODE
        mobj_DestinationDataAdapter.SelectCommand.CommandText = "select affcode from affiliation"
        mobj_DestinationDataAdapter.Fill(mdtFND)

        For Each mdrFND In mdtFND.Rows
            ' Codes are trimmed and upper-cased so that the Contains checks in MapAffPro, which
            ' compare against upper-cased input, ignore case.
            marl_Aff.Add(mdrFND("affcode").ToString.Trim.ToUpper)
        Next


    End Function
    ''' <summary>
    ''' Queues an Affiliation row using the code as both AffCode and Descr, once per code regardless
    ''' of case, and an AffPro link once per code and profile pair. For example, "abc" then "ABC"
    ''' for profile 7 give one Affiliation row and one AffPro row.
    ''' </summary>
    Private Sub MapAffPro(ByVal intProfileID As Integer, ByVal strAFFCODE As String, Optional ByVal intAffCodeTypeID As Integer = 0)
        Try
            If Not marl_Aff.Contains(strAFFCODE.ToUpper) Then
                Dim mrowAffiliation As dsAffiliation1.AffiliationRow
                mrowAffiliation = mobj_DestTable_Affiliation.NewAffiliationRow
                mrowAffiliation.AffCode = strAFFCODE
                mrowAffiliation.AffCodeTypeID = intAffCodeTypeID
                mrowAffiliation.Descr = strAFFCODE
                mobj_DestTable_Affiliation.Rows.Add(mrowAffiliation)
                marl_Aff.Add(strAFFCODE.ToUpper)
            End If

            ' The link key uses the same code-plus-profile form as marl_AffPro, which is updated
            ' below once the row has been added.
            If Not marl_AffPro.Contains(strAFFCODE.ToUpper & intProfileID.ToString) Then

                'Affpro table
                Dim mrowAffPro As DsAffPro.AffProRow
                mrowAffPro = mobj_DestTable_AffPro.NewAffProRow
                mrowAffPro.AffCode = strAFFCODE
                mrowAffPro.ProfileID = intProfileID
                mobj_DestTable_AffPro.Rows.Add(mrowAffPro)
                marl_AffPro.Add(strAFFCODE.ToUpper & intProfileID.ToString)
            End If
        Catch ex As Exception
            ' Only the base exception's text is carried forward, wrapped in a plain Exception.
            Throw New System.Exception(ex.GetBaseException.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Appends one custom field row per call without a duplicate check, so the same profile, field
    ''' and value reached twice produce two rows.
    ''' </summary>
    Private Sub AddProfileCustomFields(ByVal intProfileID As Integer, ByVal strFieldValue As String, ByVal intCustomFieldID As Integer)
        Try
            Dim mdrRow As dsProfileCustomFields.ProfileCustomFieldsRow
            mdrRow = mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow
            mdrRow.CustomFieldID = intCustomFieldID
            mdrRow.ProfileID = intProfileID
            mdrRow.FieldValue = strFieldValue
            mobj_DestTable_ProfileCustomFields.Rows.Add(mdrRow)
        Catch ex As Exception
            Throw New System.Exception(ex.GetBaseException.ToString)
        End Try

    End Sub

End Class
