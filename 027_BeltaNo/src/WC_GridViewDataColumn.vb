Public Class WC_GridViewDataColumn
    Inherits Telerik.Windows.Controls.GridViewDataColumn

    Private mstr_DataField As String = ""
    'This property is added for cases when we need to specify the column header for a column. It is
    'similar to the DataMemberBinding property which is overridden in this class.  This DataField
    'property is useful when using the WC_GridView.GridViewColumns object.
    Public Property DataField() As String
        Get
            Return mstr_DataField
        End Get
        Set(ByVal value As String)
            mstr_DataField = value
        End Set
    End Property

    ''' <summary>
    ''' Only stored here. Setting it changes nothing in this class.
    ''' </summary>
    Private mbol_IsSelectColumn As Boolean = False
    Public Property IsSelectColumn() As Boolean
        Get
            Return mbol_IsSelectColumn
        End Get
        Set(ByVal value As Boolean)
            mbol_IsSelectColumn = value
        End Set
    End Property

    Protected Overrides Sub OnInitialized(e As EventArgs)
        MyBase.OnInitialized(e)

        ' When a binding with a path exists, its path overwrites any DataField set in markup.
        ' Without a binding, DataField keeps what was assigned, or an empty string.
        If DataMemberBinding IsNot Nothing AndAlso DataMemberBinding.Path IsNot Nothing Then
            Me.DataField = DataMemberBinding.Path.Path
        End If
    End Sub

End Class
