Public Class About

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Opens the address in the default browser; it repeats LinkLabel1.Text, so change both
        ' together. Mono cannot shell-execute an address, so on Unix xdg-open is handed it.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            System.Diagnostics.Process.Start("xdg-open", "http://support.example/kunshucalc/")
        Else
            System.Diagnostics.Process.Start("http://support.example/kunshucalc/")
        End If
    End Sub
End Class
