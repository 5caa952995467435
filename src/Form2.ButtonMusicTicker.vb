' Saves settings from the controls of Form2 into the OleDb table qnbase, writing one column per
' control into the row whose q0 is 1 as soon as the control changes. Each database handler opens
' its own connection from DB_CnStr, runs one UPDATE and closes it, so no connection or state is
' shared between events. Check boxes store "0" when ticked and "1" when clear, whole-number boxes
' are normalized and written back into the box before saving, and free text is passed as a
' parameter. The file buttons copy a chosen .wav or image under the startup folder and put its
' relative path into a text box; for T4, T14 and T58 that box's own TextChanged handler then does
' the saving. The font handlers store a comma-separated description of the chosen font and colour.
Imports System.IO
Imports System.Data.OleDb
Partial Public Class Form2

#Region "音乐设置"
    Private Sub Button9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Clearing FileName first means a cancelled dialog leaves it empty, so the If below skips
        ' everything; the dialog's result is not checked in any other way.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Wav　文件(*.wav)|*.wav"
        OpenFileDialog1.ShowDialog()
        Dim Sp As String = Application.StartupPath()
        Dim Ss As String = OpenFileDialog1.FileName
        If Not Ss = "" Then
            ' A file already under the startup folder keeps its place. Example: with Sp "C:\App"
            ' and Ss "C:\App\Music\a.wav", Left(Ss, 7) is "C:\App\", so the test holds; Replace
            ' gives "\Music\a.wav" and Right drops its first character, leaving "Music\a.wav".
            ' Comparing Sp plus the separator, not Sp alone, keeps a sibling folder such as
            ' "C:\App2\a.wav" from matching.
            If Strings.Left(Ss, Len(Sp) + 1) = Sp & Path.DirectorySeparatorChar Then
                Ss = Strings.Right(Replace(Ss, Sp, ""), Len(Replace(Ss, Sp, "")) - 1)
            Else
                '复制文件
                File.Copy(Ss, Application.StartupPath & "/Music/" & Path.GetFileName(OpenFileDialog1.FileName), True)
                ' Any other file is copied into the Music folder with overwrite on, replacing a
                ' file of the same name there. File.Copy needs that folder to exist, and this
                ' handler has no Try, so a failed copy is not caught here.
                Ss = "Music/" & Path.GetFileName(OpenFileDialog1.FileName)
            End If
            T8.Text = Ss
            PlayFile(Ss)
        End If

    End Sub

    ''' <summary>
    ''' Runs whenever Checked changes, whether by a click or by code setting it, and writes q57 each
    ''' time.
    ''' </summary>
    Private Sub T57_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles T57.CheckedChanged
        Dim MyCommand As Data.OleDb.OleDbCommand
        Dim MyConnection As OleDbConnection
        Dim strSQL As String
        Dim tok As String
        If T57.Checked = True Then
            tok = "0"
        Else
            tok = "1"
        End If
        '连接数据库
        MyConnection = New OleDbConnection
        MyConnection.ConnectionString = DB_CnStr() '连接字符串
        MyConnection.Open() '打开数据库连接
        '添加记录
        ' Every setting lives in the single row whose q0 is 1. If that row is missing, zero rows
        ' are updated, and since the count is ignored, nothing reports it.
        strSQL = "update qnbase set [q57]='" & tok & "' where [q0]=1"
        MyCommand = New OleDbCommand(strSQL, MyConnection)
        MyCommand.ExecuteNonQuery()
        MyConnection.Close()
        MyConnection = Nothing
    End Sub

    ''' <summary>
    ''' Also fires when Button4 puts an image path into T58, which is how that path reaches q58.
    ''' </summary>
    Private Sub T58_TextChanged(sender As System.Object, e As System.EventArgs) Handles T58.TextChanged
        Dim MyCommand As Data.OleDb.OleDbCommand
        '连接数据库 
        Dim MyConnection As New OleDbConnection
        MyConnection.ConnectionString = DB_CnStr() '连接字符串
        MyConnection.Open() '打开数据库连接
        '添加记录
        ' Free text is passed as a parameter, and OleDb binds "?" by position, so the single
        ' AddWithValue fills it. This runs on every keystroke, and an empty box stores an empty
        ' string.
        Dim strSQL As String = "update qnbase set [q58]=? where [q0]=1"
        MyCommand = New OleDbCommand(strSQL, MyConnection)
        MyCommand.Parameters.AddWithValue("?", T58.Text)
        MyCommand.ExecuteNonQuery()
        MyConnection.Close()
        MyConnection = Nothing
    End Sub

    ''' <summary>
    ''' When the chosen image is not already in images, it is shrunk and copied there first. Setting
    ''' T58.Text at the end raises T58_TextChanged, and that handler stores the path in q58.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "All Image Files|*.bmp;*.gif;*.jpeg;*.jpg;*.png"
            OpenFileDialog1.ShowDialog()

            If Not OpenFileDialog1.FileName = "" Then
                ' Example: "C:\App\images\logo.png" minus "C:\App" is "\images\logo.png";
                ' characters 2 to 7 are "images", so Right drops the leading separator and T58
                ' gets "images\logo.png". A file outside the startup folder, such as
                ' "D:\pics\a.png", is left whole; its characters 2 to 7 are ":\pics", so it takes
                ' the copy branch.
                If Mid(Replace(OpenFileDialog1.FileName, Application.StartupPath, ""), 2, 6) = "images" Then
                    T58.Text = Strings.Right(Replace(OpenFileDialog1.FileName, Application.StartupPath, ""), Len(Replace(OpenFileDialog1.FileName, Application.StartupPath, "")) - 1)
                Else
                    Dim LujingPic As String = Application.StartupPath & "/images/"
                    Dim ylImg As Image = Image.FromFile(OpenFileDialog1.FileName)
                    ' Other images go through GetSmallPic and are saved into images under their
                    ' original file name, replacing any file of that name.
                    Dim sImg As Image = GetSmallPic(ylImg)
                    sImg.Save(LujingPic & Path.GetFileName(OpenFileDialog1.FileName))
                    ' Disposing ylImg releases the lock that Image.FromFile holds on the source
                    ' file until the image is disposed.
                    sImg.Dispose() : ylImg.Dispose()
                    sImg = Nothing
                    T58.Text = "images/" & Path.GetFileName(OpenFileDialog1.FileName)
                End If
            End If
        Catch ex As Exception
            ' If loading, shrinking or saving the image fails, the failure happens before T58 is
            ' set, so T58 keeps its old text and nothing is stored. An error from the UPDATE in
            ' T58_TextChanged also lands here, because that handler runs inside the assignment to
            ' T58.Text.
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" + vbCrLf & vbCrLf + LianXi)
        End Try
    End Sub

    ''' <summary>
    ''' Button10 writes image paths into T14, and they are stored in q14 by this handler.
    ''' </summary>
    Private Sub T14_TextChanged(sender As System.Object, e As System.EventArgs) Handles T14.TextChanged
        Dim MyCommand As Data.OleDb.OleDbCommand
        '连接数据库 
        Dim MyConnection As New OleDbConnection
        MyConnection.ConnectionString = DB_CnStr() '连接字符串
        MyConnection.Open() '打开数据库连接
        '添加记录
        Dim strSQL As String = "update qnbase set [q14]=? where [q0]=1"
        MyCommand = New OleDbCommand(strSQL, MyConnection)
        MyCommand.Parameters.AddWithValue("?", T14.Text)
        MyCommand.ExecuteNonQuery()
        MyConnection.Close()
        MyConnection = Nothing
    End Sub

    ''' <summary>
    ''' Follows the same steps as Button4_Click, but the path goes into T14, so T14_TextChanged
    ''' stores it in q14.
    ''' </summary>
    Private Sub Button10_Click(sender As System.Object, e As System.EventArgs) Handles Button10.Click
        Try
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "All Image Files|*.bmp;*.gif;*.jpeg;*.jpg;*.png"
            OpenFileDialog1.ShowDialog()

            If Not OpenFileDialog1.FileName = "" Then
                If Mid(Replace(OpenFileDialog1.FileName, Application.StartupPath, ""), 2, 6) = "images" Then
                    T14.Text = Strings.Right(Replace(OpenFileDialog1.FileName, Application.StartupPath, ""), Len(Replace(OpenFileDialog1.FileName, Application.StartupPath, "")) - 1)
                Else
                    Dim LujingPic As String = Application.StartupPath & "/images/"
                    Dim ylImg As Image = Image.FromFile(OpenFileDialog1.FileName)
                    Dim sImg As Image = GetSmallPic(ylImg)
                    sImg.Save(LujingPic & Path.GetFileName(OpenFileDialog1.FileName))
                    sImg.Dispose() : ylImg.Dispose()
                    sImg = Nothing
                    T14.Text = "images/" & Path.GetFileName(OpenFileDialog1.FileName)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" + vbCrLf & vbCrLf + LianXi)
        End Try
    End Sub

    ''' <summary>
    ''' Reduces T59 to a whole number or an empty string, shows that value in the box and stores it
    ''' in q59 as quoted text.
    ''' </summary>
    Private Sub T59_TextChanged(sender As System.Object, e As System.EventArgs) Handles T59.TextChanged
        Dim MyCommand As Data.OleDb.OleDbCommand
        '连接数据库 
        Dim MyConnection As New OleDbConnection
        MyConnection.ConnectionString = DB_CnStr() '连接字符串
        MyConnection.Open() '打开数据库连接
        Dim txt1 As String = T59.Text
        If IsDBNull(txt1) Then
            txt1 = ""
        Else
            ' Anything ShiZhengShu rejects, including an empty box, is cleared and stored as an
            ' empty string.
            If Not ShiZhengShu((txt1)) Then
                txt1 = ""
            Else
                ' CInt rounds to the nearest whole number, halves to even: "2.5" becomes "2",
                ' "3.5" becomes "4", "007" becomes "7".
                txt1 = CStr(CInt(txt1))
            End If
        End If
        ' Assigning different text raises T59_TextChanged again inside this call. The inner run
        ' sees text that is already normalized, writes it on its own connection and returns, and
        ' then this outer run writes the same value. Typing "007" therefore causes two updates,
        ' both storing "7". When the text is already normal the assignment changes nothing and no
        ' second event follows.
        T59.Text = txt1
        '添加记录
        Dim strSQL As String = "update qnbase set [q59]='" & T59.Text & "' where [q0]=1"
        MyCommand = New OleDbCommand(strSQL, MyConnection)
        MyCommand.ExecuteNonQuery()
        MyConnection.Close()
        MyConnection = Nothing
    End Sub

    ''' <summary>
    ''' Uses the same normalize, write back and store steps as T59_TextChanged, for q60.
    ''' </summary>
    Private Sub T60_TextChanged(sender As System.Object, e As System.EventArgs) Handles T60.TextChanged
        Dim MyCommand As Data.OleDb.OleDbCommand
        '连接数据库 
        Dim MyConnection As New OleDbConnection
        MyConnection.ConnectionString = DB_CnStr() '连接字符串
        MyConnection.Open() '打开数据库连接
        Dim txt1 As String = T60.Text
        If IsDBNull(txt1) Then
            txt1 = ""
        Else
            If Not ShiZhengShu((txt1)) Then
                txt1 = ""
            Else
                ' If ShiZhengShu accepts text whose value lies outside the Integer range, CInt
                ' throws, and nothing in this handler catches it.
                txt1 = CStr(CInt(txt1))
            End If
        End If
        T60.Text = txt1
        '添加记录
        Dim strSQL As String = "update qnbase set [q60]='" & T60.Text & "' where [q0]=1"
        MyCommand = New OleDbCommand(strSQL, MyConnection)
        MyCommand.ExecuteNonQuery()
        MyConnection.Close()
        MyConnection = Nothing
    End Sub

    ''' <summary>
    ''' Uses the same normalize-then-store steps as T59_TextChanged, for q61.
    ''' </summary>
    Private Sub T61_TextChanged(sender As System.Object, e As System.EventArgs) Handles T61.TextChanged
        Dim MyCommand As Data.OleDb.OleDbCommand
        '连接数据库 
        Dim MyConnection As New OleDbConnection
        MyConnection.ConnectionString = DB_CnStr() '连接字符串
        MyConnection.Open() '打开数据库连接
        Dim txt1 As String = T61.Text
        If IsDBNull(txt1) Then
            txt1 = ""
        Else
            If Not ShiZhengShu((txt1)) Then
                txt1 = ""
            Else
                txt1 = CStr(CInt(txt1))
            End If
        End If
        T61.Text = txt1
        '添加记录
        Dim strSQL As String = "update qnbase set [q61]='" & T61.Text & "' where [q0]=1"
        MyCommand = New OleDbCommand(strSQL, MyConnection)
        MyCommand.ExecuteNonQuery()
        MyConnection.Close()
        MyConnection = Nothing
    End Sub

    ''' <summary>
    ''' Uses the same normalize-then-store steps as T59_TextChanged, for q62.
    ''' </summary>
    Private Sub T62_TextChanged(sender As System.Object, e As System.EventArgs) Handles T62.TextChanged
        Dim MyCommand As Data.OleDb.OleDbCommand
        '连接数据库 
        Dim MyConnection As New OleDbConnection
        MyConnection.ConnectionString = DB_CnStr() '连接字符串
        MyConnection.Open() '打开数据库连接
        Dim txt1 As String = T62.Text
        If IsDBNull(txt1) Then
            txt1 = ""
        Else
            If Not ShiZhengShu((txt1)) Then
                txt1 = ""
            Else
                txt1 = CStr(CInt(txt1))
            End If
        End If
        T62.Text = txt1
        '添加记录
        Dim strSQL As String = "update qnbase set [q62]='" & T62.Text & "' where [q0]=1"
        MyCommand = New OleDbCommand(strSQL, MyConnection)
        MyCommand.ExecuteNonQuery()
        MyConnection.Close()
        MyConnection = Nothing
    End Sub


    ''' <summary>
    ''' Button11 writes the relative .wav path into T4, and it is stored in q4 by this handler.
    ''' </summary>
    Private Sub T4_TextChanged(sender As System.Object, e As System.EventArgs) Handles T4.TextChanged
        Dim MyCommand As Data.OleDb.OleDbCommand
        '连接数据库 
        Dim MyConnection As New OleDbConnection
        MyConnection.ConnectionString = DB_CnStr() '连接字符串
        MyConnection.Open() '打开数据库连接
        '添加记录
        Dim strSQL As String = "update qnbase set [q4]=? where [q0]=1"
        MyCommand = New OleDbCommand(strSQL, MyConnection)
        MyCommand.Parameters.AddWithValue("?", T4.Text)
        MyCommand.ExecuteNonQuery()
        MyConnection.Close()
        MyConnection = Nothing
    End Sub

    ''' <summary>
    ''' Uses the same path handling as Button9_Click, but the result goes into T4, so T4_TextChanged
    ''' stores it in q4 before PlayFile runs.
    ''' </summary>
    Private Sub Button11_Click(sender As System.Object, e As System.EventArgs) Handles Button11.Click
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Wav　文件(*.wav)|*.wav"
        OpenFileDialog1.ShowDialog()
        Dim Sp As String = Application.StartupPath()
        Dim Ss As String = OpenFileDialog1.FileName
        If Not Ss = "" Then
            If Strings.Left(Ss, Len(Sp) + 1) = Sp & Path.DirectorySeparatorChar Then
                Ss = Strings.Right(Replace(Ss, Sp, ""), Len(Replace(Ss, Sp, "")) - 1)
            Else
                '复制文件
                File.Copy(Ss, Application.StartupPath & "/Music/" & Path.GetFileName(OpenFileDialog1.FileName), True)
                Ss = "Music/" & Path.GetFileName(OpenFileDialog1.FileName)
            End If
            T4.Text = Ss
            PlayFile(Ss)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Stores the same inverted flag as the other check boxes: ticked gives "0" and clear gives
    ''' "1", here in q76.
    ''' </summary>
    Private Sub T76_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles T76.CheckedChanged
        Dim MyCommand As Data.OleDb.OleDbCommand
        Dim MyConnection As OleDbConnection
        Dim strSQL As String
        Dim tok As String
        If T76.Checked = True Then
            tok = "0"
        Else
            tok = "1"
        End If
        '连接数据库
        MyConnection = New OleDbConnection
        MyConnection.ConnectionString = DB_CnStr() '连接字符串
        MyConnection.Open() '打开数据库连接
        '添加记录
        strSQL = "update qnbase set [q76]='" & tok & "' where [q0]=1"
        MyCommand = New OleDbCommand(strSQL, MyConnection)
        MyCommand.ExecuteNonQuery()
        MyConnection.Close()
        MyConnection = Nothing
    End Sub

    ''' <summary>
    ''' Applies the chosen font and colour to T77 and stores them in q77 as a single comma-separated
    ''' string.
    ''' </summary>
    Private Sub T77_Click(sender As System.Object, e As System.EventArgs) Handles T77.Click
        ' Because the dialog starts with T77's own font and colour, Cancel leaves those values in
        ' place, so a cancelled dialog still rewrites q77 with the current settings.
        FontDialog1.Font = T77.Font
        FontDialog1.Color = T77.ForeColor
        FontDialog1.ShowDialog()
        '连接数据库 
        Dim MyConnection As New OleDbConnection
        MyConnection.ConnectionString = DB_CnStr() '连接字符串
        MyConnection.Open() '打开数据库连接
        T77.Font = FontDialog1.Font
        T77.ForeColor = FontDialog1.Color
        Dim Tstr As String
        Dim Ta() As Object
        Dim Tb() As Object
        Dim i As Integer
        Dim MyCommand As Data.OleDb.OleDbCommand
        Dim strSQL As String
        ' Tstr starts with the colour in HTML form: a named colour gives e.g. "Red", an unnamed one
        ' "#0A141E", so the fields after it keep their places.
        Tstr = ColorTranslator.ToHtml(FontDialog1.Color)
        ' Example: Font.ToString gives "[Font: Name=Arial, Size=9, Units=3, GdiCharSet=1,
        ' GdiVerticalFont=False]". Mid drops the brackets, Split gives five "key=value" pieces,
        ' and the loop appends the part after each "=", turning True and False into 1 and 0. Red
        ' Arial therefore yields "Red,Arial,9,3,1,0" at this point.
        Ta = Split(Mid(FontDialog1.Font.ToString, 2, Len(FontDialog1.Font.ToString) - 2), ",")
        For i = LBound(Ta) To UBound(Ta)
            Tb = Split(Ta(i), "=")
            Tstr = Tstr & "," & Replace(Replace(Tb(1), "True", "1"), "False", "0")
        Next
        ' The four style flags follow the five font values in a fixed order: bold, italic,
        ' underline, strikeout. Bold red Arial 9 therefore ends as "Red,Arial,9,3,1,0,1,0,0,0",
        ' ten fields in all.
        If FontDialog1.Font.Bold = True Then
            Tstr = Tstr & ",1"
        Else
            Tstr = Tstr & ",0"
        End If
        If FontDialog1.Font.Italic = True Then
            Tstr = Tstr & ",1"
        Else
            Tstr = Tstr & ",0"
        End If
        If FontDialog1.Font.Underline = True Then
            Tstr = Tstr & ",1"
        Else
            Tstr = Tstr & ",0"
        End If
        If FontDialog1.Font.Strikeout = True Then
            Tstr = Tstr & ",1"
        Else
            Tstr = Tstr & ",0"
        End If
        ' Because the string is passed as a parameter, characters in the font name need no quoting
        ' inside the SQL text.
        strSQL = "update qnbase set [q77]=? where [q0]=1"
        MyCommand = New OleDbCommand(strSQL, MyConnection)
        MyCommand.Parameters.AddWithValue("?", Tstr)
        MyCommand.ExecuteNonQuery()
        MyConnection.Close()
        MyConnection = Nothing
    End Sub

    ''' <summary>
    ''' Uses the same normalize-then-store steps as T59_TextChanged, for q78.
    ''' </summary>
    Private Sub T78_TextChanged(sender As System.Object, e As System.EventArgs) Handles T78.TextChanged
        Dim MyCommand As Data.OleDb.OleDbCommand
        '连接数据库 
        Dim MyConnection As New OleDbConnection
        MyConnection.ConnectionString = DB_CnStr() '连接字符串
        MyConnection.Open() '打开数据库连接
        Dim txt1 As String = T78.Text
        If IsDBNull(txt1) Then
            txt1 = ""
        Else
            If Not ShiZhengShu((txt1)) Then
                txt1 = ""
            Else
                txt1 = CStr(CInt(txt1))
            End If
        End If
        T78.Text = txt1
        '添加记录
        Dim strSQL As String = "update qnbase set [q78]='" & T78.Text & "' where [q0]=1"
        MyCommand = New OleDbCommand(strSQL, MyConnection)
        MyCommand.ExecuteNonQuery()
        MyConnection.Close()
        MyConnection = Nothing
    End Sub

    ''' <summary>
    ''' Uses the same normalize-then-store steps as T59_TextChanged, for q79.
    ''' </summary>
    Private Sub T79_TextChanged(sender As System.Object, e As System.EventArgs) Handles T79.TextChanged
        Dim MyCommand As Data.OleDb.OleDbCommand
        '连接数据库 
        Dim MyConnection As New OleDbConnection
        MyConnection.ConnectionString = DB_CnStr() '连接字符串
        MyConnection.Open() '打开数据库连接
        Dim txt1 As String = T79.Text
        If IsDBNull(txt1) Then
            txt1 = ""
        Else
            If Not ShiZhengShu((txt1)) Then
                txt1 = ""
            Else
                txt1 = CStr(CInt(txt1))
            End If
        End If
        T79.Text = txt1
        '添加记录
        Dim strSQL As String = "update qnbase set [q79]='" & T79.Text & "' where [q0]=1"
        MyCommand = New OleDbCommand(strSQL, MyConnection)
        MyCommand.ExecuteNonQuery()
        MyConnection.Close()
        MyConnection = Nothing
    End Sub

    ''' <summary>
    ''' Uses the same normalize-then-store steps as T59_TextChanged, for q80.
    ''' </summary>
    Private Sub T80_TextChanged(sender As System.Object, e As System.EventArgs) Handles T80.TextChanged
        Dim MyCommand As Data.OleDb.OleDbCommand
        '连接数据库 
        Dim MyConnection As New OleDbConnection
        MyConnection.ConnectionString = DB_CnStr() '连接字符串
        MyConnection.Open() '打开数据库连接
        Dim txt1 As String = T80.Text
        If IsDBNull(txt1) Then
            txt1 = ""
        Else
            If Not ShiZhengShu((txt1)) Then
                txt1 = ""
            Else
                txt1 = CStr(CInt(txt1))
            End If
        End If
        T80.Text = txt1
        '添加记录
        Dim strSQL As String = "update qnbase set [q80]='" & T80.Text & "' where [q0]=1"
        MyCommand = New OleDbCommand(strSQL, MyConnection)
        MyCommand.ExecuteNonQuery()
        MyConnection.Close()
        MyConnection = Nothing
    End Sub

    ''' <summary>
    ''' Uses the same normalize-then-store steps as T59_TextChanged, for q81.
    ''' </summary>
    Private Sub T81_TextChanged(sender As System.Object, e As System.EventArgs) Handles T81.TextChanged
        Dim MyCommand As Data.OleDb.OleDbCommand
        '连接数据库 
        Dim MyConnection As New OleDbConnection
        MyConnection.ConnectionString = DB_CnStr() '连接字符串
        MyConnection.Open() '打开数据库连接
        Dim txt1 As String = T81.Text
        If IsDBNull(txt1) Then
            txt1 = ""
        Else
            If Not ShiZhengShu((txt1)) Then
                txt1 = ""
            Else
                txt1 = CStr(CInt(txt1))
            End If
        End If
        T81.Text = txt1
        '添加记录
        Dim strSQL As String = "update qnbase set [q81]='" & T81.Text & "' where [q0]=1"
        MyCommand = New OleDbCommand(strSQL, MyConnection)
        MyCommand.ExecuteNonQuery()
        MyConnection.Close()
        MyConnection = Nothing
    End Sub

    ''' <summary>
    ''' Stores T101's free text in q101 through a positional parameter on every change, so an empty
    ''' box stores an empty string.
    ''' </summary>
    Private Sub T101_TextChanged(sender As System.Object, e As System.EventArgs) Handles T101.TextChanged
        Dim MyCommand As Data.OleDb.OleDbCommand
        '连接数据库 
        Dim MyConnection As New OleDbConnection
        MyConnection.ConnectionString = DB_CnStr() '连接字符串
        MyConnection.Open() '打开数据库连接

        '添加记录
        Dim strSQL As String = "update qnbase set [q101]=? where [q0]=1"
        MyCommand = New OleDbCommand(strSQL, MyConnection)
        MyCommand.Parameters.AddWithValue("?", T101.Text)
        MyCommand.ExecuteNonQuery()
        MyConnection.Close()
        MyConnection = Nothing
    End Sub

    Private Sub T102_ValueChanged(sender As System.Object, e As System.EventArgs) Handles T102.ValueChanged
        ' A value of zero or below is raised to 1. Setting Value raises ValueChanged again, so the
        ' nested run stores "1", and then this outer run stores "1" as well.
        If T102.Value <= 0 Then T102.Value = 1
        Dim MyCommand As Data.OleDb.OleDbCommand
        '连接数据库 
        Dim MyConnection As New OleDbConnection
        MyConnection.ConnectionString = DB_CnStr() '连接字符串
        MyConnection.Open() '打开数据库连接
        '添加记录
        ' The number is stored as quoted text, like the other whole-number fields.
        Dim strSQL As String = "update qnbase set [q102]='" & T102.Value & "' where [q0]=1"
        MyCommand = New OleDbCommand(strSQL, MyConnection)
        MyCommand.ExecuteNonQuery()
        MyConnection.Close()
        MyConnection = Nothing
    End Sub

    ''' <summary>
    ''' Stores the inverted check state in q82: ticked gives "0" and clear gives "1".
    ''' </summary>
    Private Sub T82_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles T82.CheckedChanged
        Dim MyCommand As Data.OleDb.OleDbCommand
        Dim MyConnection As OleDbConnection
        Dim strSQL As String
        Dim tok As String
        If T82.Checked = True Then
            tok = "0"
        Else
            tok = "1"
        End If
        '连接数据库
        MyConnection = New OleDbConnection
        MyConnection.ConnectionString = DB_CnStr() '连接字符串
        MyConnection.Open() '打开数据库连接
        '添加记录
        strSQL = "update qnbase set [q82]='" & tok & "' where [q0]=1"
        MyCommand = New OleDbCommand(strSQL, MyConnection)
        MyCommand.ExecuteNonQuery()
        MyConnection.Close()
        MyConnection = Nothing
    End Sub

