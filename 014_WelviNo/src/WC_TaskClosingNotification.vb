''' <summary>
''' Plain data holder for a task-closing notice: a task ID, recipient, subject, message body, an
''' HTML flag and survey content given either as text or as a URL. Every property is a bare get/set
''' over a private field with no validation, so Nothing or any string is stored as given, and the
''' fields start at 0, empty strings and False. Each property is tagged WC_DataStructure(True).
''' Unlike the record classes beside it, it does not inherit WC_DataStructureBase and raises no
''' change notification. Keeping SurveyText blank when SurveyURL is set is left to callers, as
''' neither setter touches the other field.
''' </summary>
Public Class WC_TaskClosingNotification

    Private mint_TaskID As Integer = 0
    Private mstr_EmailTo As String = ""
    Private mbol_IsHTML As Boolean = False
    Private mstr_Message As String = ""
    Private mstr_Subject As String = ""
    Private mstr_SurveyText As String = "" 'HTML as Text converted from Object "Control" in Wincommand which is then rendered on the clients viewer
    Private mstr_SurveyURL As String = "" 'If SurveyURL is NOT blank, SurveyText should be blanked
#Region "Properties"

    <WC_DataStructure(True)> _
    Public Property TaskID() As Integer
        Get
            Return mint_TaskID
        End Get
        Set(ByVal value As Integer)
            mint_TaskID = value
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property EmailTo() As String
        Get
            Return mstr_EmailTo
        End Get
        Set(ByVal value As String)
            mstr_EmailTo = value
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property Message() As String
        Get
            Return mstr_Message
        End Get
        Set(ByVal value As String)
            mstr_Message = value
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property Subject() As String
        Get
            Return mstr_Subject
        End Get
        Set(ByVal value As String)
            mstr_Subject = value
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property IsHTML() As Boolean
        Get
            Return mbol_IsHTML
        End Get
        Set(ByVal value As Boolean)
            mbol_IsHTML = value
        End Set
    End Property


#End Region

    <WC_DataStructure(True)> _
    Public Property SurveyText() As String
        Get
            Return mstr_SurveyText
        End Get
        Set(ByVal value As String)
            mstr_SurveyText = value
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property SurveyURL() As String
        Get
            Return mstr_SurveyURL
        End Get
        Set(ByVal value As String)
            mstr_SurveyURL = value
        End Set
    End Property

End Class
