''' <summary>
''' Tests for the main window Form1, each run inside Ui.Run. Each test shows the form, pumps the
''' message loop and then drives it by clicking buttons. Results are checked through the window
''' title, panel visibility, the messages gathered in Ui.Messages and the qnbase row read back with
''' Ui.Query. Some tests change qnbase before the form is shown, so the form picks those values up
''' when it loads.
''' </summary>
Public Class Form1Tests

    <Fact>
    Public Sub StartsInTrialModeAndRefusesAWrongSerial()
        Ui.Run(Sub()
                   Dim main As Form1 = My.Forms.Form1
                   main.Show()
                   Ui.Pump()
                   ' With no serial stored, the form is in trial mode: its title ends with 试用版 and
                   ' one of the messages mentions it.
                   Assert.EndsWith("试用版", main.Text)
                   Assert.Equal("启动抽奖", main.Button2.Text)
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("试用版"))
                   ' Button3 opens the registration panel Panel2 and hides itself, so the panel
                   ' cannot be opened a second time from there.
                   main.Button3.PerformClick()
                   Assert.True(main.Panel2.Visible)
                   Assert.False(main.Button3.Visible)
                   ' A serial in the shape of six hex pairs is still refused. The title stays in
                   ' trial mode, and Q19 reads back as DBNull, so nothing was written for it.
                   main.TCDKey.Text = "00-11-22-33-44-55"
                   main.BKey.PerformClick()
                   Ui.Pump(300)
                   Assert.EndsWith("试用版", main.Text)
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("序列号有误"))
                   Assert.IsType(Of DBNull)(Ui.Query("select Q19 from qnbase where Q0=1"))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheFifthClickOfTheMainButtonsShowsTheRegistrationPanel()
        Ui.Run(Sub()
                   Dim main As Form1 = My.Forms.Form1
                   main.Show()
                   Ui.Pump()
                   ' Ui.Answer is set to "No" to decline the questions that the clicks may ask. At
                   ' the end Q91 still reads "1", so declining left it unchanged.
                   Ui.Query("update qnbase set Q91='1'")
                   Ui.Answer = "No"
                   ' Four clicks spread over three different buttons leave the panel hidden; the
                   ' fifth click, on Button5, is the one that shows it.
                   For Each button As Button In {main.Button1, main.Button5, main.Button4, main.Button1}
                       button.PerformClick()
                   Next
                   Assert.False(main.Panel2.Visible)
                   main.Button5.PerformClick()
                   Assert.True(main.Panel2.Visible)
                   Assert.False(main.Button3.Visible)
                   Assert.Equal("1", Ui.Query("select Q91 from qnbase"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ANewDrawBeginsANewPeriod()
        Ui.Run(Sub()
                   ' Q90 holds the period. Starting from period 'P' with Q91 1 and Q92 2,
                   ' answering Yes on Button4 opens Form3.
                   Ui.Query("update qnbase set Q90='P', Q91='1', Q92='2'")
                   Dim main As Form1 = My.Forms.Form1
                   main.Show()
                   Ui.Pump()
                   Ui.Answer = "Yes"
                   main.Button4.PerformClick()
                   Ui.Pump()
                   Assert.Contains(Application.OpenForms.Cast(Of Form), Function(f) TypeOf f Is Form3)
                   ' The `||` is SQLite concatenation. The where clause matches only once Q90 has
                   ' moved off 'P', and the same row must then read "0|0".
                   Assert.Equal("0|0", Ui.Query("select Q91||'|'||Q92 from qnbase where Q90<>'P'"))
               End Sub)
    End Sub

    <Fact>
    Public Sub StartsTheDrawByItselfOnce()
        Ui.Run(Sub()
                   ' With Q22 '0', Form1 opens the draw window by itself when shown. Single()
                   ' fails if zero or two Form3 windows open, and after Escape none reopens within
                   ' the next 500 ms.
                   Ui.Query("update qnbase set Q22='0'")
                   My.Forms.Form1.Show()
                   Ui.Pump(500)
                   Dim draw As Form3 = Application.OpenForms.OfType(Of Form3).Single()
                   Form3Tests.Press(draw, Keys.Escape)
                   Ui.Pump(500)
                   Assert.Empty(Application.OpenForms.OfType(Of Form3))
               End Sub)
    End Sub

    <Fact>
    Public Sub ALinkOpensItsAddressInTheBrowser()
        Dim bin As String = Path.Combine(Path.GetTempPath(), "browser")
        Dim record As String = Path.Combine(bin, "opened.txt")
        Directory.CreateDirectory(bin)
        File.Delete(record)
        ' A shell script named xdg-open is put ahead of the rest of PATH. It appends its arguments
        ' to opened.txt, so the test can see which address the link tried to open.
        File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$@"" >> " & record & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(bin, "xdg-open")).WaitForExit()
        Dim old As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", bin & ":" & old)
        Try
            Ui.Run(Sub()
                       Dim main As Form1 = My.Forms.Form1
                       main.Show()
                       Ui.Pump()
                       ' OnLinkClicked is protected, so it is called through reflection with the
                       ' first link; this raises LinkClicked as a real click would.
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
