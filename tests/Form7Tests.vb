''' <summary>
''' Checks that Form7 refuses mismatched or empty password pairs, gives a message for each, stays
''' open and leaves qnbase.Q154 at the shipped "1".
''' </summary>
Public Class Form7Tests

    <Fact>
    Public Sub KeepsThePasswordWhenTheTwoBoxesDifferOrAreEmpty()
        Ui.Run(Sub()
                   Dim pass As Form7 = My.Forms.Form7
                   pass.Show()
                   pass.TextBox1.Text = "abc"
                   pass.TextBox2.Text = "abd"
                   pass.Button1.PerformClick()
                   pass.TextBox1.Text = ""
                   pass.TextBox2.Text = ""
                   pass.Button1.PerformClick()
                   Ui.Pump(300)
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("不一致"))
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("不能为空"))
                   Assert.True(pass.Visible)
                   Assert.Equal("1", Ui.Query("select Q154 from qnbase where Q0=1"))
               End Sub)
    End Sub

End Class
