Public Class Form7

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If TextBox1.Text = "" Then
            ' Form4 refuses an empty box, so an empty password could never log in again.
            MsgBox("密码不能为空。")
        ElseIf TextBox1.Text = TextBox2.Text Then
            Form3.ZhiXing("update qnbase set [q154]=? where [q0]=1", TextBox1.Text)
            Me.Close()
        Else
            MsgBox("两次输入的密码不一致，请重新输入。")
        End If

    End Sub

End Class
