Imports System.Data.OleDb
Public Class Form8

    Dim SoundPlayer As New System.Media.SoundPlayer
    Dim ZiTi As Object
    Dim TuPian, GunDong As Boolean
    Dim BuChang As Integer

    Private Sub Form8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Form5 and the draw screen write the period on line one and the draw form on line two.
        Dim Config() As String = Split(System.IO.File.ReadAllText(Application.StartupPath & "/shuju/Config.txt"), vbCrLf)
        Dim rs As DataRow = Form3.BiaoGe("select * from qnbase where Q0=1").Rows(0)
        If rs("Q46").ToString = "0" Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            Me.Bounds = Screen.PrimaryScreen.Bounds
        Else
            Me.Size = New Size(Form3.Shu(rs("Q47"), Me.Width), Form3.Shu(rs("Q48"), Me.Height))
        End If
        Try
            Me.BackgroundImage = Image.FromFile(Application.StartupPath & "/" & rs("Q49").ToString)
        Catch ex As Exception

        End Try
        Select Case rs("Q98").ToString
            Case "自适应" : Me.BackgroundImageLayout = ImageLayout.Zoom
            Case "正常" : Me.BackgroundImageLayout = ImageLayout.None
            Case "居中" : Me.BackgroundImageLayout = ImageLayout.Center
            Case "拉伸" : Me.BackgroundImageLayout = ImageLayout.Stretch
            Case Else : Me.BackgroundImageLayout = ImageLayout.Tile
        End Select
        ' Played like Form2's PlayFile: a sound that fails to load is skipped.
        If rs("Q104").ToString <> "" Then
            Try
                SoundPlayer.SoundLocation = Application.StartupPath & "/" & rs("Q104")
                SoundPlayer.Load()
                If rs("Q118").ToString = "0" Then SoundPlayer.PlayLooping() Else SoundPlayer.Play()
            Catch ex As Exception
                SoundPlayer.Stop()
            End Try
        End If
        Form3.ShowText(Label1, rs("Q150"), rs("Q45"), rs("Q32"), rs("Q33"), rs("Q27"))
        Form3.ShowText(Label2, rs("Q151"), rs("Q50"), rs("Q51"), rs("Q70"), rs("Q71"))
        Form3.ShowText(Label3, rs("Q152"), rs("Q67"), rs("Q72"), rs("Q68"), rs("Q69"))
        Form3.ShowText(Label4, rs("Q153"), rs("Q9"), rs("Q10"), rs("Q11"), rs("Q12"))
        ' The period is a date-time text; its date part is shown.
        Form3.ShowText(Label5, rs("Q63"), "抽奖日期：" & Split(Config(0), " ")(0), rs("Q64"), rs("Q65"), rs("Q66"))
        Try
            PictureBox1.Image = Image.FromFile(Application.StartupPath & "/" & rs("Q128").ToString)
            PictureBox1.Size = New Size(Form3.Shu(rs("Q129"), PictureBox1.Image.Width), Form3.Shu(rs("Q130"), PictureBox1.Image.Height))
            PictureBox1.Top = Form3.Shu(rs("Q131"), 0)
            PictureBox1.Left = Form3.Shu(rs("Q132"), (Me.ClientSize.Width - PictureBox1.Width) \ 2)
            PictureBox1.Visible = rs("Q127").ToString = "0"
        Catch ex As Exception

        End Try

        Panel1.Size = New Size(Form3.Shu(rs("Q53"), Me.ClientSize.Width), Form3.Shu(rs("Q54"), Me.ClientSize.Height))
        Panel1.Top = Form3.Shu(rs("Q55"), 0)
        Panel1.Left = Form3.Shu(rs("Q56"), (Me.ClientSize.Width - Panel1.Width) \ 2)
        Panel2.Width = Panel1.Width
        ZiTi = rs("Q103")
        TuPian = Config(1) = "图片抽奖"
        ' Winners are grouped by prize (shuju.Q2 is jiangxiang.Q1) in the prize list's order; prizes
        ' no longer in the list come last.
        Dim JiangXiang As List(Of String) = Form3.BiaoGe("select Q1 from jiangxiang order by Q8 asc, Q0 desc").Rows.Cast(Of DataRow).Select(Function(r) r("Q1").ToString).ToList
        Dim ZuS = Form3.BiaoGe("select * from shuju where Q11=? order by Q0", Config(0)).Rows.Cast(Of DataRow).GroupBy(Function(r) r("Q2").ToString).OrderBy(Function(g) If(JiangXiang.Contains(g.Key), JiangXiang.IndexOf(g.Key), JiangXiang.Count)).ToList
        ' Q143 checked (NULL or not "1"): a column for each prize; otherwise one list.
        If rs("Q143").ToString <> "1" Then
            For i As Integer = 0 To ZuS.Count - 1
                LieBiao({ZuS(i)}, i * Panel1.Width \ ZuS.Count, Panel1.Width \ ZuS.Count)
            Next
        Else
            LieBiao(ZuS, 0, Panel1.Width)
        End If
        ' Q142 checked (NULL or not "1"): the list scrolls a line every Q52 milliseconds.
        GunDong = rs("Q142").ToString <> "1"
        Timer1.Interval = Form3.Shu(rs("Q52"), 600)
        Timer1.Enabled = GunDong
    End Sub

    ''' <summary>
    ''' Adds prize groups one under the other to the list, in a column at x of width w: the prize
    ''' name, then its winners.
    ''' </summary>
    Sub LieBiao(ByVal ZuS As IEnumerable(Of IGrouping(Of String, DataRow)), ByVal x As Integer, ByVal w As Integer)
        Dim y As Integer = 0
        For Each Zu In ZuS
            y = XiangMu(Zu.Key, "", x, y, w)
            For Each r As DataRow In Zu
                y = XiangMu(r("Q4").ToString, If(TuPian, r("Q5").ToString, ""), x, y, w)
            Next
        Next
        Panel2.Height = Math.Max(Panel2.Height, y)
    End Sub

    ''' <summary>
    ''' One entry of the list, centred in its column: the picture when there is one (a missing
    ''' picture is left out), then the text in the content font. Returns the entry's bottom.
    ''' </summary>
    Function XiangMu(ByVal text As String, ByVal tu As String, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer) As Integer
        If tu <> "" Then
            Try
                Dim p As New PictureBox With {.Image = Image.FromFile(Application.StartupPath & "/" & tu), .SizeMode = PictureBoxSizeMode.Zoom, .BackColor = Color.Transparent}
                p.Bounds = New Rectangle(x + (w - Math.Min(w, 120)) \ 2, y, Math.Min(w, 120), 120)
                Panel2.Controls.Add(p)
                y = p.Bottom
            Catch ex As Exception

            End Try
        End If
        Dim l As New Label With {.BackColor = Color.Transparent, .Text = text, .TextAlign = ContentAlignment.TopCenter}
        Form3.ApplyFont(l, ZiTi)
        l.Bounds = New Rectangle(x, y, w, l.PreferredHeight)
        Panel2.Controls.Add(l)
        BuChang = l.Height
        Return l.Bottom
    End Function

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Up one line a tick; once the list has passed the top it comes in again from below.
        Panel2.Top = Panel2.Top - BuChang
        If Panel2.Bottom < 0 Then Panel2.Top = Panel1.Height
    End Sub

    Private Sub Form8_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.Space AndAlso GunDong Then
            Timer1.Enabled = Not Timer1.Enabled
        End If
    End Sub

    Private Sub Form8_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        SoundPlayer.Stop()
    End Sub

End Class
