''' <summary>
''' Shown by Installer on _5_install, the wizard's last page.
''' </summary>
Public Class _6_end

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        End
    End Sub

End Class
