' Main window of a draw program that unlocks full use through a machine-bound registration code
' stored in a local Access database. On load, key() hashes the disk signature and processor ID
' into a machine code. QiDong() then calls CDKey() to derive the matching registration code and
' compares it with column Q19 of the qnbase row where Q0=1. ChuShiHua() reads Q22 to decide
' whether the draw window opens by itself. The buttons open Form3 or Form4 and, while
' unregistered, share the JSQInt click counter. BKey checks a typed code against the derived one
' and saves it through edit().
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Text
Imports System.Management

Public Class Form1
    ''' <summary>
    ''' Hashes the UTF-16 bytes of the trimmed input and returns hex byte pairs joined by dashes, so
    ''' 16 bytes give 47 characters such as "AB-CD-EF-…".
    ''' </summary>
    Public Function funcMD5(ByVal str As String) As String

        Dim md5Obj As MD5 = CType(CryptoConfig.CreateFromName("MD5"), MD5)

        Dim byteArray As Byte() = md5Obj.ComputeHash((New UnicodeEncoding).GetBytes([Trim](str)))

        Return BitConverter.ToString(byteArray)

    End Function
    ''' <summary>
    ''' Working strings for key derivation: chenggong is the salt used by CDKey, KeyStr is the
    ''' machine code, KCDKeyStr is the expected registration code and LianXi is the contact text
    ''' appended to messages.
    ''' </summary>
    Dim uint1, xiangmu1, kaifa2, wangcheng1, chenggong, KCDKeyStr, KeyStr, LianXi As String
    ''' <summary>
    ''' ZiQiDong requests auto-start; ZhuCeBool is True once a valid registration code is found or
    ''' entered.
    ''' </summary>
    Dim ZiQiDong As Boolean : Friend ZhuCeBool As Boolean
    ''' <summary>
    ''' Counts button clicks while unregistered; reaching 5 reveals Panel2.
    ''' </summary>
    Dim JSQInt As Integer
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Form4.LTit.Text = "登录抽奖设置"
        Form4.Show()
        ' Each of the four main buttons repeats this counter, so the fifth click across any of
        ' them shows Panel2 and hides Button3.
        If ZhuCeBool = False Then
            JSQInt = JSQInt + 1
            If JSQInt >= 5 Then
                Panel2.Visible = True
                Button3.Visible = False
            End If
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Try
            ' Any exception from showing the draw form is swallowed, and the caption still
            ' switches to "continue current draw".
            Form3.Show()
        Catch ex As Exception

        End Try
        Button2.Text = "继续当前抽奖"
        If ZhuCeBool = False Then
            JSQInt = JSQInt + 1
            If JSQInt >= 5 Then
                Panel2.Visible = True
                Button3.Visible = False
            End If
        End If

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LianXi = "技术支持QQ：12345678 " & Chr(13) & Chr(10) & "网站：www.lottery-vendor.example 网店：shop.lottery-vendor.example "
        ZiQiDong = False
        ' wangcheng1 is still unset when read here, so xiangmu1 adds nothing; chenggong depends on
        ' this exact order, and reordering would change every derived code.
        xiangmu1 = wangcheng1
        kaifa2 = xiangmu1 & "cyvenex"
        wangcheng1 = kaifa2 & "xiangmu1"
        chenggong = wangcheng1 & "quanneng"
        uint1 = "LICENSE_SALT_PLACEHOLDER"
        ' Must run before QiDong, because CDKey combines chenggong with the KeyStr that key()
        ' sets.
        key()
        Button1.Enabled = True
        Button2.Enabled = True
        Button4.Enabled = True
        Button5.Enabled = True
        ' Registration controls start visible; QiDong hides them again when the stored code
        ' matches.
        LKey.Visible = True
        LCDKey.Visible = True
        TKey.Visible = True
        TCDKey.Visible = True
        BKey.Visible = True
        P1.Visible = True
        Panel1.Visible = True

        QiDong()
        ChuShiHua()
        ' Auto-start minimizes this window and lets Timer1 open the draw form on its first tick.
        If ZiQiDong = True Then
            Me.WindowState = FormWindowState.Minimized
            Timer1.Enabled = True
        End If
        If ZhuCeBool = False Then
            Button3.Visible = True
        End If
        Try
            ComboBox1.Items.Add("当前屏幕")
            ' Index 0 always stays "current screen"; each screen then adds one entry. With two
            ' screens the list is: current, primary ("主屏幕"), screen 1.
            ComboBox1.SelectedIndex = 0
            For i As Integer = 0 To System.Windows.Forms.Screen.AllScreens.Length - 1
                If i = 0 Then
                    ComboBox1.Items.Add("主屏幕")
                Else
                    ComboBox1.Items.Add("第" & CStr(i) & "分屏幕")
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub

    Public Sub ChuShiHua()

        Dim cmd As OleDbCommand
        Dim cn As OleDbConnection = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        cmd = New OleDbCommand("select * from qnbase where Q0=1", cn)
        Dim dbReader As OleDbDataReader = cmd.ExecuteReader
        If dbReader.Read Then

            ' A null Q22 only appends "2" to Label1; "0" turns auto-start on and any other value
            ' turns it off.
            If IsDBNull(dbReader("Q22")) = True Then
                Label1.Text = Label1.Text & "2"   '软件配置

            ElseIf dbReader("Q22") = "0" Then  '抽奖是否将启动
                ZiQiDong = True   '开始定时器

            Else
                ZiQiDong = False
            End If
        End If

        dbReader.Close()
        cn.Close()
        cn = Nothing

    End Sub

    Public Sub QiDong()

        ' Refreshes KCDKeyStr so the comparison with Q19 below uses the current machine code.
        CDKey()
        Dim cmd As OleDbCommand
        Dim cn As OleDbConnection = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        cmd = New OleDbCommand("select * from qnbase where Q0=1", cn)
        Dim dbReader As OleDbDataReader = cmd.ExecuteReader
        If dbReader.Read Then
            '启动时候，判断是否注册了，如果没有注册则进行提示，试用
            '已经注册则不显示序列号
            If IsDBNull(dbReader("Q19")) = True Then  '注册序列号
                Me.Text = "幸运抽奖软件5.0.6.1-试用版"
                ZhuCeBool = False
                LKey.Visible = True
                LCDKey.Visible = True
                TKey.Visible = True
                TCDKey.Visible = True
                BKey.Visible = True
                P1.Visible = True
                LinkLabel1.Visible = True
                LinkLabel2.Visible = True
                Panel1.Visible = True
                MsgBox("您正在使用的是幸运抽奖试用版" & Chr(13) & Chr(10) & "试用版有限制，只能在前30个号码中抽取。" & Chr(13) & Chr(10) & "试用满意后，请联系我们购买正版序列号。" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & LianXi)

            ElseIf KCDKeyStr = dbReader("Q19") Then
                '正版
                Me.Text = "幸运抽奖软件5.0.6.1-正式版"
                ZhuCeBool = True
                LKey.Visible = False
                LCDKey.Visible = False
                TKey.Visible = False
                TCDKey.Visible = False
                BKey.Visible = False
                P1.Visible = False
                LinkLabel1.Visible = False
                LinkLabel2.Visible = False
                Panel1.Visible = False

            Else
                Me.Text = "幸运抽奖软件5.0.6.1-试用版"
                ZhuCeBool = False
                LKey.Visible = True
                LCDKey.Visible = True
                TKey.Visible = True
                TCDKey.Visible = True
                BKey.Visible = True
                P1.Visible = True
                LinkLabel1.Visible = True
                LinkLabel2.Visible = True
                Panel1.Visible = True
                MsgBox("您正在使用的是幸运抽奖试用版" & Chr(13) & Chr(10) & "试用版有限制，只能在前30个号码中抽取。" & Chr(13) & Chr(10) & "试用满意后，请联系我们购买正版序列号。" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & LianXi)

            End If
            ' Null, empty and "-1" mean no draw is in progress (Button4 writes "-1" when starting
            ' fresh), so the caption offers to start. Every other value offers to continue.
            If IsDBNull(dbReader("Q91")) = True Then  '开始抽奖标题
                Button2.Text = "启动抽奖"
            ElseIf dbReader("Q91") = "" Then  '开始抽奖标题
                Button2.Text = "启动抽奖"
            ElseIf dbReader("Q91") = "-1" Then  '开始抽奖标题
                Button2.Text = "启动抽奖"
            ElseIf dbReader("Q91") = "-2" Then  '开始抽奖标题
                Button2.Text = "继续当前抽奖"
            Else
                Button2.Text = "继续当前抽奖"

            End If
        End If
        dbReader.Close()
        cn.Close()
        cn = Nothing

    End Sub

    Public Sub CDKey()

        Dim CDKeyStr As String
        CDKeyStr = chenggong & KeyStr
        ' Takes 17 characters from position 7 of the dashed hash, which is bytes 3 to 8 with their
        ' five dashes, for example "EF-01-23-45-67-89".
        KCDKeyStr = Mid(funcMD5(CDKeyStr), 7, 17)

    End Sub

    Public Sub key()


        ' Stays 0 if the disk query fails or returns no rows.
        Dim DC As UInteger
        Try
            Dim query As New ManagementObjectSearcher("SELECT * FROM Win32_DiskDrive Where Index = 0")
            For Each device As ManagementObject In query.Get
                DC = device("signature")
            Next
        Catch
        End Try
        Dim MyCPU As String
        Try
            Dim query2 As New ManagementObjectSearcher("SELECT * FROM Win32_Processor")
            ' "CPU" remains when no processor rows are returned; with several processors the last
            ' one's ID wins.
            MyCPU = "CPU"
            For Each device2 As ManagementObject In query2.Get
                MyCPU = device2("ProcessorId")
            Next
        Catch
            MyCPU = ""
        End Try

        Dim SS As String
        SS = ""
        Dim strObj As String
        Dim colObj, Obj As Object
        Try
            strObj = ""
            colObj = GetObject("Winmgmts:").InstancesOf("Win32_NetworkAdapterConfiguration")
            For Each Obj In colObj
                strObj = strObj & Obj.macaddress
            Next
            SS = Microsoft.VisualBasic.Left(strObj, 17)

        Catch

        End Try
        Dim str3, str1 As String
        str1 = "wangcheng" & uint1
        str3 = str1
        ' The disk signature is appended as decimal text between the salt and the processor ID.
        str3 &= DC & "WenZi" & MyCPU
        ' Dashes are removed before slicing here, so the machine code is 17 plain hex characters,
        ' whereas the registration code from CDKey keeps its dashes.
        TKey.Text = Mid(Replace(funcMD5(str3), "-", ""), 7, 17)
        KeyStr = Mid(Replace(funcMD5(str3), "-", ""), 7, 17)

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        Dim SelectBS As MsgBoxResult
        SelectBS = MsgBox("是否开启新的抽奖？", MsgBoxStyle.YesNo, "幸运抽奖提示您")
        If SelectBS = MsgBoxResult.Yes Then
            Button2.Text = "继续当前抽奖"
            Dim cmd As OleDbCommand
            Dim cn As OleDbConnection = New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            ' Resets the draw state: q91 back to "-1" (start caption) and q92 to 0.
            Dim sqlstr As String = "update qnbase set [q91]='-1',[q92]='0' where [q0]=1"
            cmd = New OleDbCommand(sqlstr, cn)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
            Try
                Form3.Show()
            Catch ex As Exception

            End Try
        End If
        If ZhuCeBool = False Then
            JSQInt = JSQInt + 1
            If JSQInt >= 5 Then
                Panel2.Visible = True
                Button3.Visible = False
            End If
        End If

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        Form4.LTit.Text = "登录查看抽奖数据"
        Form4.Show()
        If ZhuCeBool = False Then
            JSQInt = JSQInt + 1
            If JSQInt >= 5 Then
                Panel2.Visible = True
                Button3.Visible = False
            End If
        End If

    End Sub

    Private Sub TKey_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TKey.TextChanged

    End Sub

    Private Sub BKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BKey.Click

        ' Recomputes the expected code so the check uses the current KeyStr and salt.
        CDKey()
        ' Exact, case-sensitive match against the typed text, which must include the dashes.
        If TCDKey.Text = KCDKeyStr Then
            Button1.Enabled = True
            Button2.Enabled = True
            Button4.Enabled = True
            Button5.Enabled = True
            ' Persists the accepted code to Q19 so the next QiDong on this machine finds it
            ' registered.
            edit()
            LKey.Visible = False
            LCDKey.Visible = False
            TKey.Visible = False
            TCDKey.Visible = False
            BKey.Visible = False
            P1.Visible = False
            ' Image paths are relative to the current working directory, not to the executable.
            P1.Image = Bitmap.FromFile("images/good.png")
            LinkLabel1.Visible = False
            LinkLabel2.Visible = False
            Panel1.Visible = False

            Me.Text = "幸运抽奖软件5.0.6.1-正式版"
            ZhuCeBool = True
            MsgBox("恭喜您注册成功，请尽情使用吧。")
        Else
            P1.Image = Bitmap.FromFile("images/delete.png")
            MsgBox("您输入的序列号有误，请联系我们解决。" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & LianXi)
        End If

    End Sub

    Public Sub edit()

        Dim cmd As OleDbCommand
        Dim cn As OleDbConnection = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        cmd = New OleDbCommand
        Dim sqlstr = "update qnbase set [q19]=? where [q0]=1"
        cmd = New OleDbCommand(sqlstr, cn)
        ' OleDb binds parameters by position to the ? placeholder, so the parameter name is not
        ' used for binding.
        cmd.Parameters.AddWithValue("@q19", TCDKey.Text)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing

    End Sub

    Public Function DB_CnStr() As String

        ' Opens the password-protected Jet 4.0 database file db.mdb in the executable's startup
        ' folder.
        DB_CnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "./db.mdb;Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"

    End Function

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked

        DaKai("http://www.lottery-vendor.example/about.htm")

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        DaKai("http://shop.lottery-vendor.example/")

    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked

        DaKai("http://shop.lottery-vendor.example/")

    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked

        DaKai("http://www.lottery-vendor.example/")

    End Sub

    Private Sub DaKai(ByVal url As String)

        Try
            ' Opens the link with the default shell handler; if that raises Win32Exception, it
            ' retries through the xdg-open command.
            System.Diagnostics.Process.Start(url)
        Catch ex As System.ComponentModel.Win32Exception
            System.Diagnostics.Process.Start("xdg-open", url)
        End Try

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Form3.Show()
        ' Disabling on the first tick makes the auto-start open Form3 only once.
        Me.Timer1.Enabled = False

    End Sub

    Private Function LenCLong(ByVal ps As String)

        Dim newlen As Integer
        For i As Integer = 1 To Len(ps)
            ' Characters with a code above 256 count as two display columns and all others as one,
            ' so "ab中" gives 4.
            If AscW(Mid(ps, i, 1)) > 256 Then
                newlen = newlen + 2
            Else
                newlen = newlen + 1
            End If
        Next
        LenCLong = newlen

    End Function

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' Shows Panel2 at once, the same result that five counted clicks would give.
        If ZhuCeBool = False Then
            Panel2.Visible = True
            Button3.Visible = False
        End If

    End Sub

End Class
