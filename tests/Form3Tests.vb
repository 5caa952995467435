''' <summary>
''' Tests for the draw window Form3. List writes a numbered name list to shuju/hao.txt, and Ui.Query
''' sets up the prizes in jiangxiang and the draw settings in qnbase. The window is then opened and
''' driven with keys through Press. Results are read back from the shuju winner rows, the Q91/Q92
''' counters in qnbase, and the labels and pictures on screen. The first test also checks Form2's
''' status line, Config.txt and Form5, which read what the draw wrote.
''' </summary>
Public Class Form3Tests

    ''' <summary>
    ''' Calls Control's protected OnKeyDown through reflection, so the form's KeyDown handler runs
    ''' as for a real key. It then pumps so that the handler's work is done before the next assert.
    ''' </summary>
    Friend Shared Sub Press(ByVal draw As Form, ByVal key As Keys)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(draw, {New KeyEventArgs(key)})
        Ui.Pump()
    End Sub

    ''' <summary>
    ''' Writes count numbers, one per line, starting at 1001; List(5) writes 1001 through 1005.
    ''' </summary>
    Private Shared Sub List(ByVal count As Integer)
        File.WriteAllLines(Path.Combine(Ui.Folder(), "shuju", "hao.txt"), Enumerable.Range(1001, count).Select(Function(i) CStr(i)))
    End Sub

    ''' <summary>
    ''' Returns the texts of every Label in the window that match a VB Like pattern. In these
    ''' patterns # is one digit, [*] a literal star and [2-5] one digit in that range.
    ''' </summary>
    Private Shared Function Slots(ByVal draw As Form, ByVal pattern As String) As List(Of String)
        Return Ui.AllControls(draw).OfType(Of Label).Select(Function(l) l.Text).Where(Function(t) t Like pattern).ToList()
    End Function

    <Fact>
    Public Sub DrawsFromForm1InTrialModeAndRecordsTheWinners()
        Ui.Run(Sub()
                   List(40)
                   ' The asserts below show Q19 as winners per round and Q18 as the prize's total.
                   ' With 3 and 5, the second round draws only 2.
                   Ui.Query("update jiangxiang set Q1='一等奖', Q18='5', Q19='3', Q25='电视'")
                   Ui.Query("insert into jiangxiang (Q1, Q8, Q18, Q19) values ('二等奖', 1, '2', '2')")
                   Dim main As Form1 = My.Forms.Form1
                   main.Show()
                   Ui.Pump()
                   main.Button2.PerformClick()
                   Ui.Pump()
                   Dim draw As Form3 = My.Forms.Form3
                   Dim period As String = Ui.Query("select Q90 from qnbase")
                   ' Each round is started with Enter and stopped with Space; Q92 counts the
                   ' prize's winners after each round.
                   For Each drawn As String In {"3", "5"}
                       Press(draw, Keys.Enter)
                       Ui.Pump(400)
                       Press(draw, Keys.Space)
                       Assert.Equal(drawn, Ui.Query("select Q92 from qnbase"))
                   Next
                   ' All five winners are distinct and come from 1001–1030, the first 30 of the 40
                   ' names in the trial run.
                   Assert.Equal(5L, Ui.Query("select count(distinct Q4) from shuju where Q4 between '1001' and '1030' and Q11='" & period & "'"))
                   ' Q7 is the round number: three winners from round 1 and two from round 2.
                   Assert.Equal("1,1,1,2,2", Ui.Query("select group_concat(Q7) from (select Q7 from shuju order by Q0)"))
                   ' Every winner row carries the prize name, the draw form 文字抽奖 and the prize's
                   ' Q25 item in Q10.
                   Assert.Equal("一等奖|文字抽奖|电视", Ui.Query("select distinct Q2||'|'||Q6||'|'||Q10 from shuju"))
                   Assert.Equal(2, Slots(draw, "10##").Count)
                   My.Forms.Form2.Show()
                   Ui.Pump()
                   Assert.Equal("[" & period & "]期抽奖正在进行，【一等奖】已经抽取5名。", My.Forms.Form2.LZhuangTai.Text)
                   ' F2 moves on to the next prize: Q91 becomes 1 and Q92 goes back to 0.
                   Press(draw, Keys.F2)
                   Assert.Equal("1|0", Ui.Query("select Q91||'|'||Q92 from qnbase"))
                   ' F8 writes the period and the draw form on two lines of Config.txt, which
                   ' Form8 and Form5 read.
                   Press(draw, Keys.F8)
                   Assert.Equal(period & vbCrLf & "文字抽奖", File.ReadAllText(Path.Combine(Ui.Folder(), "shuju", "Config.txt")))
                   My.Forms.Form5.Show()
                   Ui.Pump()
                   Assert.Equal(period, My.Forms.Form5.ComboBox1.Text)
                   Assert.Equal(5, CType(My.Forms.Form5.DataGridView1.DataSource, DataTable).Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub LeavesOutPastWinnersRollsTheRestAndMasksDigits()
        Ui.Run(Sub()
                   List(5)
                   ' Period P already has 1001 as a winner, on prize 0 with one winner drawn. Q144
                   ' '剩余' makes the roll run over the names that have not yet won.
                   Ui.Query("update qnbase set Q90='P', Q91='0', Q92='1', Q5='0', Q6='2', Q7='3', Q144='剩余'")
                   Ui.Query("update jiangxiang set Q18='5', Q19='5'")
                   Ui.Query("insert into shuju (Q2, Q4, Q7, Q11) values ('新奖项', '1001', '1', 'P')")
                   Dim draw As Form3 = My.Forms.Form3
                   draw.Show()
                   Ui.Pump()
                   Press(draw, Keys.Enter)
                   Ui.Pump(600)
                   ' The four remaining names 1002–1005 roll with digits two and three shown as
                   ' stars, and 1001 is left out.
                   Assert.Equal(4, Slots(draw, "1[*][*][2-5]").Count)
                   Press(draw, Keys.Enter)
                   Assert.Equal("1002,1003,1004,1005", Ui.Query("select group_concat(Q4) from (select Q4 from shuju where Q7='2' order by Q4)"))
                   Assert.Equal("5", Ui.Query("select Q92 from qnbase"))
                   ' F5 leaves no list label on screen, and F7 brings back five masked labels.
                   Press(draw, Keys.F5)
                   Assert.Empty(Slots(draw, "1*"))
                   Press(draw, Keys.F7)
                   Assert.Equal(5, Slots(draw, "1[*][*]#").Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub AllowsRepeatWinnersAnExtraWinnerAndEndsAfterTheLastPrize()
        Ui.Run(Sub()
                   List(3)
                   ' With repeats allowed, three names are enough for five winners. The first
                   ' prize takes 2 in all, 2 a round; the second takes 1 and 1.
                   Ui.Query("update qnbase set Q16='允许重复中奖'")
                   Ui.Query("update jiangxiang set Q18='2', Q19='2'")
                   Ui.Query("insert into jiangxiang (Q1, Q8, Q18, Q19) values ('二等奖', 1, '1', '1')")
                   Dim draw As Form3 = My.Forms.Form3
                   draw.Show()
                   Ui.Pump()
                   ' F4 before the prize is full, then after it.
                   For Each key As Keys In {Keys.F4, Keys.Enter, Keys.Enter, Keys.Enter, Keys.Enter}
                       Press(draw, key)
                   Next
                   ' F4 adds one winner beyond the prize's total, so the first prize ends at 3.
                   ' The next Enter then moves to the second prize.
                   Assert.Equal("3", Ui.Query("select Q92 from qnbase"))
                   Press(draw, Keys.Enter)
                   Assert.Equal("1|0", Ui.Query("select Q91||'|'||Q92 from qnbase"))
                   For Each key As Keys In {Keys.Enter, Keys.Enter, Keys.F4, Keys.Enter, Keys.Enter}
                       Press(draw, key)
                   Next
                   Assert.Equal("2", Ui.Query("select Q92 from qnbase"))
                   Press(draw, Keys.Enter)
                   ' After the last prize is full, Enter sets Q91 to -2, and one more Enter
                   ' reports that the draw has ended.
                   Assert.Equal("-2", Ui.Query("select Q91 from qnbase"))
                   Press(draw, Keys.Enter)
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("抽奖活动已结束"))
                   ' Five winners from a list of three: repeats allowed.
                   Assert.Equal("新奖项1,新奖项1,新奖项2,二等奖1,二等奖2", Ui.Query("select group_concat(Q2||Q7) from (select * from shuju order by Q0)"))
               End Sub)
    End Sub

    <Fact>
    Public Sub RefusesAMissingListAndAStopWithinTheProtectionTime()
        Ui.Run(Sub()
                   Ui.Query("update qnbase set Q3='shuju/none.txt'")
                   Dim draw As Form3 = My.Forms.Form3
                   draw.Show()
                   Ui.Pump()
                   ' A list file that does not exist stops the draw with a message instead of
                   ' rolling.
                   Press(draw, Keys.Enter)
                   Ui.Pump(300)
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("抽奖名单不存在或为空"))
                   draw.Close()
                   List(3)
                   Ui.Query("update qnbase set Q3='shuju/hao.txt', Q145='1'")
                   draw = My.Forms.Form3
                   draw.Show()
                   Ui.Pump()
                   ' With Q145 '1', an Enter straight after the start is ignored and no winner is
                   ' stored. After waiting 1.1 s, the stop is accepted.
                   Press(draw, Keys.Enter)
                   Press(draw, Keys.Enter)
                   Assert.Equal(0L, Ui.Query("select count(*) from shuju"))
                   Ui.Pump(1100)
                   Press(draw, Keys.Enter)
                   Assert.Equal(1L, Ui.Query("select count(*) from shuju"))
               End Sub)
    End Sub

    <Fact>
    Public Sub DrawsPicturesByFileNameAndShowsTheResultPageAtTheEnd()
        Ui.Run(Sub()
                   For Each name As String In {"a.png", "b.jpg"}
                       Using b As New Bitmap(8, 8)
                           b.Save(Path.Combine(Ui.Folder(), "shuju", "tu", name))
                       End Using
                   Next
                   File.WriteAllText(Path.Combine(Ui.Folder(), "shuju", "tu", "c.txt"), "")
                   ' The picture draw takes its names from the image files in /shuju/tu/; c.txt is
                   ' not drawn.
                   Ui.Query("update qnbase set Q119='1', Q3='/shuju/tu/', Q93='0', Q94='0'")
                   Ui.Query("update jiangxiang set Q18='2', Q19='3', Q43='50', Q44='60', Q45='固定尺寸'")
                   Dim draw As Form3 = My.Forms.Form3
                   draw.Show()
                   Ui.Pump()
                   Press(draw, Keys.Enter)
                   Press(draw, Keys.Enter)
                   Ui.Pump(300)
                   ' Q4 is the file name without its extension and Q5 is the path. Only two
                   ' winners are stored, matching Q18 2 even though Q19 allows 3 a round.
                   Assert.Equal("a|/shuju/tu/a.png|图片抽奖,b|/shuju/tu/b.jpg|图片抽奖", Ui.Query("select group_concat(Q4||'|'||Q5||'|'||Q6) from (select * from shuju order by Q4)"))
                   ' '固定尺寸' with Q43 50 and Q44 60 shows each drawn picture stretched to 50×60.
                   Assert.Equal(2, Ui.AllControls(draw).OfType(Of PictureBox).Count(Function(p) p.Image IsNot Nothing AndAlso p.Size = New Size(50, 60) AndAlso p.SizeMode = PictureBoxSizeMode.StretchImage))
                   Assert.Equal(2, Slots(draw, "[ab]").Count)
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("抽奖活动已结束"))
                   Assert.Equal(Ui.Query("select Q90 from qnbase") & vbCrLf & "图片抽奖", File.ReadAllText(Path.Combine(Ui.Folder(), "shuju", "Config.txt")))
                   ' The end of the draw writes Config.txt and opens the result page Form8.
                   Assert.Contains(Application.OpenForms.Cast(Of Form), Function(f) TypeOf f Is Form8)
               End Sub)
    End Sub

    <Fact>
    Public Sub ShowsWhatTheSettingsWindowSetsAndTheCover()
        Ui.Run(Sub()
                   List(5)
                   Dim settings As Form2 = My.Forms.Form2
                   settings.Show()
                   Ui.Pump()
                   settings.T20.Text = "年会抽奖"
                   ' Values are typed into Form2 and the window is closed. Form3 reads them from
                   ' qnbase when it opens.
                   settings.T146.Checked = True
                   settings.T23.Text = "30"
                   settings.T25.Text = "副标题"
                   settings.T147.Checked = True
                   settings.T28.Text = "120"
                   settings.T29.Text = "40"
                   settings.T82.Checked = True
                   settings.T86.Text = "300"
                   settings.T105.Checked = True
                   settings.T109.Text = "封面标题"
                   settings.T148.Checked = True
                   settings.TJ18.Value = 3
                   settings.TJ19.Value = 3
                   settings.TJ20.Value = 3
                   settings.TJ16.Text = "200"
                   settings.Close()
                   ' Q21 is set after Form2 closes, so the title's red 30-point font comes from
                   ' this value.
                   Ui.Query("update qnbase set Q21='#FF0000,宋体,30,3,134,0,1,0,0,0'")
                   Dim draw As Form3 = My.Forms.Form3
                   draw.Show()
                   Ui.Pump()
                   Assert.True(draw.PanelFengMian.Visible)
                   Assert.Equal("封面标题", draw.LFengMianZhu.Text)
                   Press(draw, Keys.Enter)
                   Assert.False(draw.PanelFengMian.Visible)
                   Dim title As Label = draw.LZhuBiaoTi
                   Assert.True(title.Visible)
                   Assert.Equal("年会抽奖", title.Text)
                   Assert.Equal(Color.Red.ToArgb(), title.ForeColor.ToArgb())
                   Assert.Equal(30.0F, title.Font.Size)
                   Assert.True(title.Font.Bold)
                   ' T23 30 is the title's top, and the title is centred across the client width.
                   Assert.Equal(New Point((draw.ClientSize.Width - title.Width) \ 2, 30), title.Location)
                   ' T28 120 and T29 40 end up as the subtitle's top and left, giving Point(40,
                   ' 120).
                   Assert.Equal(New Point(40, 120), draw.LFuBiaoTi.Location)
                   Assert.Equal(300, draw.LZhuangTai.Top)
                   Press(draw, Keys.Enter)
                   Press(draw, Keys.Enter)
                   Dim slots As List(Of Label) = Ui.AllControls(draw).OfType(Of Label).Where(Function(l) l.Text Like "10##").ToList()
                   ' With three winners a round, the three number labels stand at three different
                   ' lefts, all at TJ16's top of 200.
                   Assert.Equal(3, slots.Select(Function(l) l.Left).Distinct().Count)
                   Assert.All(slots, Sub(l) Assert.Equal(200, l.Top))
                   Assert.Equal("[" & Ui.Query("select Q90 from qnbase") & "]期抽奖正在进行，【新奖项】已经抽取3名。", draw.LZhuangTai.Text)
                   Assert.True(draw.LZhuangTai.Visible)
                   ' F1 shows the cover again.
                   Press(draw, Keys.F1)
                   Assert.True(draw.PanelFengMian.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub TakesTheSetSizeOffFullScreenAndClosesTheTickerPast30()
        Ui.Run(Sub()
                   List(3)
                   ' Q13 '1' gives a 500×400 window with a border. Thirty winners are already
                   ' stored for period P, and the ticker shows them under Q101's heading.
                   Ui.Query("update qnbase set Q13='1', Q42='500', Q43='400', Q76='0', Q101='中奖名单：', Q90='P', Q91='0', Q92='0'")
                   Ui.Query("with recursive n(i) as (select 1 union all select i+1 from n where i<30) insert into shuju (Q2, Q4, Q11) select '奖', 'x'||i, 'P' from n")
                   Dim draw As Form3 = My.Forms.Form3
                   draw.Show()
                   Ui.Pump()
                   Assert.Equal(New Size(500, 400), draw.Size)
                   Assert.NotEqual(FormBorderStyle.None, draw.FormBorderStyle)
                   Assert.True(draw.PanelGunDong.Visible)
                   Assert.StartsWith("中奖名单：", draw.LGunDong.Text)
                   ' One more round takes period P past 30 winners, and the ticker is hidden.
                   Press(draw, Keys.Enter)
                   Press(draw, Keys.Enter)
                   Assert.False(draw.PanelGunDong.Visible)
               End Sub)
    End Sub

End Class
