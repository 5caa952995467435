Imports NPOI.HSSF.UserModel

Public Class Form5Tests

    ''' <summary>
    ''' Adds one winner row to shuju. Only the prize, the entry and the period vary, and they are
    ''' spliced into the SQL text. The time, draw form, round and prize item are fixed.
    ''' </summary>
    Private Sub Winner(ByVal prize As String, ByVal entry As String, ByVal period As String)
        Ui.Query("insert into shuju (Q2, Q3, Q4, Q6, Q7, Q10, Q11) values ('" & prize & "', '16:31:05', '" & entry & "', '文字抽奖', '1', '手机', '" & period & "')")
    End Sub

    ''' <summary>The winning entries (中奖号码) that the grid shows.</summary>
    Private Function Entries(ByVal report As Form5) As IEnumerable(Of Object)
        ' Column index 4 holds the winning entry. The grid's new-row placeholder has no
        ' DataBoundItem, so it is filtered out.
        Return report.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.DataBoundItem IsNot Nothing).Select(Function(r) r.Cells(4).Value)
    End Function

    <Fact>
    Public Sub ListsAPeriodsWinnersAndExportsThem()
        Ui.Run(Sub()
                   Winner("一等奖", "张三", "2026-12-15 16:30:00")
                   Winner("二等奖", "李四", "2026-12-15 16:30:00")
                   Winner("一等奖", "王五", "2025-01-02 09:00:00")
                   Dim report As Form5 = My.Forms.Form5
                   report.Show()
                   Ui.Pump()
                   ' The period box opens on the newest period, 2026 ahead of 2025, and the grid
                   ' lists that period's rows in insertion order.
                   Assert.Equal("2026-12-15 16:30:00", report.ComboBox1.Text)
                   Assert.Equal({"张三", "李四"}, Entries(report))
                   report.B1.PerformClick()
                   Ui.Pump()
                   ' The export name drops the separators from the period: "2026-12-15 16:30:00"
                   ' becomes 数据20261215163000.xls, saved in the program folder.
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("数据20261215163000.xls"))
                   Using file As New FileStream(Path.Combine(Ui.Folder(), "数据20261215163000.xls"), FileMode.Open)
                       Dim sheet = New HSSFWorkbook(file).GetSheet("WorkSheet1")
                       Assert.Equal("序号 抽奖形式 奖期 奖项名 中奖号码 奖品 轮数 图片地址 抽奖时间", String.Join(" ", sheet.GetRow(0).Cells.Select(Function(c) c.StringCellValue)))
                       ' LastRowNum counts from zero, so 2 means the header plus the two winners
                       ' of the period.
                       Assert.Equal(2, sheet.LastRowNum)
                       ' The serial column is numeric and starts at 1.
                       Assert.Equal(1.0, sheet.GetRow(1).GetCell(0).NumericCellValue)
                       Assert.Equal("李四", sheet.GetRow(2).GetCell(4).StringCellValue)
                   End Using
                   ' Index 1 is the older period, and changing the selection reloads the grid.
                   report.ComboBox1.SelectedIndex = 1
                   Ui.Pump()
                   Assert.Equal({"王五"}, Entries(report))
               End Sub)
    End Sub

    <Fact>
    Public Sub ClearingEmptiesTheReportAndNumbersFromOneAgain()
        Ui.Run(Sub()
                   Winner("一等奖", "张三", "2026-12-15 16:30:00")
                   Winner("二等奖", "李四", "2026-12-15 16:30:00")
                   Dim report As Form5 = My.Forms.Form5
                   report.Show()
                   Ui.Pump()
                   report.B2.PerformClick()
                   Ui.Pump()
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("数据已清空"))
                   Assert.Empty(Entries(report))
                   Assert.Equal(0, report.ComboBox1.Items.Count)
                   Winner("一等奖", "王五", "2026-12-16 10:00:00")
                   ' After clearing, the first new row gets Q0 = 1, so clearing also resets the
                   ' numbering. SQLite returns integers as Long, hence 1L.
                   Assert.Equal(1L, Ui.Query("select Q0 from shuju"))
               End Sub)
    End Sub

End Class
