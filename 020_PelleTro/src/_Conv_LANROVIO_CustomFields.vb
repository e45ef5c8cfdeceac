' Reads three custom values per organization from a source table over OLE DB and copies them into
' a typed ProfileCustomFields table. That table then goes to the conversion gateway in a single
' batch for the destination database. InitializeConversion builds the source adapter and the
' gateway, and SetStatusMessage supplies the message sink, so both must run before RunConversion.
' Each source row yields zero to three destination rows, one for each of its three columns that
' passes its check, and all of them are keyed by the row's ID. Errors reach the caller as a new
' exception holding the innermost error's text.
Imports WelviNo
Imports BelreNo

Public Class _Conv_LANROVIO_CustomFields
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

#End Region

    ''' <summary>
    ''' This object is built from the destination connection string. RunConversion uses it for the
    ''' null-replacing read of ocu_custom002 and for the final batch write.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion

    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""

    Private mobj_SourceConnectionObject As OleDb.OleDbConnection
    Private mobj_SourceDataAdapter As OleDb.OleDbDataAdapter

    Private mobj_SourceTable_ProfileCustomFields As New DataTable
    ''' <summary>
    ''' New rows collect here across the whole loop and reach the gateway in one call at the end.
    ''' Neither table is cleared between runs.
    ''' </summary>
    Private mobj_DestTable_ProfileCustomFields As New dsProfileCustomFields.ProfileCustomFieldsDataTable

    Private mobj_Message As StatusMessage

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

    ''' <summary>
    ''' Creates the source connection and adapter without opening them, because Fill handles opening
    ''' and closing. It also creates the gateway, and any exception goes back to the caller.
    ''' </summary>
    Public Sub InitializeConversion()

        Try

            mobj_SourceConnectionObject = New OleDb.OleDbConnection(mstr_SourceConnectionString)

            mobj_SourceDataAdapter = New OleDb.OleDbDataAdapter

            mobj_SourceDataAdapter.SelectCommand = New OleDb.OleDbCommand

            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)

        mobj_Message = StatusMessage

    End Sub

    Public Sub RunConversion()

        Try

            ' ocu_orgfk is aliased to ID, which becomes ProfileID. The WHERE clause keeps rows in
            ' which at least one of the three columns is positive, casting ocu_custom002 to
            ' integer for that test.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select ocu_orgfk as ID, ocu_custom002, ocu_custom040, ocu_custom041 from mmorgcus where cast(ocu_custom002 as integer) > 0 or ocu_custom040 > 0 or ocu_custom041 > 0"

            mobj_SourceDataAdapter.Fill(mobj_SourceTable_ProfileCustomFields)

            Dim lngRecordCount As Integer = mobj_SourceTable_ProfileCustomFields.Rows.Count

            For Each objDataRow As DataRow In mobj_SourceTable_ProfileCustomFields.Rows

                ' All three raw values are logged for every fetched row before any of them is
                ' checked.
                mobj_Message.AddMessage("002:  " & objDataRow("ocu_custom002").ToString.Trim & " 040:  " & objDataRow("ocu_custom040").ToString.Trim & " 041:  " & objDataRow("ocu_custom041").ToString.Trim, StatusMessage.MessageType.Message)

                ' The trimmed value is compared as a string against "_", not as a number, before
                ' it is converted.
                If mobj_ConversionGateway.IFNull(objDataRow("ocu_custom002"), "").ToString.Trim > "_" Then

                    Dim objNewRow As dsProfileCustomFields.ProfileCustomFieldsRow

                    objNewRow = mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow

                    objNewRow.ProfileID = CInt(objDataRow("ID"))
                    objNewRow.CustomFieldID = 1
                    ' CInt followed by ToString normalizes the text, so " 007 " is stored as "7".
                    ' Text that is not numeric makes CInt throw, which ends the run through the
                    ' Catch below.
                    objNewRow.FieldValue = CInt(objDataRow("ocu_custom002").ToString.Trim).ToString.Trim

                    mobj_DestTable_ProfileCustomFields.Rows.Add(DirectCast(objNewRow, DataRow))

                End If

                ' The column value is compared with 0 late-bound, so the kind of comparison
                ' follows whatever type the provider returned for the column.
                If objDataRow("ocu_custom040") > 0 Then

                    Dim objNewRow As dsProfileCustomFields.ProfileCustomFieldsRow

                    objNewRow = mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow

                    objNewRow.ProfileID = CInt(objDataRow("ID"))
                    objNewRow.CustomFieldID = 1
                    objNewRow.FieldValue = CInt(objDataRow("ocu_custom040").ToString.Trim).ToString.Trim

                    mobj_DestTable_ProfileCustomFields.Rows.Add(DirectCast(objNewRow, DataRow))

                End If

                If objDataRow("ocu_custom041") > 0 Then

                    Dim objNewRow As dsProfileCustomFields.ProfileCustomFieldsRow

                    objNewRow = mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow

                    objNewRow.ProfileID = CInt(objDataRow("ID"))
                    objNewRow.CustomFieldID = 1
                    objNewRow.FieldValue = CInt(objDataRow("ocu_custom041").ToString.Trim).ToString.Trim

                    mobj_DestTable_ProfileCustomFields.Rows.Add(DirectCast(objNewRow, DataRow))

                End If

            Next

            ' The gateway is called only when at least one row was built, so a run that finds
            ' nothing writes nothing.
            If mobj_DestTable_ProfileCustomFields.Rows.Count > 0 Then

                mobj_ConversionGateway.PopulateProfileCustomFieldsTable(mobj_DestTable_ProfileCustomFields, False, False, Nothing)

            End If

            mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)

        Catch ex As Exception

            ' The original exception type is replaced by a plain Exception whose message is the
            ' innermost error's full text.
            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Sub

End Class
