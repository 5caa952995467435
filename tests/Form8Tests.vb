''' <summary>
''' Covers Form8, the result screen for one period. ShowResult opens it through Form5, which first
''' writes the period and the draw form into shuju/Config.txt for Form8 to read. The qnbase settings
''' each test sets beforehand decide which titles show, the window size and whether the list
''' scrolls. In text draws the winners appear in one column per prize. In picture draws they form a
''' single list that Timer1 scrolls and Space pauses or resumes. Escape hides the screen.
''' </summary>
Public Class Form8Tests

    Const Period As String = "2026-12-15 16:30:00"

    <Fact>
    Public Sub ShowsThePeriodsWinnersByPrizeUnderTheTitles()
        Ui.Run(Sub()
                   ' Setting every existing prize's Q8 to 1 and giving the new 一等奖 0 makes the
                   ' expected column order 一等奖, then 新奖项.
                   Ui.Query("update jiangxiang set Q8=1")
                   Ui.Query("insert into jiangxiang (Q1, Q8) values ('一等奖', 0)")
                   Ui.Query("update qnbase set Q45='年会中奖名单', Q150='0', Q50='副标题', Q151='1' where Q0=1")
                   ' 赵六 belongs to another period and must not appear.
                   Ui.Query("insert into shuju (Q2, Q4, Q6, Q11) values ('新奖项', '李四', '文字抽奖', '" & Period & "'), ('一等奖', '张三', '文字抽奖', '" & Period & "'), " &
                            "('新奖项', '王五', '文字抽奖', '" & Period & "'), ('一等奖', '赵六', '文字抽奖', '2026-01-01 10:00:00')")
                   Dim result As Form8 = ShowResult()
                   ' Form5 writes two lines to Config.txt: the period, then the draw form of its
                   ' rows.
                   Assert.Equal(Period & vbCrLf & "文字抽奖", File.ReadAllText(Path.Combine(Ui.Folder(), "shuju", "Config.txt")))
                   Assert.True(result.Label1.Visible)
                   Assert.Equal("年会中奖名单", result.Label1.Text)
                   Assert.False(result.Label2.Visible)
                   ' One column a prize, in prize order, each headed by its prize name.
                   Assert.Equal({"一等奖", "张三", "新奖项", "李四", "王五"}, result.Panel2.Controls.Cast(Of Control).OrderBy(Function(c) c.Left).ThenBy(Function(c) c.Top).Select(Function(c) c.Text))
                   ' Two distinct Left values mean two columns, one for each prize.
                   Assert.Equal(2, result.Panel2.Controls.Cast(Of Control).Select(Function(c) c.Left).Distinct().Count())
                   Press(result, Keys.Escape)
                   Assert.False(result.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub PictureDrawScrollsInOneListThatSpacePauses()
        Ui.Run(Sub()
                   Ui.Query("update qnbase set Q143='1', Q52='20' where Q0=1")
                   Using picture As New Bitmap(10, 10)
                       picture.Save(Path.Combine(Ui.Folder(), "shuju", "tu", "a.png"))
                   End Using
                   Ui.Query("insert into shuju (Q2, Q4, Q5, Q6, Q11) values ('新奖项', '甲', 'shuju/tu/a.png', '图片抽奖', '" & Period & "'), ('新奖项', '乙', 'shuju/tu/missing.png', '图片抽奖', '" & Period & "')")
                   Dim result As Form8 = ShowResult()
                   ' The missing picture is left out; its name stays.
                   Assert.Single(result.Panel2.Controls.OfType(Of PictureBox))
                   Assert.Equal({"新奖项", "甲", "乙"}, result.Panel2.Controls.OfType(Of Label).OrderBy(Function(c) c.Top).Select(Function(c) c.Text))
                   ' Every label sits at Left 0, so the picture draw stacks everything in one list
                   ' instead of prize columns.
                   Assert.True(result.Panel2.Controls.Cast(Of Control).All(Function(c) c.Left = 0 OrElse TypeOf c Is PictureBox))
                   Ui.Pump(200)
                   ' Timer1 moves Panel2, so after 200 ms its Top has left 0.
                   Assert.NotEqual(0, result.Panel2.Top)
                   Press(result, Keys.Space)
                   Dim top As Integer = result.Panel2.Top
                   Ui.Pump(200)
                   ' While paused, Top stays the same across another 200 ms.
                   Assert.Equal(top, result.Panel2.Top)
                   Press(result, Keys.Space)
                   Assert.True(result.Timer1.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub AnEmptyPeriodShowsTheTitlesOverAnEmptyList()
        Ui.Run(Sub()
                   Ui.Query("update qnbase set Q45='年会中奖名单', Q150='0', Q63='0', Q46='1', Q47='640', Q48='480', Q142='1' where Q0=1")
                   ' As the draw screen's F8 writes it for a period without winners yet.
                   File.WriteAllText(Path.Combine(Ui.Folder(), "shuju", "Config.txt"), Period & vbCrLf & "文字抽奖")
                   Dim result As Form8 = My.Forms.Form8
                   result.Show()
                   Ui.Pump()
                   ' Q47 and Q48 give the window size, 640 by 480 here.
                   Assert.Equal(New Size(640, 480), result.Size)
                   ' Label1 is centred with integer division: (client width − preferred width) \
                   ' 2.
                   Assert.Equal((result.ClientSize.Width - result.Label1.PreferredWidth) \ 2, result.Label1.Left)
                   ' Label5 shows only the date part of the period, "2026-12-15".
                   Assert.Equal("抽奖日期：2026-12-15", result.Label5.Text)
                   Assert.True(result.Label5.Visible)
                   Assert.Empty(result.Panel2.Controls)
                   ' With nothing to list, the scroll timer does not start.
                   Assert.False(result.Timer1.Enabled)
               End Sub)
    End Sub

    ''' <summary>Form5's 显示本期结果 for the newest period.</summary>
    Private Function ShowResult() As Form8
        Dim report As Form5 = My.Forms.Form5
        report.Show()
        Ui.Pump()
        ' FindStringExact selects the test's period exactly. Button1 then writes Config.txt and
        ' opens Form8.
        report.ComboBox1.SelectedIndex = report.ComboBox1.FindStringExact(Period)
        report.Button1.PerformClick()
        Ui.Pump()
        Return My.Forms.Form8
    End Function

    Private Sub Press(ByVal target As Form, ByVal key As Keys)
        ' OnKeyDown is protected, so it is invoked by reflection. This runs the form's key
        ' handling as a real key press would, without keyboard input.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(target, {New KeyEventArgs(key)})
    End Sub

End Class
