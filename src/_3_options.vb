''' <summary>
''' First page of the wizard. Each group holds one radio button a code, the code in its Tag, and
''' Suivant stores the code of each group's checked button for _5_install.
''' </summary>
Public Class _3_options

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        End
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SaveChoice(GroupBox1, bg_option)
        SaveChoice(GroupBox2, color_option)
        SaveChoice(GroupBox3, proc_option)
        SaveChoice(GroupBox4, succes_option)
        _4_path.Show()
        Me.Close()
    End Sub

    Private Sub _3_options_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadChoice(GroupBox1, bg_option)
        LoadChoice(GroupBox2, color_option)
        LoadChoice(GroupBox3, proc_option)
        LoadChoice(GroupBox4, succes_option)
    End Sub

    ' A group with no checked button leaves its value as it was.
    Private Sub SaveChoice(ByVal group As GroupBox, ByRef value As String)
        For Each radio As RadioButton In group.Controls
            If radio.Checked Then value = radio.Tag
        Next
    End Sub

    Private Sub LoadChoice(ByVal group As GroupBox, ByVal value As String)
        For Each radio As RadioButton In group.Controls
            If radio.Tag = value Then radio.Checked = True
        Next
    End Sub

End Class
