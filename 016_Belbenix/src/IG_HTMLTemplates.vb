' Holds one HTMLTemplates row and writes it through IG_Data with insert, update and delete
' statements built from its fields. HTML and Title are stored already formatted as SQL string
' literals, so the statements concatenate them directly. Update and Delete match on ID, which
' Insert fills in or the caller sets.
Imports BelreNo

Imports System.Threading
Imports System.Globalization

Public Class IG_HTMLTemplates

#Region "Constructors"
    Sub New()
        'This sub defines us and then defines us to the US as this causes havoc when saving to the database.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
    End Sub
#End Region

#Region "Variables"
    Private mint_ID As Integer = 0
    Private mint_HTMLTemplateTypeID As Integer = 0
    ''' <summary>
    ''' Both defaults are the empty SQL literal, so an unset HTML or Title inserts an empty string.
    ''' </summary>
    Private mstr_HTML As String = "''"
    Private mstr_Title As String = "''"
    Private mint_Usernum As Integer = 0

#End Region

#Region "Properties"
    Public Property ID() As Integer
        Get
            Return mint_ID
        End Get
        Set(ByVal Value As Integer)
            mint_ID = Value
        End Set
    End Property
    Public Property HTMLTemplateTypeID() As Integer
        Get
            Return mint_HTMLTemplateTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_HTMLTemplateTypeID = Value
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the quoted form the setter stored, not the value given: setting Bob's
    ''' page reads back as 'Bob''s page'.
    ''' </summary>
    Public Property HTML() As String
        Get
            Return mstr_HTML
        End Get
        Set(ByVal Value As String)
            mstr_HTML = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' Quoted the same way as HTML.
    ''' </summary>
    Public Property Title() As String
        Get
            Return mstr_Title
        End Get
        Set(ByVal Value As String)
            mstr_Title = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Usernum() As Integer
        Get
            Return mint_Usernum
        End Get
        Set(ByVal Value As Integer)
            mint_Usernum = Value
        End Set
    End Property
#End Region
#Region "Methods"

    Public Sub InsertHTMLTemplates()
        Try
            Dim db As New IG_Data("")
            ' ID is replaced with whatever ExecuteInsertCommand returns.
            Me.mint_ID = db.ExecuteInsertCommand("Insert Into HTMLTemplates(HTMLTemplateTypeID, HTML, Title, Usernum)" & _
            "VALUES(" & Me.mint_HTMLTemplateTypeID.ToString & "," & _
                  " " & Me.mstr_HTML & "," & _
                  " " & Me.mstr_Title & "," & _
                  " " & Me.mint_Usernum.ToString & ")", Nothing, Nothing)
            db.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Sub UpdateHTMLTemplates()
        Try
            Dim db As New IG_Data("")
            db.ExecuteUpdateCommand("Update HTMLTemplates Set HTMLTemplateTypeID = " & Me.mint_HTMLTemplateTypeID.ToString & " , " &
                              "HTML = " & Me.mstr_HTML & " , " &
                              "Title = " & Me.mstr_Title & " , " &
                              "Usernum = " & Me.mint_Usernum.ToString & " Where ID = " & Me.mint_ID.ToString, Nothing, Nothing)
            db.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Sub DeleteHTMLTemplates()
        Try
            Dim db As New IG_Data("")
            db.ExecuteDeleteCommand("Delete From HTMLTemplates Where ID = " & Me.mint_ID.ToString, Nothing, Nothing)
            db.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub
#End Region

End Class
