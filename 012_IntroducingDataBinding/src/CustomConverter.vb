Imports System.Windows.Data
Imports System.Globalization
''' <summary>
''' A custom Value Converter
''' Specifies what can be converted
''' </summary>
''' <remarks></remarks>
<ValueConversion(GetType(String), GetType(Decimal))>
Public Class CustomConverter
    Implements IValueConverter

    ''' <summary>
    ''' Allows source-to-target value conversion
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="targetType"></param>
    ''' <param name="parameter"></param>
    ''' <param name="culture"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, _
                            ByVal parameter As Object, _
                            ByVal culture As System.Globalization.CultureInfo) As Object _
                            Implements IValueConverter.Convert
        If parameter IsNot Nothing Then
            ' The parameter is a composite format string; with "{0:N2}" and 1234.5 under en-US
            ' this gives "1,234.50".
            Return String.Format(culture, parameter.ToString, value)
        Else
            ' Without a parameter the source value is passed through as is.
            Return value
        End If
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, _
                                ByVal parameter As Object, _
                                ByVal culture As System.Globalization.CultureInfo) _
                                As Object _
                                Implements IValueConverter.ConvertBack

        ' Only Decimal and Decimal? targets are converted; any other target gets the value back
        ' unchanged.
        If targetType Is GetType(Decimal) OrElse targetType Is GetType(Nullable(Of Decimal)) Then
            Dim outValue As Decimal
            ' Text that parses keeps its amount, empty text yields Nothing for nullable targets,
            ' and any other text becomes 0.
            If Decimal.TryParse(value, outValue) Then
                Return CType(value, Decimal)
            ElseIf value.ToString() = String.Empty Then
                'return null, you can use it when working with Entity Framework
                'or nullable types
                Return Nothing
            Else : Return 0D
            End If
        Else
            Return value
        End If
    End Function
End Class
