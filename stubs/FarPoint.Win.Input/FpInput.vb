' Stand-in for the commercial FarPoint.Win.Input numeric input controls, which no registry
' serves. Written from the program's own use of them: text boxes that take only a number,
' keep it within MinValue..MaxValue and show an FpDouble's DecimalPlaces when left or when the
' program's code sets it. The other properties the forms set are kept and do nothing.

Public Enum HorizontalAlignment
    Near
End Enum

Public Enum EditModeCursorPosition
    [End]
End Enum

Public Class LineBorder
    Public ReadOnly Color As Color

    Public Sub New(ByVal color As Color)
        Me.Color = color
    End Sub
End Class

''' <summary>
''' What FpDouble and FpInteger share: the key filter, and the range held on leaving or on a set.
''' </summary>
Public MustInherit Class NumericBox
    Inherits TextBox

    Public Property AlignHorz As HorizontalAlignment
    Public Property AllowClipboardKeys As Boolean
    Public Property AllowNull As Boolean
    Public Property Border As LineBorder
    Public Property ButtonMarginColor As Color
    Public Property EditModeCursorPosition As EditModeCursorPosition
    Public Property NullColor As Color
    Public Property MinValue As Double = Double.MinValue
    Public Property MaxValue As Double = Double.MaxValue

    Protected MustOverride ReadOnly Property TakesDecimals As Boolean

    ''' <summary>Shows a value already held within the range.</summary>
    Protected MustOverride Function Shown(ByVal value As Double, ByVal typed As String) As String

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        Dim kept As String = Text.Remove(SelectionStart, SelectionLength)
        Dim ok As Boolean = Char.IsControl(e.KeyChar) OrElse Char.IsDigit(e.KeyChar)
        If e.KeyChar = "."c Then ok = TakesDecimals AndAlso Not kept.Contains(".")
        If e.KeyChar = "-"c Then ok = MinValue < 0 AndAlso SelectionStart = 0 AndAlso Not kept.Contains("-")
        e.Handled = Not ok
        MyBase.OnKeyPress(e)
    End Sub

    ''' <summary>
    ''' A number set by the program's code shows as it does once left; what the user types goes
    ''' in by keys, not through here, and stays as typed until the box is left.
    ''' </summary>
    Public Overrides Property Text As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            Dim number As Double
            If Double.TryParse(value, number) Then
                Dim held As Double = Math.Max(MinValue, Math.Min(MaxValue, number))
                value = Shown(held, If(held = number, value, held.ToString()))
            End If
            MyBase.Text = value
        End Set
    End Property

    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        If Double.TryParse(Text, Nothing) Then
            Text = Text
        ElseIf AllowNull Then
            Text = ""
        Else
            Text = "0"
        End If
        MyBase.OnLeave(e)
    End Sub
End Class

Public Class FpDouble
    Inherits NumericBox

    Public Property DecimalPlaces As Integer
    Public Property FixedPoint As Boolean

    Protected Overrides ReadOnly Property TakesDecimals As Boolean
        Get
            Return True
        End Get
    End Property

    Protected Overrides Function Shown(ByVal value As Double, ByVal typed As String) As String
        Return If(FixedPoint, value.ToString("F" & DecimalPlaces), typed)
    End Function
End Class

Public Class FpInteger
    Inherits NumericBox

    Protected Overrides ReadOnly Property TakesDecimals As Boolean
        Get
            Return False
        End Get
    End Property

    Protected Overrides Function Shown(ByVal value As Double, ByVal typed As String) As String
        Return typed
    End Function
End Class
