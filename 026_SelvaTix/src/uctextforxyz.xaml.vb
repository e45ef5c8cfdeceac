Imports System.Windows

Public Class ucTextForXyz

    ''' <summary>
    ''' The registered name must stay equal to the CLR property name, since XAML and bindings look
    ''' the value up by that string.
    ''' </summary>
    Public Shared ReadOnly AssociationVerticalTypeIdProperty As DependencyProperty = DependencyProperty.Register("AssociationVerticalTypeId", GetType(Integer), GetType(ucTextForXyz), New PropertyMetadata(Nothing))
    Public Shared ReadOnly IsInternalDatabaseProperty As DependencyProperty = DependencyProperty.Register("IsInternalDatabase", GetType(Boolean), GetType(ucTextForXyz), New PropertyMetadata(Nothing))


    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Is this document from an internal or an external database
    ''' when document from an external database, disable requester
    ''' </summary>
    Public Property IsInternalDatabase() As Boolean
        Set(ByVal value As Boolean)
            ' XAML and bindings call SetValue directly and skip this setter, so no logic added
            ' here would run for them.
            Me.SetValue(IsInternalDatabaseProperty, value)
        End Set
        Get
            Return GetValue(IsInternalDatabaseProperty)
        End Get
    End Property

    ''' <summary>
    ''' Default association vertical type (Case, PO,...)
    ''' </summary>
    Public Property AssociationVerticalTypeId() As Integer
        Set(ByVal value As Integer)
            Me.SetValue(AssociationVerticalTypeIdProperty, value)
        End Set
        Get
            Return GetValue(AssociationVerticalTypeIdProperty)
        End Get
    End Property
End Class
