Public Class LogWindow

    ' Adds a line for a file that was copied or moved, from where to where.
    Public Sub Add(ByVal source As String, ByVal destination As String)
        TextBox1.AppendText(source & " -> " & destination & Environment.NewLine)
    End Sub

    ' Closing only hides the window, so the lines of this run stay for the next time it is shown.
    Private Sub LogWindow_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub

End Class
