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

    <Fact>
    Public Sub ALinkOpensItsAddressInTheBrowser()
        Dim bin As String = Path.Combine(Path.GetTempPath(), "browser")
        Dim record As String = Path.Combine(bin, "opened.txt")
        Directory.CreateDirectory(bin)
        File.Delete(record)
        File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$@"" >> " & record & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(bin, "xdg-open")).WaitForExit()
        Dim old As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", bin & ":" & old)
        Try
            Ui.Run(Sub()
                       Dim main As Form1 = My.Forms.Form1
                       main.Show()
                       Ui.Pump()
                       GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main.LinkLabel1, {New LinkLabelLinkClickedEventArgs(main.LinkLabel1.Links(0))})
                       Ui.Pump(1000)
                       Assert.True(main.Visible)
                   End Sub)
            Assert.Equal("http://shop.lottery-vendor.example/", File.ReadAllText(record).Trim())
        Finally
            Environment.SetEnvironmentVariable("PATH", old)
        End Try
    End Sub

End Class
