''' <summary>
''' Covers Form6, which Form2's B2 opens to edit draw material. In text mode it shows and saves the
''' entry list in shuju/hao.txt. After Form2's T119b it lists the picture files of shuju/tu and
''' deletes the selected one from disk. Each test reopens Form6 through B2 to check that the change
''' persisted.
''' </summary>
Public Class Form6Tests

    <Fact>
    Public Sub SavesTheTypedEntriesToTheListFile()
        Ui.Run(Sub()
                   Dim list As String = Path.Combine(Ui.Folder(), "shuju", "hao.txt")
                   ' With the shuju folder gone, the save must still produce the list file.
                   Directory.Delete(Path.Combine(Ui.Folder(), "shuju"), True)
                   My.Forms.Form2.Show()
                   Ui.Pump()
                   My.Forms.Form2.B2.PerformClick()
                   Ui.Pump()
                   Assert.True(My.Forms.Form6.TextBox1.Visible)
                   My.Forms.Form6.TextBox1.Text = "张三" & vbCrLf & "李四" & vbCrLf & vbCrLf & "王五"
                   My.Forms.Form6.B1.PerformClick()
                   ' Lines are stored as typed, including the blank one.
                   Assert.Equal({"张三", "李四", "", "王五"}, File.ReadAllLines(list))
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("名单已保存"))
                   My.Forms.Form6.Close()
                   My.Forms.Form2.B2.PerformClick()
                   Ui.Pump()
                   ' Reopening reads the saved file back into the box.
                   Assert.Equal({"张三", "李四", "", "王五"}, My.Forms.Form6.TextBox1.Lines)
               End Sub)
    End Sub

    <Fact>
    Public Sub ListsAndDeletesThePicturesOfAPictureDraw()
        Ui.Run(Sub()
                   Dim folder As String = Path.Combine(Ui.Folder(), "shuju", "tu")
                   ' notes.txt must be left out, and b.JPG must be listed despite its upper-case
                   ' extension.
                   For Each name As String In {"a.png", "b.JPG", "notes.txt"}
                       File.WriteAllText(Path.Combine(folder, name), "")
                   Next
                   My.Forms.Form2.Show()
                   Ui.Pump()
                   My.Forms.Form2.T119b.PerformClick()
                   My.Forms.Form2.B2.PerformClick()
                   Ui.Pump()
                   ' T119b stores the picture folder "/shuju/tu/" in qnbase.Q3.
                   Assert.Equal("/shuju/tu/", Ui.Query("select Q3 from qnbase where Q0=1"))
                   Assert.Equal({"a.png", "b.JPG"}, My.Forms.Form6.ListBox1.Items.Cast(Of String))
                   My.Forms.Form6.ListBox1.SelectedItem = "a.png"
                   ' B4 deletes the selected file itself, not just the list item.
                   My.Forms.Form6.B4.PerformClick()
                   Assert.False(File.Exists(Path.Combine(folder, "a.png")))
                   My.Forms.Form6.Close()
                   My.Forms.Form2.B2.PerformClick()
                   Ui.Pump()
                   Assert.Equal({"b.JPG"}, My.Forms.Form6.ListBox1.Items.Cast(Of String))
               End Sub)
    End Sub

End Class
