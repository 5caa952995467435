''' <summary>
''' Tests for the settings window Form2. Values put into qnbase and jiangxiang before it opens show
''' up in its controls. An edit made in a control is written straight to the database, with no save
''' step, and the tests read it back with Ui.Query at once. The tests also cover the prize list
''' buttons, copying chosen files beside the program, and the choice between a text draw and a
''' picture draw.
''' </summary>
Public Class Form2Tests

    <Fact>
    Public Sub ShowsAndSavesTheStoredSettings()
        Ui.Run(Sub()
                   ' Q21 is the font setting: ten comma-separated fields, the first being the
                   ' colour as #RRGGBB. Form2 shows it as the ForeColor and Font of B21.
                   Ui.Query("update qnbase set Q20='年会抽奖', Q21='#FF0000,宋体,30,3,134,False,1,0,0,0' where Q0=1")
                   Dim settings As Form2 = My.Forms.Form2
                   settings.Show()
                   Ui.Pump()
                   Assert.Equal("年会抽奖", settings.T20.Text)
                   Assert.Equal(Color.FromArgb(255, 0, 0).ToArgb(), settings.B21.ForeColor.ToArgb())
                   Assert.True(settings.B21.Font.Bold)
                   ' The first item of ListBox1 is the prize 新奖项, the one jiangxiang row the test
                   ' database starts with.
                   Assert.Equal("新奖项", settings.ListBox1.Items(0))
                   settings.T25.Text = "第一届"
                   ' Setting TJ18 to 5 writes "5" into jiangxiang.Q18 of that prize.
                   settings.TJ18.Value = 5
                   Assert.Equal("第一届", Ui.Query("select Q25 from qnbase where Q0=1"))
                   Assert.Equal("5", Ui.Query("select Q18 from jiangxiang"))
                   ' A number past the Integer range is cleared like any other text.
                   settings.T23.Text = "99999999999"
                   ' Joining both values with "|" checks both in one assert: the expected "|"
                   ' means the box and Q23 are both empty.
                   Assert.Equal("|", settings.T23.Text & "|" & Ui.Query("select Q23 from qnbase"))
                   ' A colour without a name keeps the ten fields of the font setting.
                   settings.B21.ForeColor = Color.FromArgb(10, 20, 30)
                   settings.B21.PerformClick()
                   Dim font As String() = Ui.Query("select Q21 from qnbase").ToString.Split(","c)
                   ' RGB 10, 20, 30 is written as hex pairs: 10→0A, 20→14, 30→1E, giving
                   ' "#0A141E". The field count must stay 10.
                   Assert.Equal({"#0A141E", "10"}, {font(0), CStr(font.Length)})
               End Sub)
    End Sub

    <Fact>
    Public Sub AddsMovesAndRemovesPrizesButKeepsTheLast()
        Ui.Run(Sub()
                   Dim settings As Form2 = My.Forms.Form2
                   settings.Show()
                   Ui.Pump()
                   ' With only one prize, btnMove refuses to remove it and shows a message.
                   settings.btnMove.PerformClick()
                   Ui.Pump(300)
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("请注意：必须保留至少一个奖项！"))
                   settings.btnAdd.PerformClick()
                   ' Q8 sets the order of the prizes. The added row gets Q8 1; btnUp swaps the two
                   ' values to "1,0", and btnDown swaps them back.
                   Assert.Equal("0,1", Ui.Query("select group_concat(Q8) from (select Q8 from jiangxiang order by Q0)"))
                   settings.btnUp.PerformClick()
                   Assert.Equal("1,0", Ui.Query("select group_concat(Q8) from (select Q8 from jiangxiang order by Q0)"))
                   settings.btnDown.PerformClick()
                   Assert.Equal("0,1", Ui.Query("select group_concat(Q8) from (select Q8 from jiangxiang order by Q0)"))
                   settings.btnMove.PerformClick()
                   ' After the removal only Q0 1 is left, so the row that btnAdd inserted was the
                   ' one removed.
                   Assert.Equal("1", Ui.Query("select group_concat(Q0) from jiangxiang").ToString)
               End Sub)
    End Sub

    <Fact>
    Public Sub CopiesAChosenPictureAndSoundBesideTheProgram()
        Ui.Run(Sub()
                   Dim picture As String = Path.Combine(Path.GetTempPath(), "bg.png")
                   Dim sound As String = Path.Combine(Path.GetTempPath(), "ding.wav")
                   Using b As New Bitmap(8, 8)
                       b.Save(picture)
                   End Using
                   File.WriteAllText(sound, "")
                   Dim settings As Form2 = My.Forms.Form2
                   settings.Show()
                   Ui.Pump()
                   ' Ui.FileName is set before each click to act as the file the dialog picks:
                   ' Button1 picks the picture and B4 the sound.
                   Ui.FileName = picture
                   settings.Button1.PerformClick()
                   Ui.FileName = sound
                   ' Windows' file dialog leaves its own folder current.
                   Environment.CurrentDirectory = Path.GetTempPath()
                   settings.B4.PerformClick()
                   ' The private SoundPlayer field is read by reflection. The player is used
                   ' late-bound, so IsLoadCompleted is looked up at run time.
                   Dim player = GetType(Form2).GetField("SoundPlayer", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(settings)
                   Assert.True(player.IsLoadCompleted)
                   ' Both files are copied under images/ and Music/ in Ui.Folder(), and only these
                   ' relative paths are stored in Q1 and Q17.
                   Assert.Equal("images/bg.png|Music/ding.wav", Ui.Query("select Q1||'|'||Q17 from qnbase"))
                   Assert.True(File.Exists(Path.Combine(Ui.Folder(), "images", "bg.png")))
                   Assert.True(File.Exists(Path.Combine(Ui.Folder(), "Music", "ding.wav")))
               End Sub)
    End Sub

    <Fact>
    Public Sub ChoosingTheDrawFormSetsTheListAndRestartsTheDraw()
        Ui.Run(Sub()
                   Ui.Query("update qnbase set Q91='0', Q92='2'")
                   Dim settings As Form2 = My.Forms.Form2
                   settings.Show()
                   Ui.Pump()
                   settings.T119b.PerformClick()
                   ' T119b selects the picture draw: Q119 becomes 1 and the list Q3 becomes the
                   ' folder /shuju/tu/. Q91 -1 and Q92 0 show that the draw was reset.
                   Assert.Equal("1|/shuju/tu/|-1|0", Ui.Query("select Q119||'|'||Q3||'|'||Q91||'|'||Q92 from qnbase"))
                   ' Q91 and Q92 are set again before the second click, so the next assert proves
                   ' that T119a also resets them.
                   Ui.Query("update qnbase set Q91='0', Q92='2'")
                   settings.T119a.PerformClick()
                   Assert.Equal("0|shuju/hao.txt|-1|0", Ui.Query("select Q119||'|'||Q3||'|'||Q91||'|'||Q92 from qnbase"))
               End Sub)
    End Sub

End Class
