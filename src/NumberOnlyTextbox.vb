''' <summary>
''' Keeps a TextBox to numbers: digits and editing keys such as Backspace pass, and every other
''' character is refused. AllowDecimal lets the decimal point through, and AllowMultipleDecimals
''' lets more than one through, as in a version such as 1.0.2. Every KeyDown of the box is handed
''' to the given handler.
''' </summary>
Public Class NumberOnlyTextbox

    Private WithEvents Box As TextBox
    Private ReadOnly AllowDecimal As Boolean
    Private ReadOnly AllowMultipleDecimals As Boolean

    Public Sub New(ByVal Box As TextBox, ByVal AllowDecimal As Boolean, ByVal AllowMultipleDecimals As Boolean, ByVal OnKeyDown As KeyEventHandler)
        Me.Box = Box
        Me.AllowDecimal = AllowDecimal
        Me.AllowMultipleDecimals = AllowMultipleDecimals
        AddHandler Box.KeyDown, OnKeyDown
    End Sub

    Private Sub Box_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Box.KeyPress
        If Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar) Then Return
        If e.KeyChar = "."c AndAlso AllowDecimal AndAlso (AllowMultipleDecimals OrElse Not Box.Text.Contains(".")) Then Return
        e.Handled = True
    End Sub

End Class
