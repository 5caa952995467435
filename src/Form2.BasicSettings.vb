' Saves the settings controls of Form2 as the user edits them. Most handlers open their own OleDb
' connection from DB_CnStr, write one column of qnbase row q0=1 and close the connection again, so
' nothing is batched or kept open between events. The TJ boxes write instead to the jiangxiang row
' picked by JiangXiangID. Whole-number boxes pass their text through ShiZhengShu and CInt and
' write the cleaned value back into the box before saving. The picture and wav pickers place the
' chosen file under the program folder and set TextBox1 or T17, whose own TextChanged handlers
' then store the relative path. GetMinPic and GetSmallPic scale pictures, and PlayFile previews
' sounds through the one shared player.
Imports System.IO
Partial Public Class Form2

    ''' <summary>
    ''' Holds the last non-empty text of T3. T3_TextChanged never clears it, so emptying the box
    ''' keeps the previous value.
    ''' </summary>
    Dim MingDanUrl As String
    ''' <summary>
    ''' Longest side, in pixels, allowed by GetMinPic, which Button1_Click applies to pictures
    ''' copied into the images folder.
    ''' </summary>
    Const Int_SmallSize As Integer = 2560
    ''' <summary>
    ''' Longest side, in pixels, used by GetSmallPic.
    ''' </summary>
    Const Int_SmallPicSize As Integer = 500
    ''' <summary>
    ''' One player is shared by every PlayFile call, so starting a new file replaces the one
    ''' playing, and an empty path can stop it.
    ''' </summary>
    Private SoundPlayer As New System.Media.SoundPlayer

    Private Sub TJ39_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TJ39.TextChanged
        ' Stores a whole number in q39 of the jiangxiang row chosen by JiangXiangID. Text that is
        ' empty, non-numeric or out of Integer range becomes empty, and numbers are normalised, so
        ' "007" becomes "7" and "-3" stays "-3".
        Dim Cn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim txt As String
        Cn = New OleDb.OleDbConnection
        Cn.ConnectionString = DB_CnStr()
        Cn.Open()

        txt = TJ39.Text
        If IsDBNull(txt) Then
            txt = ""
        ElseIf Not ShiZhengShu(txt) Then
            txt = ""
        Else
            ' CInt rounds halves to even: "2.5" gives 2, "3.5" gives 4, "1.6" gives 2. Numeric
            ' text beyond the Integer range was cleared above.
            txt = CInt(txt)
        End If
        ' Writing a changed value back raises TextChanged again. That nested pass finds text that
        ' is already empty or a plain integer and saves it unchanged, so the row ends with the
        ' cleaned value either way.
        TJ39.Text = txt

        ' The value sits between quotes, so q39 receives text, and an emptied box stores an empty
        ' string rather than a null.
        txt = "update jiangxiang set [q39]='" + TJ39.Text + "' where [q0]=" + CStr(JiangXiangID) + ""
        cmd = New OleDb.OleDbCommand(txt, Cn)
        cmd.ExecuteNonQuery()

        Cn.Close()
        Cn = Nothing
    End Sub

    Private Sub TJ40_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TJ40.TextChanged
        ' Same rule as TJ39_TextChanged, for column q40 of the same jiangxiang row.
        Dim Cn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim txt As String
        Cn = New OleDb.OleDbConnection
        Cn.ConnectionString = DB_CnStr()
        Cn.Open()

        txt = TJ40.Text
        If IsDBNull(txt) Then
            txt = ""
        ElseIf Not ShiZhengShu(txt) Then
            txt = ""
        Else
            txt = CInt(txt)
        End If
        TJ40.Text = txt

        txt = "update jiangxiang set [q40]='" + TJ40.Text + "' where [q0]=" + CStr(JiangXiangID) + ""
        cmd = New OleDb.OleDbCommand(txt, Cn)
        cmd.ExecuteNonQuery()

        Cn.Close()
        Cn = Nothing
    End Sub

    Private Sub TJ41_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TJ41.TextChanged
        ' Works like TJ39 for q41, except that the letter r is a kept value. Empty text stays
        ' empty, "r" stays "r", and any other non-integer text such as "abc" or "5x" becomes "r".
        ' Numbers are rounded, so "4.5" gives "4".
        Dim Cn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim txt As String
        Cn = New OleDb.OleDbConnection
        Cn.ConnectionString = DB_CnStr()
        Cn.Open()

        txt = TJ41.Text
        If IsDBNull(txt) Then
            txt = ""
        ElseIf txt = "" Then
            txt = ""
        ElseIf txt = "r" Then
            txt = "r"
        ElseIf Not ShiZhengShu(txt) Then
            ' Replacing the text with "r" raises TextChanged again, and that pass takes the "r"
            ' branch above, so the row receives "r" twice.
            txt = "r"
        Else
            txt = CInt(txt)
        End If
        TJ41.Text = txt

        txt = "update jiangxiang set [q41]='" + TJ41.Text + "' where [q0]=" + CStr(JiangXiangID) + ""
        cmd = New OleDb.OleDbCommand(txt, Cn)
        cmd.ExecuteNonQuery()

        Cn.Close()
        Cn = Nothing
    End Sub

    Private Sub B2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B2.Click
        ' QingChuJiang runs to completion before Form6 is shown.
        QingChuJiang()
        Form6.Show()

    End Sub

    Private Sub T22_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T22.CheckedChanged
        ' The stored flag is inverted against the box: checked writes "0" and unchecked writes "1"
        ' into q22 of qnbase row q0=1.
        Dim Cn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim sqlstr As String
        Dim S As String
        If T22.Checked Then
            S = "0"
        Else
            S = "1"
        End If
        Cn = New OleDb.OleDbConnection
        Cn.ConnectionString = DB_CnStr()
        Cn.Open()

        sqlstr = "update qnbase set [q22]='" + S + "' where [q0]=1"
        cmd = New OleDb.OleDbCommand(sqlstr, Cn)
        cmd.ExecuteNonQuery()

        Cn.Close()
        Cn = Nothing
    End Sub

    Private Sub T13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T13.CheckedChanged
        ' Stores q13 with the same inverted 0/1 flag as T22, and also disables T42 and T43 while
        ' this box is checked.
        Dim Cn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim sqlstr As String
        Dim S As String
        If T13.Checked Then
            S = "0"

            ' Enabled takes these integers by implicit conversion, so 0 is False and 1 is True.
            T42.Enabled = 0
            T43.Enabled = 0
        Else
            S = "1"

            T42.Enabled = 1
            T43.Enabled = 1
        End If


        Cn = New OleDb.OleDbConnection
        Cn.ConnectionString = DB_CnStr()
        Cn.Open()

        sqlstr = "update qnbase set [q13]='" + S + "' where [q0]=1"
        cmd = New OleDb.OleDbCommand(sqlstr, Cn)
        cmd.ExecuteNonQuery()

        Cn.Close()
        Cn = Nothing

    End Sub

    Private Sub T42_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T42.TextChanged
        ' Whole-number setting for q42 of qnbase, cleaned the same way as TJ39. T13_CheckedChanged
        ' disables this box while T13 is checked.
        Dim Cn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Cn = New OleDb.OleDbConnection
        Cn.ConnectionString = DB_CnStr()
        Cn.Open()
        Dim txt As String
        txt = T42.Text
        If IsDBNull(txt) Then
            txt = ""
        ElseIf Not ShiZhengShu(txt) Then
            txt = ""
        Else
            txt = CInt(txt)
        End If
        T42.Text = txt

        Dim sqlstr As String
        sqlstr = "update qnbase set [q42]='" + T42.Text + "' where [q0]=1"
        cmd = New OleDb.OleDbCommand(sqlstr, Cn)
        cmd.ExecuteNonQuery()

        Cn.Close()
        Cn = Nothing

    End Sub

    Private Sub T43_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T43.TextChanged
        ' Same as T42_TextChanged, for column q43.
        Dim Cn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Cn = New OleDb.OleDbConnection
        Cn.ConnectionString = DB_CnStr()
        Cn.Open()
        Dim txt As String
        txt = T43.Text
        If IsDBNull(txt) Then
            txt = ""
        ElseIf Not ShiZhengShu(txt) Then
            txt = ""
        Else
            txt = CInt(txt)
        End If
        T43.Text = txt

        Dim sqlstr As String
        sqlstr = "update qnbase set [q43]='" + T43.Text + "' where [q0]=1"
        cmd = New OleDb.OleDbCommand(sqlstr, Cn)
        cmd.ExecuteNonQuery()

        Cn.Close()
        Cn = Nothing
    End Sub

    Private Sub T15_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T15.ValueChanged
        ' Zero and negative values are replaced by 1. Setting Value raises ValueChanged again, so
        ' the nested call stores 1 and this call then stores 1 a second time.
        If T15.Value <= 0 Then T15.Value = 1

        Dim Cn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim sqlstr As String
        Cn = New OleDb.OleDbConnection
        Cn.ConnectionString = DB_CnStr()
        Cn.Open()

        sqlstr = "update qnbase set [q15]='" + CStr(T15.Value) + "' where [q0]=1"
        cmd = New OleDb.OleDbCommand(sqlstr, Cn)
        cmd.ExecuteNonQuery()

        Cn.Close()
        Cn = Nothing
    End Sub

    Private Sub T16_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T16.SelectedIndexChanged
        Dim Cn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim sqlstr As String
        Cn = New OleDb.OleDbConnection
        Cn.ConnectionString = DB_CnStr()
        Cn.Open()

        ' OleDb binds the ? marker by position, not by name, and the single AddWithValue fills it
        ' with the combo box text.
        sqlstr = "update qnbase set [q16]=? where [q0]=1"
        cmd = New OleDb.OleDbCommand(sqlstr, Cn)
        cmd.Parameters.AddWithValue("?", T16.Text)
        cmd.ExecuteNonQuery()

        Cn.Close()
        Cn = Nothing
    End Sub

    Private Sub T20_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T20.TextChanged
        Dim Cn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim sqlstr As String
        Cn = New OleDb.OleDbConnection
        Cn.ConnectionString = DB_CnStr()
        Cn.Open()

        ' Free text goes in through a parameter, so quotes typed into T20 need no doubling.
        sqlstr = "update qnbase set [q20]=? where [q0]=1"
        cmd = New OleDb.OleDbCommand(sqlstr, Cn)
        cmd.Parameters.AddWithValue("?", T20.Text)
        cmd.ExecuteNonQuery()

        Cn.Close()
        Cn = Nothing
    End Sub

    Private Sub B21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B21.Click
        ' Seeds the dialog with the button's current font and colour. If the user cancels, the
        ' dialog keeps these seeded values, and they are saved again unchanged.
        FontDialog1.Font = B21.Font
        FontDialog1.Color = B21.ForeColor
        FontDialog1.ShowDialog()
        Dim Cn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim sqlstr As String
        Cn = New OleDb.OleDbConnection
        Cn.ConnectionString = DB_CnStr()
        Cn.Open()

        ' The button shows the chosen font and colour on itself, and the next click starts the
        ' dialog from them.
        B21.Font = FontDialog1.Font
        B21.ForeColor = FontDialog1.Color

        Dim i
        Dim txt As String
        ' A named colour is stored by name, "Red", and an unnamed one as "#0A141E", without commas.
        txt = ColorTranslator.ToHtml(FontDialog1.Color)

        Dim VV, V As Object()
        ' Font.ToString has the form [Font: Name=..., Size=..., Units=..., GdiCharSet=...,
        ' GdiVerticalFont=...]. Mid drops the two brackets, and splitting on commas yields five
        ' name=value pieces.
        VV = Split(Mid(FontDialog1.Font.ToString, 2, Len(FontDialog1.Font.ToString) - 2), ",")
        For i = LBound(VV) To UBound(VV)
            V = Split(VV(i), "=")
            ' Only the part after = is kept, and True/False become 1/0, so a 12-point font adds
            ' ",<family>,12,<units>,<charset>,0" after the colour. The split assumes that the
            ' family name holds no comma or equals sign.
            txt = txt + "," + Replace(Replace(V(1), "True", "1"), "False", "0")
        Next

        ' The four style flags follow in a fixed order (bold, italic, underline, strikeout),
        ' giving ten comma-separated fields in all. For example, a bold italic font ends in
        ' ",1,1,0,0".
        If FontDialog1.Font.Bold Then '粗体
            txt = txt + ",1"
        Else
            txt = txt + ",0"
        End If
        If FontDialog1.Font.Italic Then '斜体
            txt = txt + ",1"
        Else
            txt = txt + ",0"
        End If
        If FontDialog1.Font.Underline Then '下划线
            txt = txt + ",1"
        Else
            txt = txt + ",0"
        End If
        If FontDialog1.Font.Strikeout Then '删除线
            txt = txt + ",1"
        Else
            txt = txt + ",0"
        End If

        sqlstr = "update qnbase set [q21]=? where [q0]=1"
        cmd = New OleDb.OleDbCommand(sqlstr, Cn)
        cmd.Parameters.AddWithValue("?", txt)
        cmd.ExecuteNonQuery()

        Cn.Close()
        Cn = Nothing
    End Sub

    Private Sub T23_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T23.TextChanged
        ' Whole-number setting for q23, cleaned like TJ39 before the quoted update.
        Dim Cn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Cn = New OleDb.OleDbConnection
        Cn.ConnectionString = DB_CnStr()
        Cn.Open()
        Dim txt As String
        txt = T23.Text
        If IsDBNull(txt) Then
            txt = ""
        ElseIf Not ShiZhengShu(txt) Then
            txt = ""
        Else
            txt = CInt(txt)
        End If
        T23.Text = txt

        Dim sqlstr As String
        sqlstr = "update qnbase set [q23]='" + T23.Text + "' where [q0]=1"
        cmd = New OleDb.OleDbCommand(sqlstr, Cn)
        cmd.ExecuteNonQuery()

        Cn.Close()
        Cn = Nothing
    End Sub

    Private Sub T24_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T24.TextChanged
        ' Whole-number setting for q24, cleaned like TJ39.
        Dim Cn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Cn = New OleDb.OleDbConnection
        Cn.ConnectionString = DB_CnStr()
        Cn.Open()
        Dim txt As String
        txt = T24.Text
        If IsDBNull(txt) Then
            txt = ""
        ElseIf Not ShiZhengShu(txt) Then
            txt = ""
        Else
            txt = CInt(txt)
        End If
        T24.Text = txt

        Dim sqlstr As String
        sqlstr = "update qnbase set [q24]='" + T24.Text + "' where [q0]=1"
        cmd = New OleDb.OleDbCommand(sqlstr, Cn)
        cmd.ExecuteNonQuery()

        Cn.Close()
        Cn = Nothing
    End Sub

    Private Sub T25_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T25.TextChanged
        ' Stores T25's text unchanged in q25 through a positional parameter.
        Dim Cn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim sqlstr As String
        Cn = New OleDb.OleDbConnection
        Cn.ConnectionString = DB_CnStr()
        Cn.Open()

        sqlstr = "update qnbase set [q25]=? where [q0]=1"
        cmd = New OleDb.OleDbCommand(sqlstr, Cn)
        cmd.Parameters.AddWithValue("?", T25.Text)
        cmd.ExecuteNonQuery()

        Cn.Close()
        Cn = Nothing
    End Sub

    Private Sub B26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B26.Click
        ' Same steps as B21_Click, saving this button's font and colour into q26 in the same
        ' ten-field format.
        FontDialog1.Font = B26.Font
        FontDialog1.Color = B26.ForeColor
        FontDialog1.ShowDialog()
        Dim Cn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim sqlstr As String
        Cn = New OleDb.OleDbConnection
        Cn.ConnectionString = DB_CnStr()
        Cn.Open()

        B26.Font = FontDialog1.Font
        B26.ForeColor = FontDialog1.Color

        Dim i
        Dim txt As String
        txt = ColorTranslator.ToHtml(FontDialog1.Color)

        Dim VV, V As Object()
        VV = Split(Mid(FontDialog1.Font.ToString, 2, Len(FontDialog1.Font.ToString) - 2), ",")
        For i = LBound(VV) To UBound(VV)
            V = Split(VV(i), "=")
            txt = txt + "," + Replace(Replace(V(1), "True", "1"), "False", "0")
        Next

        If FontDialog1.Font.Bold Then '粗体
            txt = txt + ",1"
        Else
            txt = txt + ",0"
        End If
        If FontDialog1.Font.Italic Then '斜体
            txt = txt + ",1"
        Else
            txt = txt + ",0"
        End If
        If FontDialog1.Font.Underline Then '下划线
            txt = txt + ",1"
        Else
            txt = txt + ",0"
        End If
        If FontDialog1.Font.Strikeout Then '删除线
            txt = txt + ",1"
        Else
            txt = txt + ",0"
        End If


        sqlstr = "update qnbase set [q26]=? where [q0]=1"
        cmd = New OleDb.OleDbCommand(sqlstr, Cn)
        cmd.Parameters.AddWithValue("?", txt)
        cmd.ExecuteNonQuery()

        Cn.Close()
        Cn = Nothing
    End Sub

    Private Sub T28_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T28.TextChanged
        ' Whole-number setting for q28, cleaned like TJ39.
        Dim Cn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Cn = New OleDb.OleDbConnection
        Cn.ConnectionString = DB_CnStr()
        Cn.Open()
        Dim txt As String
        txt = T28.Text
        If IsDBNull(txt) Then
            txt = ""
        ElseIf Not ShiZhengShu(txt) Then
            txt = ""
        Else
            txt = CInt(txt)
        End If
        T28.Text = txt

        Dim sqlstr As String
        sqlstr = "update qnbase set [q28]='" + T28.Text + "' where [q0]=1"
        cmd = New OleDb.OleDbCommand(sqlstr, Cn)
        cmd.ExecuteNonQuery()

        Cn.Close()
        Cn = Nothing
    End Sub

    Private Sub T29_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T29.TextChanged
        ' Whole-number setting for q29, cleaned like TJ39.
        Dim Cn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Cn = New OleDb.OleDbConnection
        Cn.ConnectionString = DB_CnStr()
        Cn.Open()
        Dim txt As String
        txt = T29.Text
        If IsDBNull(txt) Then
            txt = ""
        ElseIf Not ShiZhengShu(txt) Then
            txt = ""
        Else
            txt = CInt(txt)
        End If
        T29.Text = txt

        Dim sqlstr As String
        sqlstr = "update qnbase set [q29]='" + T29.Text + "' where [q0]=1"
        cmd = New OleDb.OleDbCommand(sqlstr, Cn)
        cmd.ExecuteNonQuery()

        Cn.Close()
        Cn = Nothing
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Stores the picture path in q1. Button1_Click sets this box, so choosing a picture saves
        ' its path through this handler.
        Dim Cn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim sqlstr As String
        Cn = New OleDb.OleDbConnection
        Cn.ConnectionString = DB_CnStr()
        Cn.Open()

        sqlstr = "update qnbase set [q1]=? where [q0]=1"
        cmd = New OleDb.OleDbCommand(sqlstr, Cn)
        cmd.Parameters.AddWithValue("?", TextBox1.Text)
        cmd.ExecuteNonQuery()

        Cn.Close()
        Cn = Nothing
    End Sub
    ''' <summary>
    ''' Shrinks a picture whose width or height exceeds Int_SmallSize so that its longer side
    ''' becomes Int_SmallSize, keeping the aspect ratio. Smaller pictures come back as the same
    ''' object, not a copy.
    ''' </summary>
    Private Function GetMinPic(ByVal MaxPic As Image) As Image
        If MaxPic.Height > Int_SmallSize Or MaxPic.Width > Int_SmallSize Then '生成缩略图
            Dim Int_X As Integer
            Dim Int_Y As Integer
            ' A picture 3000 wide by 4000 high takes this branch: 3000 / (4000 / 2560) = 1920,
            ' giving 1920 by 2560. A picture 5120 by 3000 takes the other branch and becomes 2560
            ' by 1500. A square goes to Else and becomes 2560 by 2560.
            If MaxPic.Height > MaxPic.Width Then
                ' / is floating division, and assigning the result to an Integer rounds the
                ' quotient, with halves going to even.
                Int_X = MaxPic.Width / (MaxPic.Height / Int_SmallSize)
                Int_Y = Int_SmallSize
            Else
                Int_X = Int_SmallSize
                Int_Y = MaxPic.Height / (MaxPic.Width / Int_SmallSize)
            End If
            ' The Bitmap constructor draws the picture at the new size into a separate image,
            ' which the caller disposes apart from MaxPic.
            Return New Bitmap(MaxPic, New Size(Int_X, Int_Y)) '以Bitmap载入图片
        Else
            Return MaxPic '载入原始图片
        End If


    End Function

    ''' <summary>
    ''' Same as GetMinPic with the Int_SmallPicSize limit.
    ''' </summary>
    Private Function GetSmallPic(ByVal MaxPic As Image) As Image
        ' For example, 1000 by 600 becomes 500 by 300, and 400 by 900 becomes 222 by 500, because
        ' 400 / 1.8 = 222.2 rounds down.
        If MaxPic.Height > Int_SmallPicSize Or MaxPic.Width > Int_SmallPicSize Then '生成缩略图
            Dim Int_X As Integer
            Dim Int_Y As Integer
            If MaxPic.Height > MaxPic.Width Then
                Int_X = MaxPic.Width / (MaxPic.Height / Int_SmallPicSize)
                Int_Y = Int_SmallPicSize
            Else
                Int_X = Int_SmallPicSize
                Int_Y = MaxPic.Height / (MaxPic.Width / Int_SmallPicSize)
            End If
            Return New Bitmap(MaxPic, New Size(Int_X, Int_Y)) '以Bitmap载入图片
        Else
            Return MaxPic '载入原始图片
        End If


    End Function

    ''' <summary>
    ''' IsNumeric for the whole-number boxes, less the text that CInt cannot fit in an Integer,
    ''' such as "99999999999", which the boxes then clear like any other text.
    ''' </summary>
    Private Function ShiZhengShu(ByVal Str As String) As Boolean
        ' AndAlso stops CDbl from running on non-numeric text, which would throw. Math.Round
        ' rounds halves to even like CInt, so "2147483647.4" passes and fits. "-2147483648" is
        ' refused because its absolute value exceeds Integer.MaxValue.
        Return IsNumeric(Str) AndAlso Math.Abs(Math.Round(CDbl(Str))) <= Integer.MaxValue
    End Function


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' Clearing FileName first means that an empty name after the dialog closes signals
            ' Cancel.
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "All Image Files|*.bmp;*.gif;*.jpeg;*.jpg;*.png"
            OpenFileDialog1.ShowDialog()

            If OpenFileDialog1.FileName = "" Then Exit Sub

            ' Removing the startup path and reading characters 2 to 7 detects a file already in
            ' the program's images folder. For <startup>\images\a.png the remainder is
            ' \images\a.png, and the stored text drops the leading separator to give images\a.png.
            If Mid(Replace(OpenFileDialog1.FileName, Application.StartupPath, ""), 2, 6) = "images" Then
                TextBox1.Text = Strings.Right(Replace(OpenFileDialog1.FileName, Application.StartupPath, ""), Len(Replace(OpenFileDialog1.FileName, Application.StartupPath, "")) - 1)
            Else
                Dim SFolder As String
                SFolder = Application.StartupPath + "/images/"
                ' Image.FromFile keeps the source file open until src is disposed, which is why
                ' both images are disposed after saving.
                Dim src As Image = Image.FromFile(OpenFileDialog1.FileName)
                Dim img As Image = GetMinPic(src)
                ' The copy keeps the original file name. GetMinPic may return src itself, in which
                ' case img and src are the same object.
                img.Save(SFolder & System.IO.Path.GetFileName(OpenFileDialog1.FileName))
                img.Dispose() : src.Dispose()

                ' Setting TextBox1 raises its TextChanged, which stores the path in q1. This
                ' branch uses a forward slash, while the branch above keeps backslashes.
                TextBox1.Text = "images/" & System.IO.Path.GetFileName(OpenFileDialog1.FileName)
            End If

        Catch ex As Exception
            ' Any failure, such as a missing images folder or an unreadable picture, is reported
            ' with the exception text, a line asking the user to close the draw window and retry,
            ' and LianXi.
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
        End Try
    End Sub

    Private Sub T2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T2.SelectedIndexChanged
        ' Stores the combo box text in q2 through a positional parameter.
        Dim Cn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim sqlstr As String
        Cn = New OleDb.OleDbConnection
        Cn.ConnectionString = DB_CnStr()
        Cn.Open()

        sqlstr = "update qnbase set [q2]=? where [q0]=1"
        cmd = New OleDb.OleDbCommand(sqlstr, Cn)
        cmd.Parameters.AddWithValue("?", T2.Text)
        cmd.ExecuteNonQuery()

        Cn.Close()
        Cn = Nothing
    End Sub

    Private Sub T3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T3.TextChanged
        ' Stores T3's text in q3, then copies it to MingDanUrl unless it is empty.
        Dim Cn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim sqlstr As String
        Cn = New OleDb.OleDbConnection
        Cn.ConnectionString = DB_CnStr()
        Cn.Open()

        sqlstr = "update qnbase set [q3]=? where [q0]=1"
        cmd = New OleDb.OleDbCommand(sqlstr, Cn)
        cmd.Parameters.AddWithValue("?", T3.Text)
        cmd.ExecuteNonQuery()

        Cn.Close()
        Cn = Nothing

        If T3.Text <> "" Then MingDanUrl = T3.Text
    End Sub

    Private Sub T5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T5.CheckedChanged
        ' Uses the same inverted flag as T22: checked saves "0" and unchecked saves "1" into q5.
        Dim Cn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim sqlstr As String
        Dim S As String
        If T5.Checked Then
            S = "0"
        Else
            S = "1"
        End If
        Cn = New OleDb.OleDbConnection
        Cn.ConnectionString = DB_CnStr()
        Cn.Open()

        sqlstr = "update qnbase set [q5]='" + S + "' where [q0]=1"
        cmd = New OleDb.OleDbCommand(sqlstr, Cn)
        cmd.ExecuteNonQuery()

        Cn.Close()
        Cn = Nothing
    End Sub

    Private Sub T6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T6.ValueChanged
        ' Saves the spinner value as quoted text in q6, and CStr formats it with the current
        ' culture.
        Dim Cn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim sqlstr As String
        Cn = New OleDb.OleDbConnection
        Cn.ConnectionString = DB_CnStr()
        Cn.Open()

        sqlstr = "update qnbase set [q6]='" + CStr(T6.Value) + "' where [q0]=1"
        cmd = New OleDb.OleDbCommand(sqlstr, Cn)
        cmd.ExecuteNonQuery()

        Cn.Close()
        Cn = Nothing
    End Sub


    Private Sub T7_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T7.ValueChanged
        ' Saves the spinner value as quoted text in q7, as T6 does for q6.
        Dim Cn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim sqlstr As String
        Cn = New OleDb.OleDbConnection
        Cn.ConnectionString = DB_CnStr()
        Cn.Open()

        sqlstr = "update qnbase set [q7]='" + CStr(T7.Value) + "' where [q0]=1"
        cmd = New OleDb.OleDbCommand(sqlstr, Cn)
        cmd.ExecuteNonQuery()

        Cn.Close()
        Cn = Nothing
    End Sub

    Private Sub T17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T17.TextChanged
        ' Stores the sound path in q17. B4_Click fills this box after a file is chosen.
        Dim Cn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim sqlstr As String
        Cn = New OleDb.OleDbConnection
        Cn.ConnectionString = DB_CnStr()
        Cn.Open()

        sqlstr = "update qnbase set [q17]=? where [q0]=1"
        cmd = New OleDb.OleDbCommand(sqlstr, Cn)
        cmd.Parameters.AddWithValue("?", T17.Text)
        cmd.ExecuteNonQuery()

        Cn.Close()
        Cn = Nothing
    End Sub

    Private Sub B4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B4.Click
        Dim Caption As String

        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Wav　文件(*.wav)|*.wav"
        OpenFileDialog1.ShowDialog()
        Caption = Application.StartupPath
        Dim str As String = OpenFileDialog1.FileName

        If str <> "" Then
            ' Comparing against the startup path plus a separator makes a sibling folder whose
            ' name merely begins the same way count as outside. With startup <startup>, the file
            ' <startup>Old\a.wav is copied rather than stored as relative.
            If Strings.Left(str, Len(Caption) + 1) = Caption & Path.DirectorySeparatorChar Then
                ' A file inside the folder is stored as a relative path, so <startup>\Music\a.wav
                ' becomes Music\a.wav.
                str = Strings.Right(Replace(str, Caption, ""), Len(Replace(str, Caption, "")) - 1)
            Else
                ' A file from outside is copied into the Music folder, and the True argument
                ' overwrites any file of the same name there.
                File.Copy(str, Application.StartupPath + "/Music/" + System.IO.Path.GetFileName(OpenFileDialog1.FileName), True)
                str = "Music/" + System.IO.Path.GetFileName(OpenFileDialog1.FileName)
            End If


            ' T17_TextChanged saves the path, and then PlayFile previews it, resolving the
            ' relative path against the startup folder.
            T17.Text = str
            PlayFile(str)
        End If
    End Sub


    ''' <summary>
    ''' Plays a wav file; a relative path is taken from the program folder, whatever folder the
    ''' file dialog left current. An empty path stops whatever is playing. A file that fails to
    ''' load stops playback and is ignored without a message.
    ''' </summary>
    Sub PlayFile(ByVal WavPath As String)
        If WavPath = "" Then
            SoundPlayer.Stop()
            Exit Sub
        End If
        SoundPlayer.SoundLocation = Path.Combine(Application.StartupPath, WavPath) '设置播放位置
        Try
            ' Load throws for a missing or invalid file, which lands in the Catch. Play then
            ' starts on another thread and returns at once.
            SoundPlayer.Load() '同步加载指定的wav文件
            SoundPlayer.Play()
        Catch ex As Exception
            SoundPlayer.Stop()
            Exit Sub
        End Try
    End Sub
    Private Sub T8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T8.TextChanged
        ' Stores T8's text in q8 of qnbase row q0=1 through a positional parameter.
        Dim Cn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim sqlstr As String
        Cn = New OleDb.OleDbConnection
        Cn.ConnectionString = DB_CnStr()
        Cn.Open()

        sqlstr = "update qnbase set [q8]=? where [q0]=1"
        cmd = New OleDb.OleDbCommand(sqlstr, Cn)
        cmd.Parameters.AddWithValue("?", T8.Text)
        cmd.ExecuteNonQuery()

        Cn.Close()
        Cn = Nothing


    End Sub

End Class
