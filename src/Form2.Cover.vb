' Saves the settings screen to the database as the user edits it. Each handler opens a new OleDb
' connection from DB_CnStr, writes one control's value, then closes the connection. Most values go
' into a column of the single qnbase row whose q0 is 1; the TJ prize controls write to the
' jiangxiang row named by JiangXiangID. Number boxes are first cleaned to a whole number or to
' empty, and the cleaned text is put back into the box, so the stored value matches what is shown.
' File buttons bring a sound or image under the startup folder and put its relative path into a
' text box, whose own TextChanged handler then stores it.
Imports System.Data.OleDb
Imports System.IO
Imports System.IO.Path

Partial Public Class Form2

    Dim JiangXiangArr As Object()
    ''' <summary>
    ''' Set to True by QingChuJiang when the draw is reset; nothing else in this file reads or
    ''' writes it.
    ''' </summary>
    Dim JXEdit As Boolean

    ''' <summary>
    ''' Saves on every change, so typing 123 runs three updates, storing 1, then 12, then 123.
    ''' </summary>
    Private Sub T53_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T53.TextChanged
        Dim cn As OleDbConnection = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()

        Dim txt As String
        txt = Me.T53.Text
        If IsDBNull(txt) Then
            txt = ""
        Else
            ' Text that ShiZhengShu rejects is blanked rather than kept, so one stray letter
            ' clears the whole box and stores an empty string.
            If Not ShiZhengShu(txt) Then
                txt = ""
            Else
                ' ShiZhengShu accepts decimals, and CType rounds half to even: "3.5" becomes 4,
                ' "2.5" becomes 2 and "007" becomes 7. The Integer turns back into plain digits
                ' when it is assigned to the String.
                txt = CType(txt, Integer)
            End If
        End If
        ' When the cleaned text differs from what was typed, this assignment raises TextChanged
        ' again. The nested call runs these same steps on the cleaned text before this call goes
        ' on to write it.
        Me.T53.Text = txt

        Dim OleCom As OleDbCommand
        ' Every qnbase update in this file uses q0 = 1, so they all land on the same single
        ' settings row. The value is quoted, so the column receives it as text.
        Dim OleStr As String = "update qnbase set [q53]='" & Me.T53.Text & "' where [q0]=1"
        OleCom = New OleDbCommand(OleStr, cn)
        OleCom.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub


    ''' <summary>
    ''' Same cleaning and saving steps as T53_TextChanged, stored in q54.
    ''' </summary>
    Private Sub T54_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T54.TextChanged
        Dim cn As OleDbConnection = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()

        Dim txt As String
        txt = Me.T54.Text
        If IsDBNull(txt) Then
            txt = ""
        Else
            If Not ShiZhengShu(txt) Then
                txt = ""
            Else
                txt = CType(txt, Integer)
            End If
        End If
        Me.T54.Text = txt

        Dim OleCom As OleDbCommand
        Dim OleStr As String = "update qnbase set [q54]='" & Me.T54.Text & "' where [q0]=1"
        OleCom = New OleDbCommand(OleStr, cn)
        OleCom.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub

    ''' <summary>
    ''' Same cleaning and saving steps as T53_TextChanged, stored in q55.
    ''' </summary>
    Private Sub T55_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T55.TextChanged
        Dim cn As OleDbConnection = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()

        Dim txt As String
        txt = Me.T55.Text
        If IsDBNull(txt) Then
            txt = ""
        Else
            If Not ShiZhengShu(txt) Then
                txt = ""
            Else
                txt = CType(txt, Integer)
            End If
        End If
        Me.T55.Text = txt

        Dim OleCom As OleDbCommand
        Dim OleStr As String = "update qnbase set [q55]='" & Me.T55.Text & "' where [q0]=1"
        OleCom = New OleDbCommand(OleStr, cn)
        OleCom.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub

    ''' <summary>
    ''' Same cleaning and saving steps as T53_TextChanged, stored in q56.
    ''' </summary>
    Private Sub T56_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T56.TextChanged
        Dim cn As OleDbConnection = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()

        Dim txt As String
        txt = Me.T56.Text
        If IsDBNull(txt) Then
            txt = ""
        Else
            If Not ShiZhengShu(txt) Then
                txt = ""
            Else
                txt = CType(txt, Integer)
            End If
        End If
        Me.T56.Text = txt

        Dim OleCom As OleDbCommand
        Dim OleStr As String = "update qnbase set [q56]='" & Me.T56.Text & "' where [q0]=1"
        OleCom = New OleDbCommand(OleStr, cn)
        OleCom.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub

    Private Sub T52_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T52.ValueChanged
        ' Zero or below is raised to 1. Setting Value raises ValueChanged again, so entering 0
        ' makes a nested call store '1', and then this call stores '1' as well.
        If T52.Value <= 0 Then
            T52.Value = 1
        End If

        Dim cn As OleDbConnection = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()

        Dim OleCom As OleDbCommand
        ' Value is written inside quotes, so it is stored as text, like the other qnbase values
        ' here.
        Dim OleStr As String = "update qnbase set [q52]='" & T52.Value & "' where [q0]=1"
        OleCom = New OleDbCommand(OleStr, cn)
        OleCom.ExecuteNonQuery()

        cn.Close()
        cn = Nothing
    End Sub

    ''' <summary>
    ''' Resets the draw state: q91 becomes -1 and q92 becomes 0, the status label reads "draw not
    ''' yet started", and the main form's Button2 is relabelled "start draw". Form1 is reached
    ''' through My.Forms, so this acts on that form's default instance.
    ''' </summary>
    Sub QingChuJiang()
        Dim cn As OleDbConnection = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()

        Dim OleCom As OleDbCommand
        Dim OleStr As String = "update qnbase set [q91]='-1',[q92]='0' where [q0]=1"
        OleCom = New OleDbCommand(OleStr, cn)
        OleCom.ExecuteNonQuery()

        cn.Close()
        cn = Nothing

        LZhuangTai.Text = "抽奖尚未开始"
        JXEdit = True
        My.Forms.Form1.Button2.Text = "启动抽奖"
    End Sub

    Private Sub T100_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T100.SelectedIndexChanged
        Dim cn As OleDbConnection = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()

        Dim OleCom As OleDbCommand
        ' OleDb binds parameters by position, not by name, so the "?" given to AddWithValue is
        ' only a label. The single placeholder takes the single added value.
        Dim OleStr As String = "update qnbase set [q100]=? where [q0]=1"
        OleCom = New OleDbCommand(OleStr, cn)
        OleCom.Parameters.AddWithValue("?", Me.T100.Text)
        OleCom.ExecuteNonQuery()

        cn.Close()
        cn = Nothing
    End Sub

    Private Sub T103_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles T103.Click
        ' The dialog starts from the box's current font and color, and its result is not checked.
        ' If the user cancels, the code below still runs and rewrites q103 with the unchanged
        ' values.
        Me.FontDialog1.Font = Me.T103.Font
        Me.FontDialog1.Color = Me.T103.ForeColor
        Me.FontDialog1.ShowDialog()

        Dim cn As OleDbConnection = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()

        Me.T103.Font = Me.FontDialog1.Font
        Me.T103.ForeColor = Me.FontDialog1.Color

        ' A named color gives "Red" here, any other "#0A141E".
        Dim FontStr As String = ColorTranslator.ToHtml(Me.FontDialog1.Color)
        Dim i
        Dim Arr1(), Arr2()
        ' Font.ToString yields text like "[Font: Name=Arial, Size=9, Units=3, GdiCharSet=134,
        ' GdiVerticalFont=False]". Mid drops the two brackets, and splitting on commas leaves five
        ' key=value pieces.
        Arr1 = Split(Mid(Me.FontDialog1.Font.ToString, 2, Len(Me.FontDialog1.Font.ToString) - 2), ",")
        For i = LBound(Arr1) To UBound(Arr1)
            Arr2 = Split(Arr1(i), "=")
            ' Only the part after "=" is kept, with True and False turned into 1 and 0. For the
            ' example above, FontStr grows from "#0A141E" to "#0A141E,Arial,9,3,134,0".
            FontStr = FontStr & "," & Replace(Replace(Arr2(1), "True", "1"), "False", "0")
        Next
        ' Bold, italic, underline and strikeout follow as four more 1/0 flags, making ten unnamed
        ' fields in a fixed order. For a bold-only font the result is
        ' "#0A141E,Arial,9,3,134,0,1,0,0,0", so each field's meaning is its position.
        If Me.FontDialog1.Font.Bold Then FontStr = FontStr & ",1" Else FontStr = FontStr & ",0"
        If Me.FontDialog1.Font.Italic Then FontStr = FontStr & ",1" Else FontStr = FontStr & ",0"
        If Me.FontDialog1.Font.Underline Then FontStr = FontStr & ",1" Else FontStr = FontStr & ",0"
        If Me.FontDialog1.Font.Strikeout Then FontStr = FontStr & ",1" Else FontStr = FontStr & ",0"

        Dim OleCom As OleDbCommand
        Dim OleStr As String = "update qnbase set [q103]=? where [q0]=1"
        OleCom = New OleDbCommand(OleStr, cn)
        OleCom.Parameters.AddWithValue("?", FontStr)
        OleCom.ExecuteNonQuery()

        cn.Close()
        cn = Nothing
    End Sub
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' FileName is cleared first, so cancelling the dialog leaves it empty and the empty If
        ' branch below does nothing.
        Me.OpenFileDialog1.FileName = ""
        Me.OpenFileDialog1.Filter = "Wav　文件(*.wav)|*.wav"
        Me.OpenFileDialog1.ShowDialog()

        Dim DefaultDir As String = Application.StartupPath
        Dim SelectFile As String = Me.OpenFileDialog1.FileName
        If SelectFile = "" Then
        Else
            ' A file already under the startup folder is stored relative to that folder. With
            ' StartupPath C:\App, C:\App\Music\a.wav loses the folder prefix and then its leading
            ' separator, becoming Music\a.wav.
            If Strings.Left(SelectFile, Len(DefaultDir) + 1) = DefaultDir & Path.DirectorySeparatorChar Then
                SelectFile = Strings.Right(Replace(SelectFile, DefaultDir, ""), Len(Replace(SelectFile, DefaultDir, "")) - 1)
            Else
                ' Any other file is copied into the Music folder under the startup folder,
                ' replacing a file of the same name, and stored as Music/ plus its name. File.Copy
                ' throws if that folder does not exist.
                File.Copy(SelectFile, Application.StartupPath & "/Music/" & GetFileName(Me.OpenFileDialog1.FileName), True)
                SelectFile = "Music/" & GetFileName(Me.OpenFileDialog1.FileName)
            End If

            ' When the path differs from the current text, this assignment raises
            ' T104_TextChanged, which stores it in q104. PlayFile then previews the chosen sound.
            Me.T104.Text = SelectFile
            PlayFile(SelectFile)
        End If
    End Sub

    ''' <summary>
    ''' Stores the text exactly as given, whether typed or set by Button5_Click.
    ''' </summary>
    Private Sub T104_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T104.TextChanged
        Dim cn As OleDbConnection = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()

        Dim OleCom As OleDbCommand
        Dim OleStr As String = "update qnbase set [q104]=? where [q0]=1"
        OleCom = New OleDbCommand(OleStr, cn)
        OleCom.Parameters.AddWithValue("?", Me.T104.Text)
        OleCom.ExecuteNonQuery()

        cn.Close()
        cn = Nothing
    End Sub
    Private Sub Button5_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.LostFocus
        ' Leaving this button stops SoundPlayer, so a preview does not keep playing after the user
        ' moves on. The three handlers below do the same for their buttons.
        SoundPlayer.Stop()
    End Sub
    Private Sub B4_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B4.LostFocus
        SoundPlayer.Stop()
    End Sub
    Private Sub Button9_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.LostFocus
        SoundPlayer.Stop()
    End Sub
    Private Sub Button11_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.LostFocus
        SoundPlayer.Stop()
    End Sub
    Private Sub T119a_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T119a.CheckedChanged
        Dim ChkString As String
        ' Checked stores '0' in q119, labels the font setting "winner list font", hides TJ42 to
        ' TJ45 and the labels Label41 and Label42, and puts a .txt path in T3. Unchecked stores
        ' '1', labels it "photo name font", shows those controls again, and puts a folder path in
        ' T3.
        If Me.T119a.Checked Then
            ChkString = "0"
            Me.Label18.Text = "中奖名单字体"
            Me.TJ42.Visible = False
            Me.Label41.Visible = False
            Me.TJ43.Visible = False
            Me.Label42.Visible = False
            Me.TJ44.Visible = False
            Me.TJ45.Visible = False
            Me.T3.Text = "shuju/hao.txt"
        Else
            ChkString = "1"
            Me.Label18.Text = "照片名称字体"
            Me.TJ42.Visible = True
            Me.Label41.Visible = True
            Me.TJ43.Visible = True
            Me.Label42.Visible = True
            Me.TJ44.Visible = True
            Me.TJ45.Visible = True
            Me.T3.Text = "/shuju/tu/"
        End If

        Dim cn As OleDbConnection = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()

        Dim OleCom As OleDbCommand
        Dim OleStr As String = "update qnbase set [q119]='" & ChkString & "' where [q0]=1"
        OleCom = New OleDbCommand(OleStr, cn)
        OleCom.ExecuteNonQuery()

        cn.Close()
        cn = Nothing
    End Sub

    Private Sub TJ42_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TJ42.CheckedChanged
        Dim ChkString As String
        ' The stored flag is inverted: checked stores '0' and unchecked stores '1', the same
        ' convention used for q105 and q119.
        If Me.TJ42.Checked Then ChkString = "0" Else ChkString = "1"

        Dim cn As OleDbConnection = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()

        Dim OleCom As OleDbCommand
        ' Prize settings go to the jiangxiang row whose q0 equals JiangXiangID at the moment of
        ' the event. JiangXiangID is placed unquoted, so it is compared as a number.
        Dim OleStr As String = "update jiangxiang set [q42]='" & ChkString & "' where [q0]=" & JiangXiangID & ""
        OleCom = New OleDbCommand(OleStr, cn)
        OleCom.ExecuteNonQuery()

        cn.Close()
        cn = Nothing
    End Sub

    ''' <summary>
    ''' Same cleaning as the qnbase number boxes, but saved to q43 of the current jiangxiang row.
    ''' </summary>
    Private Sub TJ43_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TJ43.TextChanged
        Dim cn As OleDbConnection = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()

        Dim txt As String
        txt = Me.TJ43.Text
        If IsDBNull(txt) Then
            txt = ""
        Else
            If Not ShiZhengShu(txt) Then
                txt = ""
            Else
                txt = CType(txt, Integer)
            End If
        End If
        Me.TJ43.Text = txt

        Dim OleCom As OleDbCommand
        Dim OleStr As String = "update jiangxiang set [q43]='" & Me.TJ43.Text & "' where [q0]=" & JiangXiangID & ""
        OleCom = New OleDbCommand(OleStr, cn)
        OleCom.ExecuteNonQuery()

        cn.Close()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Despite its name, this handles TJ44 and writes q44 of the current jiangxiang row, after the
    ''' same cleaning as the other number boxes.
    ''' </summary>
    Private Sub T44_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TJ44.TextChanged
        Dim cn As OleDbConnection = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()

        Dim txt As String
        txt = Me.TJ44.Text
        If IsDBNull(txt) Then
            txt = ""
        Else
            If Not ShiZhengShu(txt) Then
                txt = ""
            Else
                txt = CType(txt, Integer)
            End If
        End If
        Me.TJ44.Text = txt

        Dim OleCom As OleDbCommand
        Dim OleStr As String = "update jiangxiang set [q44]='" & Me.TJ44.Text & "' where [q0]=" & JiangXiangID & ""
        OleCom = New OleDbCommand(OleStr, cn)
        OleCom.ExecuteNonQuery()

        cn.Close()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Stores the selected text of TJ45 in q45 of the current jiangxiang row, through a positional
    ''' parameter.
    ''' </summary>
    Private Sub TJ45_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TJ45.SelectedIndexChanged
        Dim cn As OleDbConnection = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()

        Dim OleCom As OleDbCommand
        Dim OleStr As String = "update jiangxiang set [q45]=? where [q0]=" & JiangXiangID & ""
        OleCom = New OleDbCommand(OleStr, cn)
        OleCom.Parameters.AddWithValue("?", Me.TJ45.Text)
        OleCom.ExecuteNonQuery()

        cn.Close()
        cn = Nothing
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Show returns at once, so this form stays usable while the default instance of Form7 is
        ' open.
        My.Forms.Form7.Show()
    End Sub
    Private Sub T105_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T105.CheckedChanged
        Dim ChkString As String
        ' Checked stores '0' and unchecked stores '1' in q105.
        If Me.T105.Checked Then
            ChkString = "0"
        Else
            ChkString = "1"
        End If

        Dim cn As OleDbConnection = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()

        Dim OleCom As OleDbCommand
        Dim OleStr As String = "update qnbase set [q105]='" & ChkString & "' where [q0]=1"
        OleCom = New OleDbCommand(OleStr, cn)
        OleCom.ExecuteNonQuery()

        cn.Close()
        cn = Nothing
    End Sub
    Private Sub T106_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T106.TextChanged
        Dim cn As OleDbConnection = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()

        Dim OleCom As OleDbCommand
        Dim OleStr As String = "update qnbase set [q106]=? where [q0]=1"
        OleCom = New OleDbCommand(OleStr, cn)
        OleCom.Parameters.AddWithValue("?", Me.T106.Text)
        OleCom.ExecuteNonQuery()

        cn.Close()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Chooses a picture for T106. The whole body sits in a Try, so any failure while loading or
    ''' saving is reported rather than thrown.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Try
            Me.OpenFileDialog1.FileName = ""
            Me.OpenFileDialog1.Filter = "All Image Files|*.bmp;*.gif;*.jpeg;*.jpg;*.png"
            Me.OpenFileDialog1.ShowDialog()

            If Me.OpenFileDialog1.FileName <> "" Then
                ' A file counts as already in place when, after the startup folder is removed from
                ' its path, the six characters following the leading separator spell "images".
                ' C:\App\images\bg.jpg becomes \images\bg.jpg and is stored as images\bg.jpg.
                If Mid(Replace(Me.OpenFileDialog1.FileName, Application.StartupPath, ""), 2, 6) = "images" Then
                    Me.T106.Text = Strings.Right(Replace(Me.OpenFileDialog1.FileName, Application.StartupPath, ""), Len(Replace(Me.OpenFileDialog1.FileName, Application.StartupPath, "")) - 1)
                Else
                    Dim DesktopDirs As String = Application.StartupPath & "/images/"
                    Dim TImg As Image
                    ' Image.FromFile keeps the source file open until the image is disposed, which
                    ' is why both images are disposed right after saving.
                    Dim src As Image = System.Drawing.Image.FromFile(Me.OpenFileDialog1.FileName)
                    TImg = GetMinPic(src)

                    ' The result of GetMinPic is saved into the images folder under the original
                    ' file name.
                    TImg.Save(DesktopDirs & GetFileName(Me.OpenFileDialog1.FileName))
                    TImg.Dispose() : src.Dispose()
                    TImg = Nothing

                    ' When the text changes, this raises T106_TextChanged, which stores the path
                    ' in q106.
                    Me.T106.Text = "images/" & GetFileName(Me.OpenFileDialog1.FileName)
                End If
            End If
        Catch ex As Exception
            ' Any exception is shown with a hint to close the draw screen and retry, followed by
            ' LianXi.
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
        End Try
    End Sub
    Private Sub T107_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T107.SelectedIndexChanged
        Dim cn As OleDbConnection = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()

        Dim OleCom As OleDbCommand
        Dim OleStr As String = "update qnbase set [q107]=? where [q0]=1"
        OleCom = New OleDbCommand(OleStr, cn)
        OleCom.Parameters.AddWithValue("?", Me.T107.Text)
        OleCom.ExecuteNonQuery()

        cn.Close()
        cn = Nothing
    End Sub
    Private Sub T108_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T108.TextChanged
        Dim cn As OleDbConnection = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()

        Dim OleCom As OleDbCommand
        Dim OleStr As String = "update qnbase set [q108]=? where [q0]=1"
        OleCom = New OleDbCommand(OleStr, cn)
        OleCom.Parameters.AddWithValue("?", Me.T108.Text)
        OleCom.ExecuteNonQuery()

        cn.Close()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Same steps as Button5_Click, but the relative path goes to T108 and from there into q108.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.OpenFileDialog1.FileName = ""
        Me.OpenFileDialog1.Filter = "Wav　文件(*.wav)|*.wav"
        Me.OpenFileDialog1.ShowDialog()

        Dim DefaultDir As String = Application.StartupPath
        Dim SelectFile As String = Me.OpenFileDialog1.FileName
        If SelectFile = "" Then
        Else
            If Strings.Left(SelectFile, Len(DefaultDir) + 1) = DefaultDir & Path.DirectorySeparatorChar Then
                SelectFile = Strings.Right(Replace(SelectFile, DefaultDir, ""), Len(Replace(SelectFile, DefaultDir, "")) - 1)
            Else
                File.Copy(SelectFile, Application.StartupPath & "/Music/" & GetFileName(Me.OpenFileDialog1.FileName), True)
                SelectFile = "Music/" & GetFileName(Me.OpenFileDialog1.FileName)
            End If

            Me.T108.Text = SelectFile
            PlayFile(SelectFile)
        End If
    End Sub
    ''' <summary>
    ''' Stores T109's text unchanged in q109 through a positional parameter.
    ''' </summary>
    Private Sub T109_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T109.TextChanged
        Dim cn As OleDbConnection = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()

        Dim OleCom As OleDbCommand
        Dim OleStr As String = "update qnbase set [q109]=? where [q0]=1"
        OleCom = New OleDbCommand(OleStr, cn)
        OleCom.Parameters.AddWithValue("?", Me.T109.Text)
        OleCom.ExecuteNonQuery()

        cn.Close()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Stores T113's text unchanged in q113 through a positional parameter.
    ''' </summary>
    Private Sub T113_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T113.TextChanged
        Dim cn As OleDbConnection = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()

        Dim OleCom As OleDbCommand
        Dim OleStr As String = "update qnbase set [q113]=? where [q0]=1"
        OleCom = New OleDbCommand(OleStr, cn)
        OleCom.Parameters.AddWithValue("?", Me.T113.Text)
        OleCom.ExecuteNonQuery()

        cn.Close()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Same cleaning and saving steps as T53_TextChanged, stored in q111.
    ''' </summary>
    Private Sub T111_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T111.TextChanged
        Dim cn As OleDbConnection = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()

        Dim txt As String
        txt = Me.T111.Text
        If IsDBNull(txt) Then
            txt = ""
        Else
            If Not ShiZhengShu(txt) Then
                txt = ""
            Else
                txt = CType(txt, Integer)
            End If
        End If
        Me.T111.Text = txt

        Dim OleCom As OleDbCommand
        Dim OleStr As String = "update qnbase set [q111]='" & Me.T111.Text & "' where [q0]=1"
        OleCom = New OleDbCommand(OleStr, cn)
        OleCom.ExecuteNonQuery()

        cn.Close()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Same cleaning and saving steps as T53_TextChanged, stored in q112.
    ''' </summary>
    Private Sub T112_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T112.TextChanged
        Dim cn As OleDbConnection = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()

        Dim txt As String
        txt = Me.T112.Text
        If IsDBNull(txt) Then
            txt = ""
        Else
            If Not ShiZhengShu(txt) Then
                txt = ""
            Else
                txt = CType(txt, Integer)
            End If
        End If
        Me.T112.Text = txt

        Dim OleCom As OleDbCommand
        Dim OleStr As String = "update qnbase set [q112]='" & Me.T112.Text & "' where [q0]=1"
        OleCom = New OleDbCommand(OleStr, cn)
        OleCom.ExecuteNonQuery()

        cn.Close()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Same cleaning and saving steps as T53_TextChanged, stored in q115.
    ''' </summary>
    Private Sub T115_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T115.TextChanged
        Dim cn As OleDbConnection = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()

        Dim txt As String
        txt = Me.T115.Text
        If IsDBNull(txt) Then
            txt = ""
        Else
            If Not ShiZhengShu(txt) Then
                txt = ""
            Else
                txt = CType(txt, Integer)
            End If
        End If
        Me.T115.Text = txt

        Dim OleCom As OleDbCommand
        Dim OleStr As String = "update qnbase set [q115]='" & Me.T115.Text & "' where [q0]=1"
        OleCom = New OleDbCommand(OleStr, cn)
        OleCom.ExecuteNonQuery()

        cn.Close()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Same cleaning and saving steps as T53_TextChanged, stored in q116; an empty box stores an
    ''' empty string.
    ''' </summary>
    Private Sub T116_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T116.TextChanged
        Dim cn As OleDbConnection = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()

        Dim txt As String
        txt = Me.T116.Text
        If IsDBNull(txt) Then
            txt = ""
        Else
            If Not ShiZhengShu(txt) Then
                txt = ""
            Else
                txt = CType(txt, Integer)
            End If
        End If
        Me.T116.Text = txt

        Dim OleCom As OleDbCommand
        Dim OleStr As String = "update qnbase set [q116]='" & Me.T116.Text & "' where [q0]=1"
        OleCom = New OleDbCommand(OleStr, cn)
        OleCom.ExecuteNonQuery()

        cn.Close()
        cn = Nothing
    End Sub

End Class
