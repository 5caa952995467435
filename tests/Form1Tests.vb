Public Class Form1Tests

    <Fact>
    Public Sub StartsInTrialModeAndRefusesAWrongSerial()
        Ui.Run(Sub()
                   Dim main As Form1 = My.Forms.Form1
                   main.Show()
                   Ui.Pump()
                   Assert.EndsWith("试用版", main.Text)
                   Assert.Equal("启动抽奖", main.Button2.Text)
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("试用版"))
                   main.Button3.PerformClick()
                   main.TCDKey.Text = "00-11-22-33-44-55"
                   main.BKey.PerformClick()
                   Ui.Pump(300)
                   Assert.EndsWith("试用版", main.Text)
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("序列号有误"))
                   Assert.IsType(Of DBNull)(Ui.Query("select Q19 from qnbase where Q0=1"))
               End Sub)
    End Sub

End Class