#Region "中奖名单设置"
    ''' <summary>
    ''' Uses the same font and colour string as T77_Click, applied to T83 and stored in q83; a
    ''' cancelled dialog rewrites the current font here too.
    ''' </summary>
    Private Sub T83_Click(sender As System.Object, e As System.EventArgs) Handles T83.Click
        FontDialog1.Font = T83.Font
        FontDialog1.Color = T83.ForeColor
        FontDialog1.ShowDialog()
        '连接数据库 
        Dim MyConnection As New OleDbConnection
        MyConnection.ConnectionString = DB_CnStr() '连接字符串
        MyConnection.Open() '打开数据库连接
        T83.Font = FontDialog1.Font
        T83.ForeColor = FontDialog1.Color
        Dim Tstr As String
        Dim Ta() As Object
        Dim Tb() As Object
        Dim i As Integer
        Dim MyCommand As Data.OleDb.OleDbCommand
        Dim strSQL As String
        Tstr = ColorTranslator.ToHtml(FontDialog1.Color)
        Ta = Split(Mid(FontDialog1.Font.ToString, 2, Len(FontDialog1.Font.ToString) - 2), ",")
        For i = LBound(Ta) To UBound(Ta)
            Tb = Split(Ta(i), "=")
            Tstr = Tstr & "," & Replace(Replace(Tb(1), "True", "1"), "False", "0")
        Next
        If FontDialog1.Font.Bold = True Then
            Tstr = Tstr & ",1"
        Else
            Tstr = Tstr & ",0"
        End If
        If FontDialog1.Font.Italic = True Then
            Tstr = Tstr & ",1"
        Else
            Tstr = Tstr & ",0"
        End If
        If FontDialog1.Font.Underline = True Then
            Tstr = Tstr & ",1"
        Else
            Tstr = Tstr & ",0"
        End If
        If FontDialog1.Font.Strikeout = True Then
            Tstr = Tstr & ",1"
        Else
            Tstr = Tstr & ",0"
        End If
        strSQL = "update qnbase set [q83]=? where [q0]=1"
        MyCommand = New OleDbCommand(strSQL, MyConnection)
        MyCommand.Parameters.AddWithValue("?", Tstr)
        MyCommand.ExecuteNonQuery()
        MyConnection.Close()
        MyConnection = Nothing
    End Sub

    ''' <summary>
    ''' Uses the same normalize-then-store steps as T59_TextChanged, for q86.
    ''' </summary>
    Private Sub T86_TextChanged(sender As System.Object, e As System.EventArgs) Handles T86.TextChanged
        Dim MyCommand As Data.OleDb.OleDbCommand
        '连接数据库 
        Dim MyConnection As New OleDbConnection
        MyConnection.ConnectionString = DB_CnStr() '连接字符串
        MyConnection.Open() '打开数据库连接
        Dim txt1 As String = T86.Text
        If IsDBNull(txt1) Then
            txt1 = ""
        Else
            If Not ShiZhengShu((txt1)) Then
                txt1 = ""
            Else
                txt1 = CStr(CInt(txt1))
            End If
        End If
        T86.Text = txt1
        '添加记录
        Dim strSQL As String = "update qnbase set [q86]='" & T86.Text & "' where [q0]=1"
        MyCommand = New OleDbCommand(strSQL, MyConnection)
        MyCommand.ExecuteNonQuery()
        MyConnection.Close()
        MyConnection = Nothing
    End Sub

    ''' <summary>
    ''' Uses the same normalize-then-store steps as T59_TextChanged, for q87.
    ''' </summary>
    Private Sub T87_TextChanged(sender As System.Object, e As System.EventArgs) Handles T87.TextChanged
        Dim MyCommand As Data.OleDb.OleDbCommand
        '连接数据库 
        Dim MyConnection As New OleDbConnection
        MyConnection.ConnectionString = DB_CnStr() '连接字符串
        MyConnection.Open() '打开数据库连接
        Dim txt1 As String = T87.Text
        If IsDBNull(txt1) Then
            txt1 = ""
        Else
            If Not ShiZhengShu((txt1)) Then
                txt1 = ""
            Else
                txt1 = CStr(CInt(txt1))
            End If
        End If
        T87.Text = txt1
        '添加记录
        Dim strSQL As String = "update qnbase set [q87]='" & T87.Text & "' where [q0]=1"
        MyCommand = New OleDbCommand(strSQL, MyConnection)
        MyCommand.ExecuteNonQuery()
        MyConnection.Close()
        MyConnection = Nothing
    End Sub
