Public Class Form4

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' The password is q154 of the settings row; Form7 writes it.
        Dim MiMa As String = Form3.BiaoGe("select Q154 from qnbase where Q0=1").Rows(0)("Q154")

        If TextBox1.Text = "" Then
            MsgBox("请输入密码。")
        ElseIf TextBox1.Text = MiMa Then
            ' The title that Form1 set says which window the login opens.
            If LTit.Text = "登录抽奖设置" Then
                My.Forms.Form2.Show()
            ElseIf LTit.Text = "登录查看抽奖数据" Then
                My.Forms.Form5.Show()
            End If
            ' Closing disposes the default instance, so Form1's next Show makes a fresh one.
            Me.Close()
        Else
            MsgBox("密码错误，请重新输入。")
            TextBox1.Text = ""
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Me.Close()

    End Sub

End Class
