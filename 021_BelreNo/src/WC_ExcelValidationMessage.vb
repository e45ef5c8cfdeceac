''' <summary>
''' Holds a validation message and the time it was last set: every assignment to Message, including
''' from the message constructor, stamps DateTime with Date.Now, and without one DateTime keeps its
''' default.
''' </summary>
Public Class WC_ExcelValidationMessage
    Inherits WelviNo.WC_DataStructureBase

    Private mstr_Message As String
    Private mdte_DateTime As Date

    Public Property Message() As String
        Set(ByVal value As String)
            mstr_Message = value
            mdte_DateTime = Date.Now
        End Set
        Get
            Return mstr_Message
        End Get
    End Property

    Public ReadOnly Property DateTime() As DateTime
        Get
            Return mdte_DateTime
        End Get
    End Property


    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal message As String)
        MyBase.New()
        Me.Message = message
    End Sub
End Class
