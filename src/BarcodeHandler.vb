''' <summary>
''' Scan mode for a keyboard scanner. The button starts scanning (when the screen's callback
''' allows it) and stops it again. While scanning, the scanner types a code and Enter into the
''' input box; the code goes to barcodeHandlerCallBackFound, and the box is cleared for the next one.
''' </summary>
Public Class BarcodeHandler
    Private callback As BarcodeHandlerCallback
    Private WithEvents input As TextBox
    Private WithEvents button As Button
    Private startText As String
    Private scanning As Boolean

    Public Sub New(ByVal callback As BarcodeHandlerCallback, ByVal input As TextBox, ByVal button As Button)
        Me.callback = callback
        Me.input = input
        Me.button = button
        startText = button.Text
    End Sub

    Private Sub button_Click(sender As Object, e As EventArgs) Handles button.Click
        If scanning Then
            scanning = False
            button.Text = startText
        ElseIf callback.barcodeHandlerCallBackCanStartScanning() Then
            scanning = True
            button.Text = "S&top Scanning"
            input.Text = ""
            input.Focus()
        End If
    End Sub

    Private Sub input_KeyDown(sender As Object, e As KeyEventArgs) Handles input.KeyDown
        If e.KeyCode = Keys.Enter And scanning Then
            e.SuppressKeyPress = True
            Dim code As String = input.Text.Trim
            input.Text = ""
            If code <> "" Then
                callback.barcodeHandlerCallBackFound(code)
            End If
            input.Focus()
        End If
    End Sub
End Class
