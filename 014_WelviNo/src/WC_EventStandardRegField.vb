''' <summary>
''' Per-event setting for one standard registration field, saying whether the field is shown and
''' whether it is required; it is a plain holder whose setters only store values and raise no
''' notifications.
''' </summary>
Public Class WC_EventStandardRegField
    Inherits WC_DataStructureBase

    Public Sub New()
        MyBase.New()
    End Sub

    Private mint_EventID As Int32 = 0
    Private mstr_FieldName As String = ""
    ''' <summary>
    ''' Fields start visible and optional, so a field that was never configured appears but does not
    ''' have to be filled in.
    ''' </summary>
    Private mbol_Visible As Boolean = True
    Private mbol_Required As Boolean = False

    <WC_DataStructure(True)> _
    Public Property EventID() As Int32
        Get
            Return mint_EventID
        End Get
        Set(ByVal Value As Int32)
            mint_EventID = Value
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property FieldName() As String
        Get
            Return mstr_FieldName
        End Get
        Set(ByVal Value As String)
            mstr_FieldName = Value
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Visible() As Boolean
        Get
            Return mbol_Visible
        End Get
        Set(ByVal Value As Boolean)
            mbol_Visible = Value
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Required() As Boolean
        Get
            Return mbol_Required
        End Get
        Set(ByVal Value As Boolean)
            mbol_Required = Value
        End Set
    End Property


End Class
