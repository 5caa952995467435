Imports System.Data.OleDb
Imports System.IO
Public Class Form3

    Dim Q As DataRow                  ' qnbase, read on opening
    Dim JXB As DataTable              ' the prizes as Form2 lists them
    Dim JX As DataRow                 ' the current prize; Nothing once the draw has ended
    Dim QiShu, XingShi As String      ' q90, the period; 文字抽奖 or 图片抽奖
    Dim JXIndex, YiChou As Integer    ' q91 and q92
    Dim TuPianChou, GunDongZhong, BuJiang As Boolean
    ' The entries: the lines of a text draw, or the paths of a picture draw's files.
    Dim MingDan As New List(Of String)
    Dim KeZhong, GunDong As List(Of Integer)   ' who can win; who is shown while rolling
    Dim CaoWei As New List(Of Label)           ' the winner slots
    Dim TuWei As New List(Of PictureBox)       ' their pictures in a picture draw
    Dim KaiShi As Date
    Dim SuiJi As New Random
    Private SoundPlayer As New System.Media.SoundPlayer

    ''' <summary>
    ''' Applies a font setting to a control as Form2 reads it: ten comma-separated fields, colour,
    ''' family, size, GraphicsUnit, GDI charset, vertical flag, then the bold, italic, underline and
    ''' strikeout flags. NULL or "" gives 宋体 at the default size, bold and black; a text that fails
    ''' to parse leaves the control's font as it was.
    ''' </summary>
    Public Shared Sub ApplyFont(ByVal target As Control, ByVal value As Object, Optional ByVal defaultSize As Single = 42)
        Try
            If IsDBNull(value) OrElse value = "" Then
                target.ForeColor = System.Drawing.Color.Black
                target.Font = New System.Drawing.Font("宋体", defaultSize, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte), False)
            Else
                Dim RSS() As String = Split(value, ",")
                Dim style As System.Drawing.FontStyle = FontStyle.Regular
                If RSS(6) = 1 Then style = style Or FontStyle.Bold
                If RSS(7) = 1 Then style = style Or FontStyle.Italic
                If RSS(8) = 1 Then style = style Or FontStyle.Underline
                If RSS(9) = 1 Then style = style Or FontStyle.Strikeout
                target.ForeColor = System.Drawing.ColorTranslator.FromHtml(RSS(0))
                target.Font = New Font(New FontFamily(RSS(1)), CSng(RSS(2)), style, CType(CInt(RSS(3)), System.Drawing.GraphicsUnit), CByte(RSS(4)), CBool(RSS(5)))
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows a text setting on a label: shown when its 显示 value is "0", in its font, at its top,
    ''' and at its left, where an empty left centres the label in its parent.
    ''' </summary>
    Public Shared Sub ShowText(ByVal target As Label, ByVal shown As Object, ByVal text As Object, ByVal font As Object, ByVal top As Object, ByVal left As Object)
        target.Visible = Not IsDBNull(shown) AndAlso shown = "0"
        target.AutoSize = True
        target.BackColor = System.Drawing.Color.Transparent
        target.Text = If(IsDBNull(text), "", text)
        ApplyFont(target, font)
        target.Top = If(IsNumeric(top), CInt(top), 0)
        target.Left = If(IsNumeric(left), CInt(left), (target.Parent.ClientSize.Width - target.PreferredWidth) \ 2)
    End Sub

    ''' <summary>
    ''' Reads the settings and the prizes, and begins a period when no draw is under way (q91 NULL,
    ''' "" or "-1"): q90 the present time, q91 and q92 0. Otherwise the draw goes on at prize q91.
    ''' </summary>
    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Q = BiaoGe("select * from qnbase where Q0=1").Rows(0)
        JXB = BiaoGe("select * from jiangxiang order by Q8 asc,Q0 desc")
        If Q("Q91").ToString = "" OrElse Q("Q91").ToString = "-1" Then
            QiShu = Format(Now, "yyyy-MM-dd HH:mm:ss")
            ZhiXing("update qnbase set [q90]=?,[q91]='0',[q92]='0' where [q0]=1", QiShu)
        Else
            QiShu = Q("Q90").ToString
            JXIndex = CInt(Q("Q91"))
            YiChou = Shu(Q("Q92"), 0)
        End If
        TuPianChou = Q("Q119").ToString = "1"
        XingShi = If(TuPianChou, "图片抽奖", "文字抽奖")
        ' q13 全屏运行 (NULL shows checked in Form2) fills the screen chosen in Form1's ComboBox1
        ' (item 0 the screen Form1 is on, item i+1 Screen.AllScreens(i)); otherwise q42 × q43 on it.
        Dim i As Integer = My.Forms.Form1.ComboBox1.SelectedIndex
        Dim ping As Rectangle = If(i > 0, Screen.AllScreens(i - 1), Screen.FromControl(My.Forms.Form1)).Bounds
        If Q("Q13").ToString = "" OrElse Q("Q13").ToString = "0" Then
            FormBorderStyle = Windows.Forms.FormBorderStyle.None
            Bounds = ping
        Else
            Size = New Size(Shu(Q("Q42"), Width), Shu(Q("Q43"), Height))
            Location = New Point(ping.X + (ping.Width - Width) \ 2, ping.Y + (ping.Height - Height) \ 2)
        End If
        BackgroundImage = TuPian(Q("Q1"))
        BackgroundImageLayout = BuJu(Q("Q2"))
        ShowText(LZhuBiaoTi, Q("Q146"), Q("Q20"), Q("Q21"), Q("Q23"), Q("Q24"))
        ShowText(LFuBiaoTi, Q("Q147"), Q("Q25"), Q("Q26"), Q("Q28"), Q("Q29"))
        FangTu(PLogo, Q("Q121"), Q("Q122"), Q("Q123"), Q("Q124"), Q("Q125"), Q("Q126"))
        FangTu(PAnNiu, Q("Q57"), Q("Q58"), Q("Q59"), Q("Q60"), Q("Q61"), Q("Q62"))
        ' The ticker of winners: font q77, size q78 × q79, place q80, q81, direction q100, speed q102
        ' (smaller is faster, as for q15: the text moves a pixel every q102/10 ms).
        ApplyFont(LGunDong, Q("Q77"))
        PanelGunDong.Size = New Size(Shu(Q("Q78"), 600), Shu(Q("Q79"), LGunDong.PreferredHeight))
        PanelGunDong.Location = New Point(JuZhong(Q("Q81"), PanelGunDong.Width), Shu(Q("Q80"), 0))
        If Q("Q100").ToString = "垂直下到上滚动" Then LGunDong.MaximumSize = New Size(PanelGunDong.Width, 0)
        Timer2.Interval = Math.Max(1, Shu(Q("Q102"), 200) \ 10)
        Timer2.Enabled = Q("Q76").ToString = "0"
        XianShiJiang()
        PlayFile(Q("Q4").ToString)
        If Q("Q105").ToString = "0" Then FengMian()
    End Sub

    Private Sub Form3_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SoundPlayer.Stop()
    End Sub

    Private Sub Form3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If PanelFengMian.Visible Then
            FengMian_Click(sender, e)
            Exit Sub
        End If
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Space
                ChouJiang()
            Case Keys.F1
                If Not GunDongZhong Then FengMian()
            Case Keys.F2
                If Not GunDongZhong Then XiaYiJiang()
            Case Keys.F4
                '临时补奖: the current prize draws one more than Q18
                BuJiang = True
            Case Keys.F5
                If Not GunDongZhong Then JianCaoWei(0)
            Case Keys.F7
                If Not GunDongZhong Then JieGuo()
            Case Keys.F8
                JieGuoYe()
            Case Keys.Escape
                Close()
        End Select
    End Sub

    Private Sub PAnNiu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PAnNiu.Click
        ChouJiang()
    End Sub

    ''' <summary>The cover: background q106 (layout q107), music q108 (looped when q117 is "0"), titles and logo.</summary>
    Sub FengMian()
        PanelFengMian.BackgroundImage = TuPian(Q("Q106"))
        PanelFengMian.BackgroundImageLayout = BuJu(Q("Q107"))
        PanelFengMian.Visible = True
        ShowText(LFengMianZhu, Q("Q148"), Q("Q109"), Q("Q110"), Q("Q111"), Q("Q112"))
        ShowText(LFengMianFu, Q("Q149"), Q("Q113"), Q("Q114"), Q("Q115"), Q("Q116"))
        FangTu(PFengMianLogo, Q("Q133"), Q("Q134"), Q("Q135"), Q("Q136"), Q("Q137"), Q("Q138"))
        PlayFile(Q("Q108").ToString, Q("Q117").ToString = "0")
    End Sub

    Private Sub FengMian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelFengMian.Click, LFengMianZhu.Click, LFengMianFu.Click, PFengMianLogo.Click
        PanelFengMian.Visible = False
        PlayFile("")
    End Sub

    ''' <summary>Enter: stops a rolling draw, moves on from a full prize, or starts the draw.</summary>
    Sub ChouJiang()
        If GunDongZhong Then
            ' 抽奖保护时间间隔: a stop sooner than q145 seconds after the start is ignored.
            If (Now - KaiShi).TotalSeconds >= Shu(Q("Q145"), 0) Then TingZhi()
        ElseIf JX Is Nothing Then
            MsgBox(ZhuangTaiWenZi())
        ElseIf YiChou >= Shu(JX("Q18"), 0) + If(BuJiang, 1, 0) Then
            XiaYiJiang()
        Else
            KaiShiGunDong()
        End If
    End Sub

    ''' <summary>
    ''' Reads the entries that q3 names and starts rolling them through as many slots as this stop
    ''' draws. In trial mode only the first 30 entries take part; unless q16 allows it, an entry that
    ''' has won in this period cannot win again.
    ''' </summary>
    Sub KaiShiGunDong()
        Dim lu As String = Application.StartupPath & "/" & Q("Q3").ToString
        MingDan.Clear()
        If TuPianChou Then
            ' Each picture by its path under the program folder, as shuju.Q5 records it.
            If Directory.Exists(lu) Then MingDan.AddRange(Directory.GetFiles(lu).Where(Function(f) {".jpg", ".jpeg", ".png", ".bmp", ".gif"}.Contains(Path.GetExtension(f).ToLower)).OrderBy(Function(f) f).Select(Function(f) Q("Q3").ToString.TrimEnd("/"c) & "/" & Path.GetFileName(f)))
        ElseIf File.Exists(lu) Then
            MingDan.AddRange(File.ReadAllLines(lu).Where(Function(s) s.Trim <> ""))
        End If
        If Not My.Forms.Form1.ZhuCeBool AndAlso MingDan.Count > 30 Then MingDan.RemoveRange(30, MingDan.Count - 30)
        If MingDan.Count = 0 Then
            MsgBox("抽奖名单不存在或为空，请先在抽奖设置中设置抽奖名单。")
            Exit Sub
        End If
        Dim zhong As New List(Of String)
        If Q("Q16").ToString <> "允许重复中奖" Then
            For Each r As DataRow In BiaoGe("select Q4 from shuju where Q11=?", QiShu).Rows
                zhong.Add(r("Q4").ToString)
            Next
        End If
        KeZhong = Enumerable.Range(0, MingDan.Count).Where(Function(k) Not zhong.Contains(MingZi(k))).ToList
        If KeZhong.Count = 0 Then
            MsgBox("名单中的号码都已中奖。")
            Exit Sub
        End If
        GunDong = If(Q("Q144").ToString = "剩余", KeZhong, Enumerable.Range(0, MingDan.Count).ToList)
        JianCaoWei(Math.Min(Shu(JX("Q19"), 1), Shu(JX("Q18"), 0) + If(BuJiang, 1, 0) - YiChou), Enumerable.Range(0, MingDan.Count).Select(Function(k) MingZi(k)))
        PAnNiu.Image = TuPian(Q("Q14"))
        Timer1.Interval = Shu(Q("Q15"), 180)
        Timer1.Start()
        KaiShi = Now
        GunDongZhong = True
        PlayFile(Q("Q17").ToString)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        For i As Integer = 0 To CaoWei.Count - 1
            Dim k As Integer = GunDong(SuiJi.Next(GunDong.Count))
            TianChong(i, MingZi(k), MingDan(k))
        Next
    End Sub

    ''' <summary>
    ''' Draws the winners at random among those that can win, shows them, records one shuju row each
    ''' (Q7 the round: this prize's stops in the period) and adds their number to q92.
    ''' </summary>
    Sub TingZhi()
        Timer1.Stop()
        GunDongZhong = False
        Dim n As Integer = Math.Min(CaoWei.Count, KeZhong.Count)
        If n < CaoWei.Count Then JianCaoWei(n, Enumerable.Range(0, MingDan.Count).Select(Function(k) MingZi(k)))
        PAnNiu.Image = TuPian(Q("Q58"))
        Dim lun As Integer = BiaoGe("select distinct Q7 from shuju where Q11=? and Q2=?", QiShu, JX("Q1").ToString).Rows.Count + 1
        Dim shi As String = Format(Now, "yyyy-MM-dd HH:mm:ss")
        For i As Integer = 0 To n - 1
            ' The first i places of KeZhong hold the winners drawn so far, so none is drawn twice.
            Dim j As Integer = SuiJi.Next(i, KeZhong.Count)
            Dim k As Integer = KeZhong(j)
            KeZhong(j) = KeZhong(i)
            KeZhong(i) = k
            TianChong(i, MingZi(k), MingDan(k))
            ZhiXing("insert into shuju ([q2],[q3],[q4],[q5],[q6],[q7],[q10],[q11]) values (?,?,?,?,?,?,?,?)", JX("Q1").ToString, shi, MingZi(k), If(TuPianChou, MingDan(k), ""), XingShi, CStr(lun), JX("Q25").ToString, QiShu)
        Next
        YiChou += n
        If YiChou > Shu(JX("Q18"), 0) Then BuJiang = False
        ZhiXing("update qnbase set [q92]=? where [q0]=1", CStr(YiChou))
        PlayFile(Q("Q8").ToString)
        ZhuangTai()
        ' The last prize full ends the draw: q93 shows the result page, after a message when q94 asks.
        If YiChou >= Shu(JX("Q18"), 0) + If(BuJiang, 1, 0) AndAlso JXIndex = JXB.Rows.Count - 1 AndAlso Q("Q93").ToString = "0" Then
            If Q("Q94").ToString = "0" Then MsgBox("[" & QiShu & "]抽奖活动已结束。")
            JieGuoYe()
        End If
    End Sub

    ''' <summary>F2: the next prize (q91 + 1, q92 0); after the last one q91 is "-2", the draw ended.</summary>
    Sub XiaYiJiang()
        If JX Is Nothing Then Exit Sub
        JXIndex += 1
        If JXIndex >= JXB.Rows.Count Then JXIndex = -2
        YiChou = 0
        BuJiang = False
        ZhiXing("update qnbase set [q91]=?,[q92]='0' where [q0]=1", CStr(JXIndex))
        JianCaoWei(0)
        XianShiJiang()
    End Sub

    ''' <summary>F7: the current prize's winners of this period.</summary>
    Sub JieGuo()
        If JX Is Nothing Then Exit Sub
        Dim t As DataTable = BiaoGe("select Q4,Q5 from shuju where Q11=? and Q2=? order by Q0", QiShu, JX("Q1").ToString)
        JianCaoWei(t.Rows.Count, t.Rows.Cast(Of DataRow).Select(Function(r) r("Q4").ToString))
        For i As Integer = 0 To t.Rows.Count - 1
            TianChong(i, t.Rows(i)("Q4").ToString, t.Rows(i)("Q5").ToString)
        Next
    End Sub

    ''' <summary>F8: the result page for this period, told by shuju/Config.txt as Form5 writes it.</summary>
    Sub JieGuoYe()
        Dim sw As New System.IO.StreamWriter(Application.StartupPath & "/shuju/Config.txt", False, System.Text.Encoding.UTF8)
        sw.Write(QiShu & vbCrLf & XingShi)
        sw.Close()
        sw.Dispose()
        Form8.Show()
    End Sub

    ''' <summary>The current prize: its name (TJ12 to TJ15), goods (TJ24 to TJ28) and picture (TJ36 to TJ41).</summary>
    Sub XianShiJiang()
        JX = If(JXIndex >= 0 AndAlso JXIndex < JXB.Rows.Count, JXB.Rows(JXIndex), Nothing)
        If JX Is Nothing Then
            LJiang.Visible = False
            LJiangPin.Visible = False
            PJiang.Visible = False
        Else
            ShowText(LJiang, JX("Q12"), JX("Q1"), JX("Q13"), JX("Q14"), JX("Q15"))
            ShowText(LJiangPin, JX("Q24"), JX("Q25"), JX("Q26"), JX("Q27"), JX("Q28"))
            FangTu(PJiang, JX("Q36"), JX("Q37"), JX("Q38"), JX("Q39"), JX("Q40"), JX("Q41"))
        End If
        ZhuangTai()
    End Sub

    ''' <summary>
    ''' The status line q82 (font q83, 20 pt when unset as in Form2; place q86, q87), and the ticker
    ''' q76 of this period's winners after q101, which closes past 30 with q141 超过30条自动关闭 checked.
    ''' </summary>
    Sub ZhuangTai()
        ShowText(LZhuangTai, Q("Q82"), ZhuangTaiWenZi(), If(Q("Q83").ToString = "", "Black,宋体,20,3,134,0,1,0,0,0", Q("Q83")), Q("Q86"), Q("Q87"))
        Dim t As DataTable = BiaoGe("select Q2,Q4 from shuju where Q11=? order by Q0", QiShu)
        Dim fen As String = If(Q("Q100").ToString = "垂直下到上滚动", vbCrLf, "　　")
        LGunDong.Text = Q("Q101").ToString & fen & String.Join(fen, t.Rows.Cast(Of DataRow).Select(Function(r) r("Q2").ToString & "：" & YinCang(r("Q4").ToString)))
        PanelGunDong.Visible = Q("Q76").ToString = "0" AndAlso (Q("Q141").ToString = "1" OrElse t.Rows.Count <= 30)
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If Q("Q100").ToString = "垂直下到上滚动" Then
            LGunDong.Top -= 1
            If LGunDong.Bottom < 0 Then LGunDong.Top = PanelGunDong.Height
        Else
            LGunDong.Left -= 1
            If LGunDong.Right < 0 Then LGunDong.Left = PanelGunDong.Width
        End If
    End Sub

    ''' <summary>The progress in Form2's words (its LZhuangTai).</summary>
    Function ZhuangTaiWenZi() As String
        If JX Is Nothing Then Return "[" & QiShu & "]抽奖活动已结束。"
        Return "[" & QiShu & "]期抽奖正在进行，【" & JX("Q1").ToString & "】已经抽取" & YiChou & "名。"
    End Function

    ''' <summary>
    ''' Makes n empty winner slots from top TJ16 (empty: under the prize name) and left TJ17 (empty:
    ''' centred) in TJ20 columns, TJ22 and TJ23 apart, in font TJ21 aligned by TJ35, as wide as the
    ''' widest of the names given. A picture draw puts a TJ43 × TJ44 picture (fitted by TJ45) above
    ''' each name, and shows the name when TJ42 is "0".
    ''' </summary>
    Sub JianCaoWei(ByVal n As Integer, Optional ByVal mingZi As IEnumerable(Of String) = Nothing)
        For Each c As Control In CaoWei.Cast(Of Control).Concat(TuWei)
            Controls.Remove(c)
            c.Dispose()
        Next
        For Each p As PictureBox In TuWei
            If p.Image IsNot Nothing Then p.Image.Dispose()
        Next
        CaoWei.Clear()
        TuWei.Clear()
        If n = 0 Then Exit Sub
        Dim f As New Label With {.Text = "国"}
        ApplyFont(f, JX("Q21"))
        Dim lie As Integer = Math.Min(n, Shu(JX("Q20"), 1))
        Dim dy As Integer = Shu(JX("Q22"), 20), dx As Integer = Shu(JX("Q23"), 20)
        Dim w As Integer = Shu(JX("Q43"), 120), ph As Integer = 0
        If TuPianChou Then
            ph = Shu(JX("Q44"), 150)
        Else
            w = mingZi.Select(Function(m) TextRenderer.MeasureText(YinCang(m), f.Font).Width).DefaultIfEmpty(0).Max() + 10
        End If
        Dim h As Integer = ph + f.PreferredHeight
        Dim x0 As Integer = JuZhong(JX("Q17"), lie * w + (lie - 1) * dx)
        Dim y0 As Integer = Shu(JX("Q16"), LJiang.Bottom + 20)
        For i As Integer = 0 To n - 1
            Dim x As Integer = x0 + (i Mod lie) * (w + dx), y As Integer = y0 + (i \ lie) * (h + dy)
            If TuPianChou Then
                Dim p As New PictureBox With {.BackColor = Color.Transparent}
                Select Case JX("Q45").ToString
                    Case "固定尺寸" : p.SizeMode = PictureBoxSizeMode.StretchImage
                    Case "原始图片裁切" : p.SizeMode = PictureBoxSizeMode.Normal
                    Case "原始图片居中裁切" : p.SizeMode = PictureBoxSizeMode.CenterImage
                    Case Else : p.SizeMode = PictureBoxSizeMode.Zoom '按比例显示
                End Select
                p.SetBounds(x, y, w, ph)
                Controls.Add(p)
                TuWei.Add(p)
            End If
            Dim c As New Label With {.AutoSize = False, .BackColor = Color.Transparent}
            Select Case JX("Q35").ToString
                Case "右对齐" : c.TextAlign = ContentAlignment.MiddleRight
                Case "居中对齐" : c.TextAlign = ContentAlignment.MiddleCenter
                Case Else : c.TextAlign = ContentAlignment.MiddleLeft '左对齐
            End Select
            ApplyFont(c, JX("Q21"))
            c.SetBounds(x, y + ph, w, f.PreferredHeight)
            Controls.Add(c)
            c.Visible = Not TuPianChou OrElse JX("Q42").ToString = "0"
            CaoWei.Add(c)
        Next
    End Sub

    Sub TianChong(ByVal i As Integer, ByVal mingZi As String, ByVal lu As String)
        CaoWei(i).Text = YinCang(mingZi)
        If TuPianChou Then
            If TuWei(i).Image IsNot Nothing Then TuWei(i).Image.Dispose()
            TuWei(i).Image = TuPian(lu)
        End If
    End Sub

    ''' <summary>Shows a picture setting: shown when "0", its file, width, height, top, and left (empty: centred).</summary>
    Sub FangTu(ByVal p As PictureBox, ByVal shown As Object, ByVal file As Object, ByVal w As Object, ByVal h As Object, ByVal top As Object, ByVal left As Object)
        p.Visible = shown.ToString = "0"
        p.Image = TuPian(file)
        If p.Image IsNot Nothing Then p.Size = p.Image.Size
        p.Size = New Size(Shu(w, p.Width), Shu(h, p.Height))
        p.Location = New Point(JuZhong(left, p.Width), Shu(top, 0))
    End Sub

    ''' <summary>A picture file relative to the program folder; Nothing when it is missing or fails.</summary>
    Function TuPian(ByVal lu As Object) As Image
        Try
            Return Image.FromFile(Application.StartupPath & "/" & lu.ToString)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>A background layout: 自适应 (and unset) zoom, 正常 none, 平铺 tile, 居中 center, 拉伸 stretch.</summary>
    Function BuJu(ByVal v As Object) As ImageLayout
        Select Case v.ToString
            Case "正常" : Return ImageLayout.None
            Case "平铺" : Return ImageLayout.Tile
            Case "居中" : Return ImageLayout.Center
            Case "拉伸" : Return ImageLayout.Stretch
            Case Else : Return ImageLayout.Zoom
        End Select
    End Function

    ''' <summary>A left setting; empty centres the width given in the window.</summary>
    Function JuZhong(ByVal left As Object, ByVal width As Integer) As Integer
        Return If(IsNumeric(left), CInt(left), (ClientSize.Width - width) \ 2)
    End Function

    ''' <summary>An entry's name: the line, or the picture's file name without its extension.</summary>
    Function MingZi(ByVal k As Integer) As String
        Return If(TuPianChou, Path.GetFileNameWithoutExtension(MingDan(k)), MingDan(k))
    End Function

    ''' <summary>隐藏号码位: with q5 "0", characters q6 to q7 of a shown text become *.</summary>
    Function YinCang(ByVal s As String) As String
        If Q("Q5").ToString <> "0" Then Return s
        Dim c() As Char = s.ToCharArray
        For i As Integer = Math.Max(1, Shu(Q("Q6"), 0)) To Math.Min(c.Length, Shu(Q("Q7"), 0))
            c(i - 1) = "*"c
        Next
        Return New String(c)
    End Function

    ''' <summary>A number setting; NULL, "" or other text gives the default.</summary>
    Shared Function Shu(ByVal v As Object, ByVal d As Integer) As Integer
        Return If(IsNumeric(v), CInt(v), d)
    End Function

    ''' <summary>Plays a wav file as Form2's PlayFile does, relative to the program folder, looped if asked.</summary>
    Sub PlayFile(ByVal WavPath As String, Optional ByVal XunHuan As Boolean = False)
        If WavPath = "" Then
            SoundPlayer.Stop()
            Exit Sub
        End If
        SoundPlayer.SoundLocation = Application.StartupPath & "/" & WavPath
        Try
            SoundPlayer.Load()
            If XunHuan Then SoundPlayer.PlayLooping() Else SoundPlayer.Play()
        Catch ex As Exception
            SoundPlayer.Stop()
        End Try
    End Sub

    ''' <summary>The rows of a query; values fill its ? parameters in order. The result page, the login and the draw list read through it too.</summary>
    Shared Function BiaoGe(ByVal sql As String, ByVal ParamArray zhi() As Object) As DataTable
        Dim cn As New OleDbConnection(DB_CnStr())
        cn.Open()
        Dim cmd As New OleDbCommand(sql, cn)
        For Each v As Object In zhi
            cmd.Parameters.AddWithValue("?", v)
        Next
        Dim t As New DataTable
        Dim da As New OleDbDataAdapter(cmd)
        da.Fill(t)
        cn.Close()
        Return t
    End Function

    Shared Sub ZhiXing(ByVal sql As String, ByVal ParamArray zhi() As Object)
        Dim cn As New OleDbConnection(DB_CnStr())
        cn.Open()
        Dim cmd As New OleDbCommand(sql, cn)
        For Each v As Object In zhi
            cmd.Parameters.AddWithValue("?", v)
        Next
        cmd.ExecuteNonQuery()
        cn.Close()
    End Sub

    Public Shared Function DB_CnStr() As String
        '连接 Access 的连接字符串
        DB_CnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "./db.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
    End Function

End Class