#End Region

#Region "干扰显示"
    ''' <summary>
    ''' Besides storing the inverted flag in q46, ticking T46 disables T47 and T48. Those two boxes
    ''' can therefore be edited only while q46 holds "1".
    ''' </summary>
    Private Sub T46_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles T46.CheckedChanged
        Dim MyCommand As Data.OleDb.OleDbCommand
        Dim MyConnection As OleDbConnection
        Dim strSQL As String
        Dim tok As String
        If T46.Checked = True Then
            tok = "0"
            T47.Enabled = False
            T48.Enabled = False
        Else
            tok = "1"
            T47.Enabled = True
            T48.Enabled = True
        End If
        '连接数据库
        MyConnection = New OleDbConnection
        MyConnection.ConnectionString = DB_CnStr() '连接字符串
        MyConnection.Open() '打开数据库连接
        '添加记录
        strSQL = "update qnbase set [q46]='" & tok & "' where [q0]=1"
        MyCommand = New OleDbCommand(strSQL, MyConnection)
        MyCommand.ExecuteNonQuery()
        MyConnection.Close()
        MyConnection = Nothing
    End Sub

    ''' <summary>
    ''' Uses the same normalize-then-store steps as T59_TextChanged, for q47; T46_CheckedChanged
    ''' enables this box only while T46 is clear.
    ''' </summary>
    Private Sub T47_TextChanged(sender As System.Object, e As System.EventArgs) Handles T47.TextChanged
        Dim MyCommand As Data.OleDb.OleDbCommand
        '连接数据库 
        Dim MyConnection As New OleDbConnection
        MyConnection.ConnectionString = DB_CnStr() '连接字符串
        MyConnection.Open() '打开数据库连接
        Dim txt1 As String = T47.Text
        If IsDBNull(txt1) Then
            txt1 = ""
        Else
            If Not ShiZhengShu((txt1)) Then
                txt1 = ""
            Else
                txt1 = CStr(CInt(txt1))
            End If
        End If
        T47.Text = txt1
        '添加记录
        Dim strSQL As String = "update qnbase set [q47]='" & T47.Text & "' where [q0]=1"
        MyCommand = New OleDbCommand(strSQL, MyConnection)
        MyCommand.ExecuteNonQuery()
        MyConnection.Close()
        MyConnection = Nothing
    End Sub


    ''' <summary>
    ''' Uses the same normalize-then-store steps as T59_TextChanged, for q48; like T47, it is
    ''' enabled only while T46 is clear.
    ''' </summary>
    Private Sub T48_TextChanged(sender As System.Object, e As System.EventArgs) Handles T48.TextChanged
        Dim MyCommand As Data.OleDb.OleDbCommand
        '连接数据库 
        Dim MyConnection As New OleDbConnection
        MyConnection.ConnectionString = DB_CnStr() '连接字符串
        MyConnection.Open() '打开数据库连接
        Dim txt1 As String = T48.Text
        If IsDBNull(txt1) Then
            txt1 = ""
        Else
            If Not ShiZhengShu((txt1)) Then
                txt1 = ""
            Else
                txt1 = CStr(CInt(txt1))
            End If
        End If
        T48.Text = txt1
        '添加记录
        Dim strSQL As String = "update qnbase set [q48]='" & T48.Text & "' where [q0]=1"
        MyCommand = New OleDbCommand(strSQL, MyConnection)
        MyCommand.ExecuteNonQuery()
        MyConnection.Close()
        MyConnection = Nothing
    End Sub

    ''' <summary>
    ''' Stores T49's free text in q49 through a positional parameter on every keystroke.
    ''' </summary>
    Private Sub T49_TextChanged(sender As System.Object, e As System.EventArgs) Handles T49.TextChanged
        Dim MyCommand As Data.OleDb.OleDbCommand
        '连接数据库 
        Dim MyConnection As New OleDbConnection
        MyConnection.ConnectionString = DB_CnStr() '连接字符串
        MyConnection.Open() '打开数据库连接
        '添加记录
        Dim strSQL As String = "update qnbase set [q49]=? where [q0]=1"
        MyCommand = New OleDbCommand(strSQL, MyConnection)
        MyCommand.Parameters.AddWithValue("?", T49.Text)
        MyCommand.ExecuteNonQuery()
        MyConnection.Close()
        MyConnection = Nothing
    End Sub

#End Region
End Class
