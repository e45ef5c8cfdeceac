' Builds a TextBlock's text from several formatted parts. On initialization, the BindingStrings
' list becomes one MultiBinding, and its first binding is the data item itself. The later bindings
' follow the parts in order. A private converter formats each part with those values and joins the
' results. The list must be complete by the time OnInitialized runs. The converter keeps the same
' list and reads one value per part, so a part added later has no value at its index.
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data
Imports System.Windows.Markup

''' <summary>
''' Text made of one or more WC_BindingString parts. Each part formats its FormatString with the
''' data item as {0} and its binding's value as {1}; the parts are joined in order.
''' </summary>
<ContentProperty("BindingStrings")>
Public Class WC_FormattedStringDataBinding
    Inherits TextBlock

    Private ReadOnly mobj_BindingStrings As New List(Of WC_BindingString)

    Public ReadOnly Property BindingStrings As List(Of WC_BindingString)
        Get
            Return mobj_BindingStrings
        End Get
    End Property

    Protected Overrides Sub OnInitialized(e As EventArgs)
        MyBase.OnInitialized(e)

        Dim lobj_MultiBinding As New MultiBinding With {.Converter = New FormatConverter(mobj_BindingStrings)}
        ' An empty Binding yields the DataContext itself. It sits at index 0, which Convert reads
        ' as {0} for every part.
        lobj_MultiBinding.Bindings.Add(New Binding())
        For Each lobj_Part As WC_BindingString In mobj_BindingStrings
            ' A part with no Binding still gets an empty one, so each part's value stays exactly
            ' one index ahead of the part. Its {1} is then the data item too.
            lobj_MultiBinding.Bindings.Add(If(lobj_Part.Binding, New Binding()))
        Next
        SetBinding(TextProperty, lobj_MultiBinding)
    End Sub

    Private Class FormatConverter
        Implements IMultiValueConverter

        Private ReadOnly mobj_Parts As List(Of WC_BindingString)

        Public Sub New(Parts As List(Of WC_BindingString))
            mobj_Parts = Parts
        End Sub

        Public Function Convert(values() As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IMultiValueConverter.Convert
            Dim lobj_Text As New System.Text.StringBuilder
            For lint_Index As Integer = 0 To mobj_Parts.Count - 1
                ' Part 0 reads values(1), part 1 reads values(2), and so on, because values(0) is
                ' the data item.
                Dim lobj_Value As Object = values(lint_Index + 1)
                ' UnsetValue arrives while a binding has no value yet. Turning it into Nothing
                ' makes String.Format write empty text instead of the sentinel's name.
                If lobj_Value Is DependencyProperty.UnsetValue Then lobj_Value = Nothing
                Dim lobj_Item As Object = If(values(0) Is DependencyProperty.UnsetValue, Nothing, values(0))
                ' A Nothing FormatString falls back to "{1}". For example, "{1:N2} due" with a
                ' value of 3.5 gives "3.50 due" under an English culture.
                lobj_Text.Append(String.Format(culture, If(mobj_Parts(lint_Index).FormatString, "{1}"), lobj_Item, lobj_Value))
            Next
            Return lobj_Text.ToString()
        End Function

        Public Function ConvertBack(value As Object, targetTypes() As Type, parameter As Object, culture As CultureInfo) As Object() Implements IMultiValueConverter.ConvertBack
            Throw New NotSupportedException()
        End Function
    End Class

End Class

''' <summary>
''' One part of a WC_FormattedStringDataBinding: a binding and the format its value is shown in.
''' </summary>
<ContentProperty("Binding")>
Public Class WC_BindingString

    ''' <summary>
    ''' By default only the bound value is shown, and the data item ({0}) is ignored.
    ''' </summary>
    Private mstr_FormatString As String = "{1}"
    Private mobj_Binding As BindingBase = Nothing

    Public Property FormatString As String
        Get
            Return mstr_FormatString
        End Get
        Set(value As String)
            mstr_FormatString = value
        End Set
    End Property

    Public Property Binding As BindingBase
        Get
            Return mobj_Binding
        End Get
        Set(value As BindingBase)
            mobj_Binding = value
        End Set
    End Property

End Class
