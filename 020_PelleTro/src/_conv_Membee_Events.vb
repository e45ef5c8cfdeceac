' Converts event data from a folder of XML exports into destination event tables, using a SQL
' Server profile query to supply attendee names. RunConversion fixes the order of the steps.
' GetWCData first fills the name hashtables. AddEventList then loads events, and AddEventPrice
' loads price items while recording each item key's new price ID. AddEventHistory walks billing
' group, header and line rows and uses both lookups to build sign-ups. Each step fills a typed
' DataTable held in a field and passes it to the gateway object to write.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.SqlDbType
Imports System.Data.SqlClient.SqlDataAdapter
Imports System.Xml
Imports BelreNo.Core
Imports WelviNo.DataStructure.AppLicense
Imports PelleTro.IConversionEngine
Imports Ionic.Zip


Public Class _Conv_Membee_Events
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' MyClass.New runs the parameterless constructor first, so InitializeComponent has already
        ' built the components container before this instance is added to the host container.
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
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

#End Region


#Region " Private Class data "
    'Variables for the Conversion Class Library
    Private mint_ItemNum As Integer = 0
    ''' <summary>
    ''' Created in InitializeConversion from the destination connection string; it supplies IFNull
    ''' and writes each finished table.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion
    'Connection String
    Private mstr_SourceConnectionString As String = ""
    ''' <summary>
    ''' The source value is used as a folder path, not a database connection: each Add method
    ''' appends a backslash and an XML file name to it.
    ''' </summary>
    Private mstr_DestinationConnectionString As String = ""
    ' Database Objects
    Private mobj_SourceConnectionObject As OleDb.OleDbConnection
    Private mobj_SourceDataAdapter As OleDbDataAdapter
    ' Database Objects
    Private mobj_DestinationConnectionObject As SqlConnection
    Private mobj_DestinationDataAdapter As SqlDataAdapter

    'Declare the datasets
    Private mobj_SourceDataset_EVS As New DataSet
    Private mobj_SourceDataset_EVC As New DataSet
    Private mobj_SourceDataset_ITM As New DataSet
    Private mobj_SourceDataset_BIG As New DataSet
    Private mobj_SourceDataset_BIH As New DataSet
    Private mobj_SourceDataset_BIL As New DataSet
    Private mobj_SourceDataset_BIR As New DataSet
    Private mobj_SourceDataset_REL As New DataSet

    'Declare the hashtables for FName, LName and event prices
    Private mhst_INDFName As New Hashtable
    Private mhst_INDLName As New Hashtable
    ''' <summary>
    ''' Maps each trimmed itm_pk to the EventPriceID assigned to it, so billing lines can resolve
    ''' their bil_itmfk.
    ''' </summary>
    Private mhst_EventPrice As New Hashtable

    Private mobj_DestTable_EventList As New dsEventList.EventListDataTable
    Private mobj_DestTable_EventPrice As New dsEventPrice.EventPriceDataTable
    Private mobj_DestTable_EventSignUps As New dsEventSignUps.EventSignUpsDataTable

    Private mobj_Message As StatusMessage

#Region " Connection String Properties "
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
            Return mstr_DestinationConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_DestinationConnectionString = Value
        End Set
    End Property
#End Region

#End Region

    ''' <summary>
    ''' Must run before RunConversion, because GetWCData uses the select command built here and
    ''' every Add method uses the gateway. The timeout is 360 seconds.
    ''' </summary>
    Public Sub InitializeConversion()
        Try
            mobj_DestinationConnectionObject = New SqlConnection(mstr_DestinationConnectionString)
            mobj_DestinationDataAdapter = New SqlDataAdapter()
            mobj_DestinationDataAdapter.SelectCommand = New SqlCommand()
            mobj_DestinationDataAdapter.SelectCommand.Connection = mobj_DestinationConnectionObject
            mobj_DestinationDataAdapter.SelectCommand.CommandTimeout = 360

            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Must be called before RunConversion, since every step writes progress through this object.
    ''' </summary>
    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        mobj_Message = StatusMessage
    End Sub

    ''' <summary>
    ''' The order matters: the name tables and the price map must both be filled before
    ''' AddEventHistory reads them.
    ''' </summary>
    Public Sub RunConversion()
        mobj_Message.AddMessage("Conversion Started:  " & Date.Now.ToString.Trim() & " PID:  " & Process.GetCurrentProcess.Id, StatusMessage.MessageType.Message)

        GetWCData()
        AddEventList()
        AddEventPrice()
        AddEventHistory()

    End Sub

    Public Sub AddEventList()
        Try
            mobj_SourceDataset_EVS.ReadXml(mstr_SourceConnectionString & "\imevtsub.xml", System.Data.XmlReadMode.InferSchema)
            mobj_Message.AddMessage("EVS", StatusMessage.MessageType.Message)

            Dim dv As DataView = mobj_SourceDataset_EVS.Tables(0).DefaultView

            For Each myRow As DataRowView In dv

                Dim mobj_DestRow As dsEventList.EventListRow = mobj_DestTable_EventList.NewEventListRow()

                mobj_DestRow.EventId = myRow("evs_pk")
                mobj_DestRow.EventName = myRow("evs_name").ToString.Trim

                ' Dates may arrive in XML form, such as 2010-05-03T00:00:00. The T sits at index
                ' 10, so Left keeps 2010-05-03, which CDate can parse.
                Dim mdt_Start As String = mobj_ConversionGateway.IFNull(myRow("evs_begin"), "1/1/1900").ToString.Trim
                If mdt_Start.ToString.ToUpper.Contains("T") Then
                    mdt_Start = Left(mdt_Start, mdt_Start.ToString.ToUpper.IndexOf("T"))
                End If

                ' This also reads evs_begin and trims it the same way as the start date before
                ' storing it as EventEndDate.
                Dim mdt_End As String = mobj_ConversionGateway.IFNull(myRow("evs_begin"), "1/1/1900").ToString.Trim
                If mdt_End.ToString.ToUpper.Contains("T") Then
                    mdt_End = Left(mdt_End, mdt_End.ToString.ToUpper.IndexOf("T"))
                End If

                mobj_DestRow.EventDate = CDate(mdt_Start)
                mobj_DestRow.EventEndDate = CDate(mdt_End)
                mobj_DestRow.MaxAttendees = mobj_ConversionGateway.IFNull(myRow("evs_maxattend"), 0)
                mobj_DestRow.Descr = myRow("evs_inetcomments").ToString.Trim
                mobj_DestRow.DateCreated = Date.Now
                mobj_DestRow.DateChanged = Date.Now

                mobj_DestTable_EventList.Rows.Add(mobj_DestRow)
            Next

            ' Rows have only built up in the field table so far, and this call passes the whole
            ' batch to the gateway. Any exception is rethrown as a new Exception whose message is
            ' the text of the innermost exception.
            mobj_ConversionGateway.PopulateEventListTable(mobj_DestTable_EventList, True, True, Nothing)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString())
        End Try

    End Sub

    Public Sub AddEventPrice()
        Try

            ' Price IDs restart at 1 on each call and rise by one for every row the filter keeps.
            Dim mint_PriceNum As Integer
            mint_PriceNum = 1

            mobj_SourceDataset_ITM.ReadXml(mstr_SourceConnectionString & "\imitm.xml", System.Data.XmlReadMode.InferSchema)
            mobj_Message.AddMessage("ITM", StatusMessage.MessageType.Message)

            Dim dvEventPrice As DataView = mobj_SourceDataset_ITM.Tables(0).DefaultView
            ' ReadXml with InferSchema makes every column a string, so the filter compares text.
            ' Only subscription or companion items that have a parent key are kept.
            dvEventPrice.RowFilter = "(itm_parid = 'MMEVTSUB' or itm_parid = 'MMEVTCOM') and itm_parfk <> ''"

            For Each myRow As DataRowView In dvEventPrice

                Dim mobj_DestRow As dsEventPrice.EventPriceRow = mobj_DestTable_EventPrice.NewEventPriceRow()

                ' Subscription items name their event in itm_parfk, and the other kept type names
                ' it in itm_parfk3.
                If myRow("itm_parid").ToString.Trim.ToUpper = "MMEVTSUB" Then
                    mobj_DestRow.EventID = myRow("itm_parfk")
                Else
                    mobj_DestRow.EventID = myRow("itm_parfk3")
                End If

                mobj_DestRow.EventPriceID = mint_PriceNum
                ' No code in this file changes mint_ItemNum from 0.
                mobj_DestRow.ItemNum = mint_ItemNum

                mobj_DestRow.Descr = myRow("itm_name").ToString.Trim
                mobj_DestRow.UnitPrice = myRow("itm_rate")

                mobj_DestRow.AttendeesForItem = 1
                mobj_DestRow.MaxItemsAvail = 0

                ' The check ignores case, so a description such as "Gold Sponsor Table" is flagged
                ' as a sponsorship.
                mobj_DestRow.IsSponsorShip = IIf(mobj_DestRow.Descr.ToUpper.Contains("SPONSOR"), True, False)
                ' Keeps the source item key on the destination row.
                mobj_DestRow.Teasermessage = myRow("itm_pk")
                mobj_DestRow.DateCreated = Date.Now
                mobj_DestRow.DateChanged = Date.Now

                ' Hashtable.Add throws on a repeated key, so two items with the same trimmed
                ' itm_pk stop the whole step.
                mhst_EventPrice.Add(myRow("itm_pk").ToString.Trim, mobj_DestRow.EventPriceID)
                mobj_DestTable_EventPrice.Rows.Add(mobj_DestRow)

                mint_PriceNum += 1
            Next

            mobj_ConversionGateway.PopulateEventPriceTable(mobj_DestTable_EventPrice, True, True, Nothing)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString())
        End Try
    End Sub

    Public Sub AddEventHistory()
        Try
            Dim mint_SignUpNum As Integer = 1

            ' All five exports are loaded before the loops because the nested filters query them
            ' while iterating.
            mobj_SourceDataset_BIG.ReadXml(mstr_SourceConnectionString & "\imbilgrp.xml", System.Data.XmlReadMode.InferSchema)
            mobj_Message.AddMessage("BIG", StatusMessage.MessageType.Message)

            mobj_SourceDataset_BIH.ReadXml(mstr_SourceConnectionString & "\imbilhed.xml", System.Data.XmlReadMode.InferSchema)
            mobj_Message.AddMessage("BIH", StatusMessage.MessageType.Message)

            mobj_SourceDataset_BIL.ReadXml(mstr_SourceConnectionString & "\imbillin.xml", System.Data.XmlReadMode.InferSchema)
            mobj_Message.AddMessage("BIL", StatusMessage.MessageType.Message)

            mobj_SourceDataset_BIR.ReadXml(mstr_SourceConnectionString & "\imbilpar.xml", System.Data.XmlReadMode.InferSchema)
            mobj_Message.AddMessage("BIR", StatusMessage.MessageType.Message)

            mobj_SourceDataset_REL.ReadXml(mstr_SourceConnectionString & "\imrelationship.xml", System.Data.XmlReadMode.InferSchema)
            mobj_Message.AddMessage("REL", StatusMessage.MessageType.Message)

            Dim dvBIG As DataView = mobj_SourceDataset_BIG.Tables(0).DefaultView
            ' Since the columns are strings, big_orgfk > '0' is a text comparison: "10" passes
            ' because "1" sorts after "0", and an empty value fails.
            dvBIG.RowFilter = "big_parid = 'MMEVT' and big_parfk2 <> '' and big_orgfk > '0'"

            For Each rowBIG As DataRowView In dvBIG
                mobj_Message.AddMessage("  big_pk " & rowBIG("big_pk") & " big_parfk2 " & rowBIG("big_parfk2"), StatusMessage.MessageType.Message)

                Dim dvBIH As DataView = mobj_SourceDataset_BIH.Tables(0).DefaultView
                ' Setting RowFilter on the table's DefaultView replaces the filter from the
                ' previous group. Each loop level filters a different table, so the outer views
                ' are not disturbed.
                dvBIH.RowFilter = "bih_bigfk = '" & rowBIG("big_pk") & "'"

                For Each rowBIH As DataRowView In dvBIH

                    mobj_Message.AddMessage("    bih_pk " & rowBIH("bih_pk"), StatusMessage.MessageType.Message)

                    Dim dvBIL As DataView = mobj_SourceDataset_BIL.Tables(0).DefaultView
                    dvBIL.RowFilter = "bil_bihfk = '" & rowBIH("bih_pk") & "'"

                    For Each rowBIL As DataRowView In dvBIL
                        mobj_Message.AddMessage("      bil_pk " & rowBIL("bil_pk") & " bil_itmfk " & rowBIL("bil_itmfk"), StatusMessage.MessageType.Message)

                        Dim mobj_DestRow As dsEventSignUps.EventSignUpsRow = mobj_DestTable_EventSignUps.NewEventSignUpsRow()
                        ' Sign-up IDs rise by one for every billing line across all groups,
                        ' starting at 1 per call.
                        mobj_DestRow.EventSignUpID = mint_SignUpNum
                        mobj_DestRow.ProfileID = rowBIG("big_orgfk")
                        mobj_DestRow.OrgProfileID = mobj_DestRow.ProfileID
                        mobj_DestRow.EventID = rowBIG("big_parfk2")
                        ' Resolves the line's item through the map AddEventPrice built.
                        ' Hashtable.Item returns Nothing for a key it lacks.
                        mobj_DestRow.EventPriceID = mhst_EventPrice.Item(rowBIL("bil_itmfk").ToString.Trim)
                        ' Both fields are strings and are multiplied numerically through late
                        ' binding, so a rate of "12.50" and a quantity of "2" give 25.
                        mobj_DestRow.Amount = rowBIL("bil_rate") * rowBIL("bil_quantity")
                        mobj_DestRow.Quantity = rowBIL("bil_quantity")
                        Dim SignUpDate As String = mobj_ConversionGateway.IFNull(rowBIG("big_date"), "1/1/1900").ToString.Trim
                        If SignUpDate.ToString.ToUpper.Contains("T") Then
                            SignUpDate = Left(SignUpDate, SignUpDate.ToString.ToUpper.IndexOf("T"))
                        End If
                        ' Stored after the same truncation at T used for event dates.
                        mobj_DestRow.SignUpDate = SignUpDate

                        Dim mstr_profpk As String = ""
                        Dim dvREL As DataView = mobj_SourceDataset_REL.Tables(0).DefaultView
                        ' Finds the group's billing relationship. If several rows match, the last
                        ' one's rel_childfk wins, and if none match, mstr_profpk keeps its initial
                        ' value.
                        dvREL.RowFilter = "rel_pk = '" & rowBIG("big_billrelfk") & "'"

                        For Each rowREL As DataRowView In dvREL
                            mstr_profpk = rowREL("rel_childfk")
                        Next

                        ' The names come from the destination profiles loaded in GetWCData,
                        ' matched by the relationship's child key.
                        mobj_DestRow.FName = mhst_INDFName.Item(mstr_profpk)
                        mobj_DestRow.LName = mhst_INDLName.Item(mstr_profpk)
                        mobj_DestRow.DateCreated = Date.Now
                        mobj_DestRow.DateChanged = Date.Now

                        mobj_DestTable_EventSignUps.Rows.Add(mobj_DestRow)

                        mint_SignUpNum += 1

                    Next

                Next

            Next

            ' Every sign-up row from all groups is written in a single call at the end, so an
            ' exception earlier in the loops means none are written.
            mobj_ConversionGateway.PopulateEventSignUpsTable(mobj_DestTable_EventSignUps, True, True, Nothing)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Reads individual profiles (orgind = 0) whose uc2 casts to an integer above zero. The cast
    ''' fails on non-numeric uc2 values and ends the query.
    ''' </summary>
    Public Function GetWCData()
        '*** WC DATABASE ***
        Dim dtableIND As New DataTable

        mobj_DestinationDataAdapter.SelectCommand.CommandText = "select uc2, profileid, firstname, lastname from profile where orgind = 0 and cast(uc2 as integer) > 0 order by profileid"
        ' Uses the select command prepared in InitializeConversion, so that method must have run
        ' first.
        mobj_DestinationDataAdapter.Fill(dtableIND)

        mobj_Message.AddMessage("IND Fill " & dtableIND.Rows.Count, StatusMessage.MessageType.Message)

        For Each myRow As DataRow In dtableIND.Rows

            ' A repeated trimmed uc2 makes Hashtable.Add throw, which stops the conversion before
            ' any table is written.
            mhst_INDFName.Add(myRow("uc2").ToString.Trim, myRow("firstname"))
            mhst_INDLName.Add(myRow("uc2").ToString.Trim, myRow("lastname"))

        Next

    End Function

End Class
