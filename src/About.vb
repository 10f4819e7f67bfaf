Public Class About

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Opens the address in the default browser; it repeats LinkLabel1.Text, so change both
        ' together.
        System.Diagnostics.Process.Start("http://support.example/kunshucalc/")
    End Sub
End Class
