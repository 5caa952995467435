Public Class Form2Tests

    <Fact>
    Public Sub ShowsAndSavesTheStoredSettings()
        Ui.Run(Sub()
                   Ui.Query("update qnbase set Q20='年会抽奖', Q21='#FF0000,宋体,30,3,134,False,1,0,0,0' where Q0=1")
                   Dim settings As Form2 = My.Forms.Form2
                   settings.Show()
                   Ui.Pump()
                   Assert.Equal("年会抽奖", settings.T20.Text)
                   Assert.Equal(Color.FromArgb(255, 0, 0).ToArgb(), settings.B21.ForeColor.ToArgb())
                   Assert.True(settings.B21.Font.Bold)
                   Assert.Equal("新奖项", settings.ListBox1.Items(0))
                   settings.T25.Text = "第一届"
                   settings.TJ18.Value = 5
                   Assert.Equal("第一届", Ui.Query("select Q25 from qnbase where Q0=1"))
                   Assert.Equal("5", Ui.Query("select Q18 from jiangxiang"))
               End Sub)
    End Sub

End Class
