' Binding converters for WPF that turn bound values into display values. Booleans become a red or
' black brush, Yes/No text, Visibility, or their negation. Collection views and strings become
' Visibility depending on whether they hold anything, and strings can be changed to lower or upper
' case. Most Convert methods first compare the value's exact runtime type and throw
' InvalidOperationException on a mismatch. Of the eleven converters, only the Yes/No and inverse
' boolean-to-visibility ones implement ConvertBack; the rest throw there, so they fit only one-way
' bindings.
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Data
Imports System.Windows.Media
''' <summary>
''' ValueConversion only records the intended source and target types for tools; WPF does not
''' enforce it, so the type checks inside Convert are what reject wrong input.
''' </summary>
<ValueConversion(GetType(Boolean), GetType(Color))> _
Public Class WC_BooleanToColorConverter
    Implements IValueConverter
    Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ''  input should always be boolean
        If value.GetType IsNot GetType(Boolean) Then
            Throw New InvalidOperationException("The value type must be a boolean")
        End If
        ''  return based on boolean value
        If CBool(value) Then
            ' True maps to a red brush and False to black. A flag bound to Foreground therefore
            ' colours the text red when set. A new brush is created on each call.
            Return New SolidColorBrush(Colors.Red)
        Else
            Return New SolidColorBrush(Colors.Black)
        End If
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Throw New NotImplementedException
    End Function
End Class
<ValueConversion(GetType(Boolean), GetType(String))> _
Public Class WC_BooleanToYesNoConverter
    Implements IValueConverter

    ''' <summary>
    ''' The capitalised pair is what Convert emits; the lower-case pair is what ConvertBack compares
    ''' against after lowering its input.
    ''' </summary>
    Private Const strYes As String = "Yes"
    Private Const strNo As String = "No"
    Private Const strYes2 As String = "yes"
    Private Const strNo2 As String = "no"

    Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ''  input should always be boolean
        If value.GetType IsNot GetType(Boolean) Then
            Throw New InvalidOperationException("The value type must be a boolean")
        End If
        ''  return based on boolean value
        If CBool(value) Then
            Return strYes
        Else
            Return strNo
        End If
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        If value.GetType IsNot GetType(String) Then
            Throw New InvalidOperationException("The value type must be a string")
        End If
        ' Lowering first makes the match case-insensitive: "YES" and "Yes" give True and "No"
        ' gives False. "Y", or " yes" with a leading space, falls through to the exception.
        If value.ToString.ToLower = strYes2 Then
            Return True
        ElseIf value.ToString.ToLower = strNo2 Then
            Return False
        Else
            ' A string that is neither word raises InvalidCastException, while a non-string raises
            ' InvalidOperationException above, so callers can tell the two failures apart.
            Throw New InvalidCastException("The string value to convert back to boolean must be yes or no")
        End If
    End Function
End Class

<ValueConversion(GetType(ListCollectionView), GetType(Boolean))> _
Public Class WC_EmptyCollectionToBooleanConverter
    Implements IValueConverter

    Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ''  find out if list collection view is empty
        Dim blnIsEmpty As Boolean = False

        ' A missing view is answered with False before any type check is made.
        If value Is Nothing Then
            blnIsEmpty = False
        Else
            ' The test is for the exact type ListCollectionView, so an instance of a subclass is
            ' rejected as well.
            If value.GetType IsNot GetType(ListCollectionView) Then
                Throw New InvalidOperationException("The value type must be a ListCollectionView")
            End If
            If CType(value, ListCollectionView).Count > 0 Then
                blnIsEmpty = True
            Else
                blnIsEmpty = False
            End If
        End If
        Return blnIsEmpty
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        ''  Convert Back should not be used
        Throw New InvalidOperationException("ConvertBack is not supported.")
    End Function
End Class

''' <summary>
''' Shows the bound element only when the view has at least one item.
''' </summary>
<ValueConversion(GetType(ListCollectionView), GetType(Visibility))> _
Public Class WC_EmptyCollectionToVisibilityConverter
    Implements IValueConverter

    Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ''  find out if list collection view is empty
        If value Is Nothing Then
            ' Collapsed also removes the element from layout, unlike Hidden, so an absent view
            ' frees the element's space.
            Return Visibility.Collapsed
        Else
            If value.GetType IsNot GetType(ListCollectionView) Then
                Throw New InvalidOperationException("The value type must be a ListCollectionView")
            End If
            ' Count is the number of items the view exposes after any filter. A view over a
            ' non-empty source whose filter removes every item therefore collapses the element.
            If CType(value, ListCollectionView).Count > 0 Then
                Return Visibility.Visible
            Else
                Return Visibility.Collapsed
            End If
        End If
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        ''  Convert Back should not be used
        Throw New InvalidOperationException("ConvertBack is not supported.")
    End Function
End Class

''' <summary>
''' Shows the bound element for any non-empty string.
''' </summary>
<ValueConversion(GetType(String), GetType(Visibility))> _
Public Class WC_EmptyStringToVisibilityConverter
    Implements IValueConverter

    Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ''  Value type is a string
        If value.GetType IsNot GetType(String) Then
            Throw New InvalidOperationException("The value type to convert to a visibility state must be string.")
        End If
        ' Only the empty string has length below one; a string of spaces has positive length and
        ' stays Visible.
        If value.ToString.Length <= 0 Then
            Return Visibility.Collapsed
        Else
            Return Visibility.Visible
        End If
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        ''  Convert back should not be used.
        Throw New InvalidOperationException("ConvertBack is not supported.")
    End Function
