' Stand-in for the commercial edit controls (namespaces Janus.Windows.GridEX.EditControls and
' Janus.Windows.CalendarCombo): NumericEditBox is a TextBox with a numeric Value, CalendarCombo a
' DateTimePicker.
Imports System.Globalization

Namespace Janus.Windows.GridEX.EditControls
    Public Class NumericEditBox
        Inherits TextBox
        Private _allineamento As TextAlignment
        Public Property DecimalDigits As Integer
        Public Property ValueType As NumericEditValueType

        ' Always a number (Decimal): 0 when the box is empty; a String is accepted too.
        Public Property Value As Object
            Get
                Dim d As Decimal
                If Decimal.TryParse(Text, NumberStyles.Number, CultureInfo.CurrentCulture, d) Then Return d
                Return 0D
            End Get
            Set(v As Object)
                Dim d As Decimal
                If v Is Nothing OrElse IsDBNull(v) OrElse Not Decimal.TryParse(Convert.ToString(v), NumberStyles.Number, CultureInfo.CurrentCulture, d) Then d = 0D
                Text = If(DecimalDigits > 0, d.ToString(), Math.Round(d).ToString())
            End Set
        End Property

        Public Property TextAlignment As TextAlignment
            Get
                Return _allineamento
            End Get
            Set(value As TextAlignment)
                _allineamento = value
                TextAlign = If(value = TextAlignment.Far, HorizontalAlignment.Right, If(value = TextAlignment.Center, HorizontalAlignment.Center, HorizontalAlignment.Left))
            End Set
        End Property

        ' Only digits (and the decimal separator when DecimalDigits > 0) can be typed.
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar) Then Return
            e.Handled = Not (DecimalDigits > 0 AndAlso e.KeyChar.ToString() = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
        End Sub
    End Class
End Namespace

Namespace Janus.Windows.CalendarCombo
    Public Enum DateFormat
        [Short] = 0
        [Long] = 1
        Custom = 2
    End Enum

    Public Enum VisualStyle
        Standard = 0
        Office2007 = 1
    End Enum

    Public Class DropDownCalendar
        Public Property VisualStyle As VisualStyle
    End Class

    ' Value and ValueChanged come from DateTimePicker (raised also when code sets the value).
    Public Class CalendarCombo
        Inherits DateTimePicker
        Private _formato As DateFormat
        Public ReadOnly Property DropDownCalendar As New DropDownCalendar
        Public Property VisualStyle As VisualStyle

        Public Property DateFormat As DateFormat
            Get
                Return _formato
            End Get
            Set(value As DateFormat)
                _formato = value
                Format = If(value = DateFormat.Custom, DateTimePickerFormat.Custom, If(value = DateFormat.Long, DateTimePickerFormat.Long, DateTimePickerFormat.Short))
            End Set
        End Property
    End Class
End Namespace
