''' <summary>
''' Covers Form4's password check for the two screens Form1 guards: Button1 leads to the settings
''' form Form2 and Button5 to the report Form5. Each test starts from the database that Ui.Run
''' rebuilds, where the password is "1". The first test changes the password through Form7 and then
''' checks that Form4 accepts only the new one. A wrong or empty password leaves Form4 open and
''' shows a message.
''' </summary>
Public Class Form4Tests

    <Fact>
    Public Sub OpensSettingsAndReportWithThePasswordThatForm7Sets()
        Ui.Run(Sub()
                   Dim main As Form1 = My.Forms.Form1
                   main.Show()
                   Ui.Pump()
                   main.Button1.PerformClick()
                   ' Form4 here is the default instance that Button1 opened; a correct password
                   ' disposes it.
                   Dim login As Form4 = My.Forms.Form4
                   Assert.Equal("登录抽奖设置", login.LTit.Text)
                   login.TextBox1.Text = "1"
                   login.Button1.PerformClick()
                   Assert.True(login.IsDisposed)
                   Dim settings As Form2 = My.Forms.Form2
                   Assert.True(settings.Visible)
                   main.Button5.PerformClick()
                   ' The earlier default instance is disposed, so My.Forms returns the new Form4
                   ' that Button5 showed.
                   My.Forms.Form4.TextBox1.Text = "1"
                   My.Forms.Form4.Button1.PerformClick()
                   Assert.True(My.Forms.Form5.Visible)
                   My.Forms.Form5.Close()

                   settings.Button6.PerformClick()
                   Dim pass As Form7 = My.Forms.Form7
                   pass.TextBox1.Text = "新密码"
                   pass.TextBox2.Text = "新密码"
                   pass.Button1.PerformClick()
                   Assert.True(pass.IsDisposed)
                   ' Form7 writes the new password straight into qnbase.Q154 of row Q0=1, the
                   ' value Form4 compares against.
                   Assert.Equal("新密码", Ui.Query("select Q154 from qnbase where Q0=1"))
                   main.Button5.PerformClick()
                   login = My.Forms.Form4
                   login.TextBox1.Text = "1"
                   login.Button1.PerformClick()
                   ' Ui's 100 ms timer records and answers message boxes, so the test waits long
                   ' enough for a few ticks before it reads Ui.Messages.
                   Ui.Pump(300)
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("密码错误"))
                   Assert.True(login.Visible)
                   ' A refused password empties the box, so the retry must type it again.
                   Assert.Equal("", login.TextBox1.Text)
                   login.TextBox1.Text = "新密码"
                   login.Button1.PerformClick()
                   Assert.True(login.IsDisposed)
                   Assert.True(My.Forms.Form5.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub RefusesAnEmptyBox()
        Ui.Run(Sub()
                   Dim login As Form4 = My.Forms.Form4
                   ' The title is set by hand to match what Form1's Button1 gives it in the first
                   ' test, because this form is opened directly.
                   login.LTit.Text = "登录抽奖设置"
                   login.Show()
                   login.Button1.PerformClick()
                   Ui.Pump(300)
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("请输入密码"))
                   Assert.True(login.Visible)
                   ' An empty box must not open the settings form.
                   Assert.False(Application.OpenForms.OfType(Of Form2).Any())
               End Sub)
    End Sub

End Class