End Class

''' <summary>
''' Negated visibility: True collapses the element and False shows it, for example to hide a control
''' while a busy flag is set.
''' </summary>
<ValueConversion(GetType(Boolean), GetType(Visibility))> _
Public Class WC_InverseBooleanToVisibilityConverter
    Implements System.Windows.Data.IValueConverter
    Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ''  input should always be boolean
        If value.GetType IsNot GetType(Boolean) Then
            Throw New InvalidOperationException("The value type to convert to a visibility state must be boolean.")
        End If
        ''  return based on boolean value
        If CBool(value) Then
            Return Visibility.Collapsed
        Else
            Return Visibility.Visible
        End If
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        ''  input should always be boolean
        If value.GetType IsNot GetType(Boolean) Then
            Throw New InvalidOperationException("The value type to convert to a visibility state must be boolean.")
        End If
        ''  return based on boolean value
        If CBool(value) Then
            Return Visibility.Visible
        Else
            Return Visibility.Collapsed
        End If
    End Function

End Class
''' <summary>
''' Reverse of the empty-collection visibility converter: the element is shown only when the view is
''' absent or has no items.
''' </summary>
<ValueConversion(GetType(ListCollectionView), GetType(Visibility))> _
Public Class WC_InverseEmptyCollectionToVisibilityConverter
    Implements IValueConverter

    Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ''  find out if list collection view is empty
        If value Is Nothing Then
            ' Nothing counts as empty here, so the element is Visible when no view is bound, the
            ' opposite of the non-inverse converter.
            Return Visibility.Visible
        Else
            If value.GetType IsNot GetType(ListCollectionView) Then
                Throw New InvalidOperationException("The value type must be a ListCollectionView")
            End If
            If CType(value, ListCollectionView).Count > 0 Then
                Return Visibility.Collapsed
            Else
                Return Visibility.Visible
            End If
        End If
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        ''  Convert Back should not be used
        Throw New InvalidOperationException("ConvertBack is not supported.")
    End Function
End Class
''' <summary>
''' Reverse of the empty-string converter: the element is shown only for the empty string.
''' </summary>
<ValueConversion(GetType(String), GetType(Visibility))> _
Public Class WC_InverseEmptyStringToVisibilityConverter
    Implements IValueConverter

    Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ''  Value type is a string
        If value.GetType IsNot GetType(String) Then
            Throw New InvalidOperationException("The value type to convert to a visibility state must be string.")
        End If
        ' A string of spaces has positive length, so it collapses the element here.
        If value.ToString.Length <= 0 Then
            Return Visibility.Visible
        Else
            Return Visibility.Collapsed
        End If
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        ''  Convert back should not be used.
        Throw New InvalidOperationException("ConvertBack is not supported.")
    End Function
End Class

''' <summary>
''' One-way lower-casing of a bound string; non-string values throw.
''' </summary>
<ValueConversion(GetType(String), GetType(String))> _
Public Class WC_StringToLowerCaseConverter
    Implements System.Windows.Data.IValueConverter

    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ''  value should be a string
        If value.GetType IsNot GetType(String) Then
            Throw New InvalidOperationException("The value type must be a string")
        End If

        ' ToLower without arguments follows the current thread culture rather than the culture
        ' argument the binding passes in.
        Return value.ToString.ToLower
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Throw New NotImplementedException("StringToLowerCaseConverter does not include a ConvertBack function")
    End Function
End Class

''' <summary>
''' One-way upper-casing of a bound string; non-string values throw.
''' </summary>
<ValueConversion(GetType(String), GetType(String))> _
Public Class WC_StringToUpperCaseConverter
    Implements System.Windows.Data.IValueConverter

    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ''  value should be a string
        If value.GetType IsNot GetType(String) Then
            Throw New InvalidOperationException("The value type must be a string")
        End If

        ' ToUpper without arguments likewise follows the current thread culture rather than the
        ' culture argument.
        Return value.ToString.ToUpper
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Throw New NotImplementedException("StringToLowerCaseConverter does not include a ConvertBack function")
    End Function
End Class


''' <summary>
''' Negates a Boolean for a binding, so that true in the source becomes false on the target and the
''' reverse.
''' </summary>
Public Class WC_BooleanToOppositeBooleanConverter
    Implements IValueConverter

#Region "Convert"

    Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IValueConverter.Convert
        ' The check is on the target property's type, not on the value. The target must be exactly
        ' Boolean, so a Nullable(Of Boolean) target type is rejected here.
        If targetType IsNot GetType(Boolean) Then
            Throw New InvalidOperationException("The target must be a boolean")
        End If
        ' In Visual Basic, CType of Nothing to Boolean gives False, so a null source yields True.
        ' A value CType can convert, such as the string "True", is converted before it is negated.
        Return Not CType(value, Boolean)
    End Function

#End Region

#Region "ConvertBack"

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        ' Throws NotSupportedException, where the other one-way converters above throw
        ' InvalidOperationException or NotImplementedException.
        Throw New NotSupportedException()
    End Function

#End Region

End Class
