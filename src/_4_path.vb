''' <summary>
''' Asks for the game folder and stores it in path, without a trailing backslash, since
''' _5_install adds "\cfg" and the like to it.
''' </summary>
Public Class _4_path

    ''' <summary>
    ''' End stops the whole application at once, not just this page, so no later page opens and
    ''' nothing is recorded.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        End
    End Sub

    ''' <summary>
    ''' Refills the box from the shared path, so coming back from _5_install shows the folder that
    ''' was accepted before.
    ''' </summary>
    Private Sub _4_path_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = path
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The browser opens at whatever is typed, so it starts from the current choice.
        FolderBrowserDialog1.SelectedPath = TextBox1.Text
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            TextBox1.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Trailing backslashes are trimmed before the check, so "D:\Jeu\\" is tested and stored as
        ' "D:\Jeu".
        Dim folder As String = TextBox1.Text.TrimEnd("\"c)
        ' On an empty or missing folder, path keeps its old value and the page stays open.
        If folder = "" OrElse IO.Directory.Exists(folder) = False Then
            MsgBox("Choisissez un dossier de jeu qui existe.", MsgBoxStyle.Exclamation)
        Else
            path = folder
            _5_install.Show()
            Me.Close()
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        _3_options.Show()
        Me.Close()
    End Sub

End Class
