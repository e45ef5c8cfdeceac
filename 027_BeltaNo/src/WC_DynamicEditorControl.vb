' Control that keeps a Type in a registered dependency property and, once initialized, branches on
' that type's full name in lowercase.
Imports BelreNo
Imports System.Windows

Public Class WC_DynamicEditorControl
    Inherits Controls.Control

    Public Sub New()
        MyBase.New()
    End Sub

#Region "Property Declarations"

    Public Shared mobj_PropertyChangedCallback As New PropertyChangedCallback(AddressOf DataTypeChanged)
    Public Shared mobj_MetaData As New PropertyMetadata(mobj_PropertyChangedCallback)
    ''' <summary>
    ''' DataType reads and writes through this field, and the callback in the metadata runs on each
    ''' value change.
    ''' </summary>
    Public Shared mobj_DataType As DependencyProperty = DependencyProperty.Register("MultiLine", GetType(Type), GetType(Windows.Controls.Control), mobj_MetaData)


    Public Property DataType As Type
        Get
            Return GetValue(mobj_DataType)
        End Get
        Set(ByVal value As Type)
            SetValue(mobj_DataType, value)
        End Set
    End Property

#End Region

#Region "Event Handlers"

    Private Shared Sub DataTypeChanged(Sender As DependencyObject, args As DependencyPropertyChangedEventArgs)
    End Sub

#End Region

#Region "API Overrides"

    Protected Overrides Sub OnInitialized(e As EventArgs)
        MyBase.OnInitialized(e)

        ' DataType must be set before initialization ends, as in XAML; if it is Nothing, ToString
        ' throws. A String type gives "system.string".
        Select Case Me.DataType.ToString.ToLower.Trim
            Case = "system.string"
            Case Else
                'Do nothing
        End Select

    End Sub

#End Region

End Class
