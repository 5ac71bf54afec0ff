''' <summary>
''' Lists the logical drives and, after a Yes to a confirmation box, runs the format command on the
''' chosen one as FAT32, waits for it and reports the outcome by its exit code.
''' </summary>
Public Class FormatCard

    Private Sub FormatCard_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ComboBox1.Items.AddRange(IO.Directory.GetLogicalDrives)
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' "E:\" becomes "E:", as the format command takes it.
        Dim drive As String = ComboBox1.Text.TrimEnd("\"c)
        If MessageBox.Show("Format " & drive & "? Everything on it will be erased.", "Format SD Card", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            ' Quotes keep a path containing spaces as one argument.
            Dim format As Process = Process.Start("format", """" & drive & """ /FS:FAT32 /Q /Y")
            format.WaitForExit()
            If format.ExitCode = 0 Then
                MessageBox.Show(drive & " has been formatted!")
            Else
                MessageBox.Show(drive & " could not be formatted.")
            End If
        End If
    End Sub

End Class
