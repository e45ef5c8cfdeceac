' Loads web menu definitions from a worksheet read through OLE DB and copies each row, column by
' column, into a typed menu table. That table goes to the conversion gateway in one call. Callers
' set both connection strings, call InitializeConversion to build the source adapter and gateway,
' and call SetStatusMessage. They then call RunConversion, which reports completion through the
' message object. Menu IDs and parent IDs are copied straight from the sheet, so the hierarchy
' stays as written there.
Imports System.Data.OleDb

Public Class _Conv_WebMenuFromExcel
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Adding the component to the container lets the container dispose it with its other members.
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

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

#End Region


    Private mobj_ConversionGateway As Belbenix_Conversion
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""

    Private mobj_SourceConnectionObject As OleDbConnection
    Private mobj_SourceDataAdapter As OleDbDataAdapter


    Private mobj_SourceTable_WebMenu As New DataTable
    Private mobj_DestTable_WebMenu As New dsWebMenu.WebMenuDataTable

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
    ''' Only a source adapter is built here. Destination writes go entirely through the gateway,
    ''' which receives the destination string.
    ''' </summary>
    Public Sub InitializeConversion()

        Try

            'connection object to connect to the source database
            mobj_SourceConnectionObject = New OleDbConnection(mstr_SourceConnectionString)
            'initialize the data adapter 
            mobj_SourceDataAdapter = New OleDbDataAdapter
            'store the connection object in the data adapter
            mobj_SourceDataAdapter.SelectCommand = New OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout() = 360


            'instantiate the conversion object with the destination connection string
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
            ' The $ suffix is how the OLE DB spreadsheet providers address a whole worksheet. A
            ' row whose menuid is blank or not positive fails the filter and is left out.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [Sheet1$] where menuid > 0"

            mobj_SourceDataAdapter.Fill(mobj_SourceTable_WebMenu)

            For Each dr As DataRow In mobj_SourceTable_WebMenu.Rows
                Dim objMenuRowData As dsWebMenu.WebMenuRow
                objMenuRowData = mobj_DestTable_WebMenu.NewWebMenuRow

                ' CType on an empty cell, which arrives as DBNull, throws InvalidCastException.
                ' Every numeric and Boolean column must therefore be filled on every row, or the
                ' run fails before anything reaches the gateway.
                objMenuRowData.MenuID = CType(dr("menuid"), Integer)
                objMenuRowData.ParentMenuID = CType(dr("parentmenuid"), Integer)
                ' Menu text is not trimmed, so leading and trailing spaces are kept. The text
                ' columns below are trimmed, and empty cells there become "".
                objMenuRowData.MenuText = dr("menutext").ToString
                objMenuRowData.ImageURL = dr("imageurl").ToString.Trim
                objMenuRowData.NavigateURL = dr("navigateurl").ToString.Trim
                objMenuRowData.PopOutImageURL = dr("popoutimageurl").ToString.Trim
                objMenuRowData.SeperatorImageURL = dr("seperatorimageurl").ToString.Trim
                ' A numeric cell converts to True when it is non-zero, so 1 gives True and 0 gives
                ' False.
                objMenuRowData.Hide = CType(dr("hide"), Boolean)
                objMenuRowData.AutoCreateSubMenusFromContentTypeID = CType(dr("autocreatesubmenusfromcontenttypeid"), Integer)
                objMenuRowData.SortIndex = CType(dr("sortindex"), Integer)
                objMenuRowData.NavigateURLTarget = dr("navigateurltarget").ToString.Trim
                objMenuRowData.ActualURL = dr("actualurl").ToString.Trim
                objMenuRowData.Domain = dr("domain").ToString.Trim
                objMenuRowData.ExternalLink = CType(dr("externallink"), Boolean)
                objMenuRowData.AdvancedCMS = CType(dr("advancedcms"), Boolean)

                mobj_DestTable_WebMenu.Rows.Add(objMenuRowData)

            Next

            ' Unlike the other converters, this call passes True for both flags. It is made even
            ' when the sheet produced no rows.
            mobj_ConversionGateway.PopulateWebMenuTable(mobj_DestTable_WebMenu, True, True, Nothing)

            ' If SetStatusMessage was never called, this throws a NullReferenceException, which
            ' comes back wrapped by the catch below.
            mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)

        Catch ex As Exception
            ' Rethrows the innermost exception's full text, stack trace included, as the message
            ' of a plain Exception.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub

    
End Class
