' Holds one ProfileWidgets row in memory and writes it back as plain SQL text built by
' concatenation. Integer fields go in through ToString. Every string setter stores its value
' already wrapped as a SQL literal, so InsertWidget, UpdateWidget and DeleteWidget splice the
' fields in unchanged. Each method creates its own IG_Data object, runs one statement, disposes
' the object and rethrows any failure to the caller.
Imports System.Data.SqlClient
Public Class IG_ProfileWidget
    Private mint_WidgetID As Integer = 0
    Private mint_WidgetTypeID As Integer = 0
    Private mint_ProfileID As Integer = 0
    Private mstr_Name As String = "''"
    ''' <summary>
    ''' String fields start as '', an empty SQL string literal, so an unset field still fills its
    ''' slot in the VALUES list instead of leaving a gap between commas.
    ''' </summary>
    Private mstr_HTML As String = "''"
    Private mstr_DateCreated As String = "''"
    Private mstr_DateChanged As String = "''"
    Private mstr_ChangedBy As String = "''"

#Region " Properties "
    Public Property WidgetID() As Integer
        Get
            Return mint_WidgetID
        End Get
        Set(ByVal value As Integer)
            mint_WidgetID = value
        End Set
    End Property
    Public Property WidgetTypeID() As Integer
        Get
            Return mint_WidgetTypeID
        End Get
        Set(ByVal value As Integer)
            mint_WidgetTypeID = value
        End Set
    End Property
    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
        End Set
    End Property
    Public Property Name() As String
        Get
            Return mstr_Name
        End Get
        Set(ByVal value As String)
            ' Wraps the value in single quotes and doubles any embedded quote, so O'Brien is
            ' stored as 'O''Brien'. The getter returns this quoted form, so passing a value read
            ' from a getter back into a setter quotes it a second time.
            mstr_Name = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property HTML() As String
        Get
            Return mstr_HTML
        End Get
        Set(ByVal value As String)
            mstr_HTML = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property DateCreated() As String
        Get
            Return mstr_DateCreated
        End Get
        Set(ByVal value As String)
            mstr_DateCreated = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property DateChanged() As String
        Get
            Return mstr_DateChanged
        End Get
        Set(ByVal value As String)
            mstr_DateChanged = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal value As String)
            mstr_ChangedBy = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
#End Region
    Public Sub New()
        ' Sets the culture of the whole calling thread, not only of this object, so later ToString
        ' formatting of numbers and dates on that thread follows en-US.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

#Region " Methods "
    Public Sub InsertWidget()
        Try
            Dim DataObject As New IG_Data("")
            ' WidgetID is not in the column list and is not read back afterward, so mint_WidgetID
            ' keeps whatever value it had before the insert.
            DataObject.ExecuteInsertCommand("INSERT INTO ProfileWidgets(WidgetTypeID, ProfileID, Name, HTML, DateCreated, DateChanged, ChangedBy)" & _
                                            "VALUES(" & mint_WidgetTypeID.ToString & ", " & _
                                            mint_ProfileID.ToString & ", " & _
                                            mstr_Name & ", " & _
                                            mstr_HTML & ", " & _
                                            mstr_DateCreated & ", " & _
                                            mstr_DateChanged & ", " & _
                                            mstr_ChangedBy & ")", Nothing, Nothing)
            DataObject.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Sub UpdateWidget()
        Try
            Dim DataObject As New IG_Data("")
            ' Rewrites the row matching mint_WidgetID. ProfileID and DateCreated are left as
            ' stored, so changing those properties has no effect here.
            DataObject.ExecuteUpdateCommand("UPDATE ProfileWidgets SET WidgetTypeID = " & mint_WidgetTypeID.ToString & _
                                            " , Name = " & mstr_Name & _
                                            ", HTML = " & mstr_HTML & _
                                            " , DateChanged = " & mstr_DateChanged & _
                                            " , ChangedBy = " & mstr_ChangedBy & _
                                            " WHERE WidgetID = " & mint_WidgetID.ToString, Nothing, Nothing)
            DataObject.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Sub DeleteWidget()
        Try
            Dim DataObject As New IG_Data("")
            ' The DELETE runs through ExecuteUpdateCommand. If WidgetID was never set, the WHERE
            ' clause targets WidgetID 0.
            DataObject.ExecuteUpdateCommand("DELETE FROM ProfileWidgets WHERE WidgetID = " & mint_WidgetID.ToString, Nothing, Nothing)
            DataObject.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region
End Class
