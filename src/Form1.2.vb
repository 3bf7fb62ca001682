Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
        Form5.DefInstance.Show()

    End Sub

    Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        ' The shell opens the address in the default browser, which relies on UseShellExecute
        ' defaulting to true on .NET Framework.
        System.Diagnostics.Process.Start("http://school-homepage.example")
    End Sub

    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        Form7.DefInstance.Show()
    End Sub
End Class
