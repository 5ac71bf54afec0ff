''' <summary>
''' Puts the assembly's version number into Label2 when the dialog loads.
''' </summary>
Public Class About

    Private Sub About_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Label2.Text = "Version " & GetType(About).Assembly.GetName().Version.ToString
    End Sub

End Class
