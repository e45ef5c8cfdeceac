Imports System.Globalization

''' <summary>
''' The opposite of a Boolean, both ways (ucAtlasLiteReports' "BooleanOpposite").
''' </summary>
Public Class WC_Converter_BooleanOpposite
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Return Not CBool(value)
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Return Not CBool(value)
    End Function

End Class

''' <summary>
''' Visible when the bound value holds something (not Nothing, not DBNull, not empty text, not 0),
''' else collapsed (the application resource "Converter_IsNotNullToVisibility").
''' </summary>
Public Class WC_Converter_IsNotNullToVisibility
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        If value Is Nothing OrElse IsDBNull(value) Then Return Visibility.Collapsed
        If TypeOf value Is String AndAlso String.IsNullOrWhiteSpace(CStr(value)) Then Return Visibility.Collapsed
        If TypeOf value Is Integer AndAlso CInt(value) = 0 Then Return Visibility.Collapsed
        Return Visibility.Visible
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotSupportedException()
    End Function

End Class
