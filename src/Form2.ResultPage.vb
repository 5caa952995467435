' Saves settings edits one control at a time into the single qnbase row whose q0 is 1, in the
' column whose number matches the control's (T45 to q45, T10 to q10). Text and list selections are
' stored as entered. Numeric boxes are first cleaned through ShiZhengShu and CInt and written back
' into the control. Font pickers store the chosen font and colour as one comma-separated string,
' and the checkbox stores an inverted 0/1 flag. The image button puts a chosen picture into the
' images folder beside the executable and writes its relative path into T49. Each database handler
' opens its own connection from DB_CnStr, runs one UPDATE and closes it, so no connection is
' shared between calls.
Partial Public Class Form2

    '传图片
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            ' Clearing the name first lets a cancelled dialog be detected below, because the name
            ' then stays empty instead of keeping the previous pick.
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "All Image Files|*.bmp;*.gif;*.jpeg;*.jpg;*.png"
            OpenFileDialog1.ShowDialog()
            If OpenFileDialog1.FileName <> "" Then
                ' Strips the startup path and checks characters 2 to 7. For example, with the
                ' program in C:\App, picking C:\App\images\a.png leaves "\images\a.png", whose
                ' characters 2 to 7 are "images", so the file is already in place and is not
                ' copied.
                If Mid(Replace(OpenFileDialog1.FileName, Application.StartupPath, ""), 2, 6) = "images" Then
                    ' Drops the leading separator so the stored path is relative to the program
                    ' folder, giving "images\a.png" in the example above.
                    T49.Text = Microsoft.VisualBasic.Right(Replace(OpenFileDialog1.FileName, Application.StartupPath, ""), Len(Replace(OpenFileDialog1.FileName, Application.StartupPath, "")) - 1)
                Else
                    ' The target folder is the startup path plus "/images/", and the copy keeps
                    ' the picked file's own name, so two pictures with the same name map to the
                    ' same target path.
                    Dim BackupIt As String = Application.StartupPath & "/images/"
                    Dim ImgTemp As System.Drawing.Image
                    Dim src As Image = System.Drawing.Image.FromFile(OpenFileDialog1.FileName)
                    ' A file outside the images folder is reduced by GetMinPic before saving, so
                    ' only the processed copy lands in the images folder and the original is left
                    ' where it was.
                    ImgTemp = GetMinPic(src)
                    ImgTemp.Save(BackupIt & System.IO.Path.GetFileName(OpenFileDialog1.FileName))
                    ' Both images are disposed right after saving, because Image.FromFile keeps
                    ' the source file locked until its image is disposed.
                    ImgTemp.Dispose() : src.Dispose()
                    ImgTemp = Nothing
                    ' The stored path uses a forward slash and the bare file name, matching the
                    ' folder the copy was written to.
                    T49.Text = "images/" & System.IO.Path.GetFileName(OpenFileDialog1.FileName)
                End If
            End If
        Catch ex As Exception
            ' Any failure in picking, loading, shrinking or saving ends here. The message asks the
            ' user to close the draw screen and try again, then appends LianXi.
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every selection change and writes the displayed text of T98, not an index, into q98.
    ''' </summary>
    Private Sub T98_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T98.SelectedIndexChanged
        ' There is no Try in this handler, so a failed open or update surfaces as an exception
        ' from the event itself.
        Dim DBCn As OleDb.OleDbConnection = New OleDb.OleDbConnection
        DBCn.ConnectionString = DB_CnStr()
        DBCn.Open()
        Dim DBQy As OleDb.OleDbCommand
        ' OleDb binds ? placeholders by position, so the parameter name given below is only a
        ' label, and exactly one parameter must be added for each ?.
        Dim SqlStr As String = "update qnbase set [q98]=? where [q0]=1"
        DBQy = New OleDb.OleDbCommand(SqlStr, DBCn)
        DBQy.Parameters.AddWithValue("@q98", T98.Text)
        DBQy.ExecuteNonQuery()
        DBCn.Close()
        DBCn = Nothing
    End Sub

    ''' <summary>
    ''' Fires on each keystroke, so typing a word issues one UPDATE per change, and q45 ends up
    ''' holding whatever text was last present.
    ''' </summary>
    Private Sub T45_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T45.TextChanged
        Dim DBCn As OleDb.OleDbConnection = New OleDb.OleDbConnection
        DBCn.ConnectionString = DB_CnStr()
        DBCn.Open()
        Dim DBQy As OleDb.OleDbCommand
        Dim SqlStr As String = "update qnbase set [q45]=? where [q0]=1"
        DBQy = New OleDb.OleDbCommand(SqlStr, DBCn)
        DBQy.Parameters.AddWithValue("@q45", T45.Text)
        DBQy.ExecuteNonQuery()
        DBCn.Close()
        DBCn = Nothing
    End Sub

    Private Sub T32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T32.Click
        ' The dialog is seeded with the control's current font and colour, so a cancelled dialog
        ' hands those same values back and they are simply written again; the result of ShowDialog
        ' is not checked.
        FontDialog1.Font = T32.Font
        FontDialog1.Color = T32.ForeColor
        FontDialog1.ShowDialog()

        Dim DBCn As OleDb.OleDbConnection = New OleDb.OleDbConnection
        DBCn.ConnectionString = DB_CnStr()
        DBCn.Open()

        ' The control previews the chosen font and colour, and then the same values are encoded
        ' for q32.
        T32.Font = FontDialog1.Font
        T32.ForeColor = FontDialog1.Color
        Dim i As Object, a() As Object
        ' f starts with the colour in HTML form, "Red" for a named colour and "#0A141E" for one
        ' without a name, so the field count is fixed.
        Dim f As String = ColorTranslator.ToHtml(FontDialog1.Color)
        ' Font.ToString has the form "[Font: Name=Arial, Size=9, Units=3, GdiCharSet=1,
        ' GdiVerticalFont=False]". Removing the brackets and splitting on commas gives five
        ' name=value pieces, the first still prefixed by "Font: ".
        a = Split(Mid(FontDialog1.Font.ToString, 2, Len(FontDialog1.Font.ToString) - 2), ",")
        For i = LBound(a) To UBound(a)
            ' Only the text after "=" is kept, with True and False turned into 1 and 0, so the
            ' example adds ",Arial,9,3,1,0" after the colour.
            Dim k() As Object = Split(a(i), "=")
            f = f & "," & Replace(Replace(k(1), "True", "1"), "False", "0")
        Next i
        ' Four style flags follow in the fixed order bold, italic, underline, strikeout. For a
        ' bold red Arial 9 font, f ends as "Red,Arial,9,3,1,0,1,0,0,0", ten fields in all, so
        ' readers can split on commas by position.
        If FontDialog1.Font.Bold = True Then
            f = f & ",1"
        Else
            f = f & ",0"
        End If
        If FontDialog1.Font.Italic = True Then
            f = f & ",1"
        Else
            f = f & ",0"
        End If
        If FontDialog1.Font.Underline = True Then
            f = f & ",1"
        Else
            f = f & ",0"
        End If
        If FontDialog1.Font.Strikeout = True Then
            f = f & ",1"
        Else
            f = f & ",0"
        End If

        Dim DBQy As OleDb.OleDbCommand
        Dim SqlStr As String = "update qnbase set [q32]=? where [q0]=1"
        DBQy = New OleDb.OleDbCommand(SqlStr, DBCn)
        ' The whole encoded string goes into q32 as a single text value, bound by position to the
        ' one placeholder.
        DBQy.Parameters.AddWithValue("@q32", f)
        DBQy.ExecuteNonQuery()
        DBCn.Close()
        DBCn = Nothing
    End Sub

    Private Sub T33_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T33.TextChanged
        Dim DBCn As OleDb.OleDbConnection = New OleDb.OleDbConnection
        DBCn.ConnectionString = DB_CnStr()
        DBCn.Open()
        ' Text that ShiZhengShu rejects becomes empty. If ShiZhengShu accepts something like "08",
        ' CInt turns it into 8, and assigning that to the String gives "8".
        Dim a As String = T33.Text
        If IsDBNull(a) = True Then
            a = ""
        ElseIf ShiZhengShu(a) = False Then
            a = ""
        Else
            a = CInt(a)
        End If
        ' Writing the cleaned value back changes the box's text when it differs, which raises
        ' TextChanged again. The nested run sees text that is already clean and stores the same
        ' value.
        T33.Text = a

        Dim DBQy As OleDb.OleDbCommand
        ' The value is read from the box after the write-back, so q33 receives the cleaned number
        ' or an empty string, always quoted as text.
        Dim SqlStr As String = "update qnbase set [q33]='" & T33.Text & "' where [q0]=1"
        DBQy = New OleDb.OleDbCommand(SqlStr, DBCn)
        DBQy.ExecuteNonQuery()
        DBCn.Close()
        DBCn = Nothing
    End Sub

    ''' <summary>
    ''' Same integer cleaning and write-back as T33_TextChanged, stored into q27.
    ''' </summary>
    Private Sub T27_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T27.TextChanged
        Dim DBCn As OleDb.OleDbConnection = New OleDb.OleDbConnection
        DBCn.ConnectionString = DB_CnStr()
        DBCn.Open()
        Dim a As String = T27.Text
        If IsDBNull(a) = True Then
            a = ""
        ElseIf ShiZhengShu(a) = False Then
            a = ""
        Else
            a = CInt(a)
        End If
        T27.Text = a

        Dim DBQy As OleDb.OleDbCommand
        Dim SqlStr As String = "update qnbase set [q27]='" & T27.Text & "' where [q0]=1"
        DBQy = New OleDb.OleDbCommand(SqlStr, DBCn)
        DBQy.ExecuteNonQuery()
        DBCn.Close()
        DBCn = Nothing
    End Sub

    ''' <summary>
    ''' T50's text is stored unchanged into q50 on each edit.
    ''' </summary>
    Private Sub T50_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T50.TextChanged
        Dim DBCn As OleDb.OleDbConnection = New OleDb.OleDbConnection
        DBCn.ConnectionString = DB_CnStr()
        DBCn.Open()
        Dim DBQy As OleDb.OleDbCommand
        Dim SqlStr As String = "update qnbase set [q50]=? where [q0]=1"
        DBQy = New OleDb.OleDbCommand(SqlStr, DBCn)
        DBQy.Parameters.AddWithValue("@q50", T50.Text)
        DBQy.ExecuteNonQuery()
        DBCn.Close()
        DBCn = Nothing
    End Sub

    ''' <summary>
    ''' Same encoding as T32_Click; only the source control and the target column q51 differ.
    ''' </summary>
    Private Sub T51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T51.Click
        FontDialog1.Font = T51.Font
        FontDialog1.Color = T51.ForeColor
        FontDialog1.ShowDialog()

        Dim DBCn As OleDb.OleDbConnection = New OleDb.OleDbConnection
        DBCn.ConnectionString = DB_CnStr()
        DBCn.Open()

        T51.Font = FontDialog1.Font
        T51.ForeColor = FontDialog1.Color
        Dim i As Object, a() As Object
        Dim f As String = ColorTranslator.ToHtml(FontDialog1.Color)
        a = Split(Mid(FontDialog1.Font.ToString, 2, Len(FontDialog1.Font.ToString) - 2), ",")
        For i = LBound(a) To UBound(a)
            Dim k() As Object = Split(a(i), "=")
            f = f & "," & Replace(Replace(k(1), "True", "1"), "False", "0")
        Next i
        If FontDialog1.Font.Bold = True Then
            f = f & ",1"
        Else
            f = f & ",0"
        End If
        If FontDialog1.Font.Italic = True Then
            f = f & ",1"
        Else
            f = f & ",0"
        End If
        If FontDialog1.Font.Underline = True Then
            f = f & ",1"
        Else
            f = f & ",0"
        End If
        If FontDialog1.Font.Strikeout = True Then
            f = f & ",1"
        Else
            f = f & ",0"
        End If

        Dim DBQy As OleDb.OleDbCommand
        Dim SqlStr As String = "update qnbase set [q51]=? where [q0]=1"
        DBQy = New OleDb.OleDbCommand(SqlStr, DBCn)
        DBQy.Parameters.AddWithValue("@q51", f)
        DBQy.ExecuteNonQuery()
        DBCn.Close()
        DBCn = Nothing
    End Sub

    ''' <summary>
    ''' T70 gets the same integer cleaning as T33, and the cleaned text is stored into q70.
    ''' </summary>
    Private Sub T70_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T70.TextChanged
        Dim DBCn As OleDb.OleDbConnection = New OleDb.OleDbConnection
        DBCn.ConnectionString = DB_CnStr()
        DBCn.Open()
        Dim a As String = T70.Text
        If IsDBNull(a) = True Then
            a = ""
        ElseIf ShiZhengShu(a) = False Then
            a = ""
        Else
            a = CInt(a)
        End If
        T70.Text = a

        Dim DBQy As OleDb.OleDbCommand
        Dim SqlStr As String = "update qnbase set [q70]='" & T70.Text & "' where [q0]=1"
        DBQy = New OleDb.OleDbCommand(SqlStr, DBCn)
        DBQy.ExecuteNonQuery()
        DBCn.Close()
        DBCn = Nothing
    End Sub

    ''' <summary>
    ''' Likewise for T71 into q71. The value is stored on its own without reference to T70.
    ''' </summary>
    Private Sub T71_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T71.TextChanged
        Dim DBCn As OleDb.OleDbConnection = New OleDb.OleDbConnection
        DBCn.ConnectionString = DB_CnStr()
        DBCn.Open()
        Dim a As String = T71.Text
        If IsDBNull(a) = True Then
            a = ""
        ElseIf ShiZhengShu(a) = False Then
            a = ""
        Else
            a = CInt(a)
        End If
        T71.Text = a

        Dim DBQy As OleDb.OleDbCommand
        Dim SqlStr As String = "update qnbase set [q71]='" & T71.Text & "' where [q0]=1"
        DBQy = New OleDb.OleDbCommand(SqlStr, DBCn)
        DBQy.ExecuteNonQuery()
        DBCn.Close()
        DBCn = Nothing
    End Sub

    ''' <summary>
    ''' T67's text is stored as typed into q67 through a positional parameter.
    ''' </summary>
    Private Sub T67_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T67.TextChanged
        Dim DBCn As OleDb.OleDbConnection = New OleDb.OleDbConnection
        DBCn.ConnectionString = DB_CnStr()
        DBCn.Open()
        Dim DBQy As OleDb.OleDbCommand
        Dim SqlStr As String = "update qnbase set [q67]=? where [q0]=1"
        DBQy = New OleDb.OleDbCommand(SqlStr, DBCn)
        DBQy.Parameters.AddWithValue("@q67", T67.Text)
        DBQy.ExecuteNonQuery()
        DBCn.Close()
        DBCn = Nothing
    End Sub

    ''' <summary>
    ''' T72's font and colour are encoded as in T32_Click and stored in q72.
    ''' </summary>
    Private Sub T72_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T72.Click
        FontDialog1.Font = T72.Font
        FontDialog1.Color = T72.ForeColor
        FontDialog1.ShowDialog()

        Dim DBCn As OleDb.OleDbConnection = New OleDb.OleDbConnection
        DBCn.ConnectionString = DB_CnStr()
        DBCn.Open()

        T72.Font = FontDialog1.Font
        T72.ForeColor = FontDialog1.Color
        Dim i As Object, a() As Object
        Dim f As String = ColorTranslator.ToHtml(FontDialog1.Color)
        a = Split(Mid(FontDialog1.Font.ToString, 2, Len(FontDialog1.Font.ToString) - 2), ",")
        For i = LBound(a) To UBound(a)
            Dim k() As Object = Split(a(i), "=")
            f = f & "," & Replace(Replace(k(1), "True", "1"), "False", "0")
        Next i
        If FontDialog1.Font.Bold = True Then
            f = f & ",1"
        Else
            f = f & ",0"
        End If
        If FontDialog1.Font.Italic = True Then
            f = f & ",1"
        Else
            f = f & ",0"
        End If
        If FontDialog1.Font.Underline = True Then
            f = f & ",1"
        Else
            f = f & ",0"
        End If
        If FontDialog1.Font.Strikeout = True Then
            f = f & ",1"
        Else
            f = f & ",0"
        End If

        Dim DBQy As OleDb.OleDbCommand
        Dim SqlStr As String = "update qnbase set [q72]=? where [q0]=1"
        DBQy = New OleDb.OleDbCommand(SqlStr, DBCn)
        DBQy.Parameters.AddWithValue("@q72", f)
        DBQy.ExecuteNonQuery()
        DBCn.Close()
        DBCn = Nothing
    End Sub

    ''' <summary>
    ''' T68 is cleaned to an integer or empty text, written back, and stored in q68.
    ''' </summary>
    Private Sub T68_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T68.TextChanged
        Dim DBCn As OleDb.OleDbConnection = New OleDb.OleDbConnection
        DBCn.ConnectionString = DB_CnStr()
        DBCn.Open()
        Dim a As String = T68.Text
        If IsDBNull(a) = True Then
            a = ""
        ElseIf ShiZhengShu(a) = False Then
            a = ""
        Else
            a = CInt(a)
        End If
        T68.Text = a

        Dim DBQy As OleDb.OleDbCommand
        Dim SqlStr As String = "update qnbase set [q68]='" & T68.Text & "' where [q0]=1"
        DBQy = New OleDb.OleDbCommand(SqlStr, DBCn)
        DBQy.ExecuteNonQuery()
        DBCn.Close()
        DBCn = Nothing
    End Sub

    ''' <summary>
    ''' Same cleaning for T69, stored in q69.
    ''' </summary>
    Private Sub T69_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T69.TextChanged
        Dim DBCn As OleDb.OleDbConnection = New OleDb.OleDbConnection
        DBCn.ConnectionString = DB_CnStr()
        DBCn.Open()
        Dim a As String = T69.Text
        If IsDBNull(a) = True Then
            a = ""
        ElseIf ShiZhengShu(a) = False Then
            a = ""
        Else
            a = CInt(a)
        End If
        T69.Text = a

        Dim DBQy As OleDb.OleDbCommand
        Dim SqlStr As String = "update qnbase set [q69]='" & T69.Text & "' where [q0]=1"
        DBQy = New OleDb.OleDbCommand(SqlStr, DBCn)
        DBQy.ExecuteNonQuery()
        DBCn.Close()
        DBCn = Nothing
    End Sub

    ''' <summary>
    ''' q9 receives T9's text exactly as typed, once per change.
    ''' </summary>
    Private Sub T9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T9.TextChanged
        Dim DBCn As OleDb.OleDbConnection = New OleDb.OleDbConnection
        DBCn.ConnectionString = DB_CnStr()
        DBCn.Open()
        Dim DBQy As OleDb.OleDbCommand
        Dim SqlStr As String = "update qnbase set [q9]=? where [q0]=1"
        DBQy = New OleDb.OleDbCommand(SqlStr, DBCn)
        DBQy.Parameters.AddWithValue("@q9", T9.Text)
        DBQy.ExecuteNonQuery()
        DBCn.Close()
        DBCn = Nothing
    End Sub

    ''' <summary>
    ''' T10's font and colour are encoded like T32's and stored in q10, giving the same ten-field
    ''' layout.
    ''' </summary>
    Private Sub T10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T10.Click
        FontDialog1.Font = T10.Font
        FontDialog1.Color = T10.ForeColor
        FontDialog1.ShowDialog()

        Dim DBCn As OleDb.OleDbConnection = New OleDb.OleDbConnection
        DBCn.ConnectionString = DB_CnStr()
        DBCn.Open()

        T10.Font = FontDialog1.Font
        T10.ForeColor = FontDialog1.Color
        Dim i As Object, a() As Object
        Dim f As String = ColorTranslator.ToHtml(FontDialog1.Color)
        a = Split(Mid(FontDialog1.Font.ToString, 2, Len(FontDialog1.Font.ToString) - 2), ",")
        For i = LBound(a) To UBound(a)
            Dim k() As Object = Split(a(i), "=")
            f = f & "," & Replace(Replace(k(1), "True", "1"), "False", "0")
        Next i
        If FontDialog1.Font.Bold = True Then
            f = f & ",1"
        Else
            f = f & ",0"
        End If
        If FontDialog1.Font.Italic = True Then
            f = f & ",1"
        Else
            f = f & ",0"
        End If
        If FontDialog1.Font.Underline = True Then
            f = f & ",1"
        Else
            f = f & ",0"
        End If
        If FontDialog1.Font.Strikeout = True Then
            f = f & ",1"
        Else
            f = f & ",0"
        End If

        Dim DBQy As OleDb.OleDbCommand
        Dim SqlStr As String = "update qnbase set [q10]=? where [q0]=1"
        DBQy = New OleDb.OleDbCommand(SqlStr, DBCn)
        DBQy.Parameters.AddWithValue("@q10", f)
        DBQy.ExecuteNonQuery()
        DBCn.Close()
        DBCn = Nothing
    End Sub

    ''' <summary>
    ''' Integer cleaning as for T33, stored in q11.
    ''' </summary>
    Private Sub T11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T11.TextChanged
        Dim DBCn As OleDb.OleDbConnection = New OleDb.OleDbConnection
        DBCn.ConnectionString = DB_CnStr()
        DBCn.Open()
        Dim a As String = T11.Text
        If IsDBNull(a) = True Then
            a = ""
        ElseIf ShiZhengShu(a) = False Then
            a = ""
        Else
            a = CInt(a)
        End If
        T11.Text = a
        Dim DBQy As OleDb.OleDbCommand
        Dim SqlStr As String = "update qnbase set [q11]='" & T11.Text & "' where [q0]=1"
        DBQy = New OleDb.OleDbCommand(SqlStr, DBCn)
        DBQy.ExecuteNonQuery()
        DBCn.Close()
        DBCn = Nothing
    End Sub

    ''' <summary>
    ''' Same cleaning for T12, stored in q12.
    ''' </summary>
    Private Sub T12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T12.TextChanged
        Dim DBCn As OleDb.OleDbConnection = New OleDb.OleDbConnection
        DBCn.ConnectionString = DB_CnStr()
        DBCn.Open()
        Dim a As String = T12.Text
        If IsDBNull(a) = True Then
            a = ""
        ElseIf ShiZhengShu(a) = False Then
            a = ""
        Else
            a = CInt(a)
        End If
        T12.Text = a
        Dim DBQy As OleDb.OleDbCommand
        Dim SqlStr As String = "update qnbase set [q12]='" & T12.Text & "' where [q0]=1"
        DBQy = New OleDb.OleDbCommand(SqlStr, DBCn)
        DBQy.ExecuteNonQuery()
        DBCn.Close()
        DBCn = Nothing
    End Sub

    ''' <summary>
    ''' The stored flag is the inverse of the checkbox: checked writes "0" and unchecked writes "1",
    ''' so any reader of q63 must treat "0" as the checked state.
    ''' </summary>
    Private Sub T63_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T63.CheckedChanged
        Dim DBCn As OleDb.OleDbConnection
        Dim SqlStr As String, StateA As String
        If T63.Checked = True Then
            StateA = "0"
        Else
            StateA = "1"
        End If
        DBCn = New OleDb.OleDbConnection
        DBCn.ConnectionString = DB_CnStr()
        DBCn.Open()
        Dim DBQy As OleDb.OleDbCommand
        ' The flag is written as quoted text, like the numeric boxes' values, rather than as a
        ' number.
        SqlStr = "update qnbase set [q63]='" & StateA & "' where [q0]=1"
        DBQy = New OleDb.OleDbCommand(SqlStr, DBCn)
        DBQy.ExecuteNonQuery()
        DBCn.Close()
        DBCn = Nothing
    End Sub

    ''' <summary>
    ''' Same font encoding as T32_Click, stored in q64.
    ''' </summary>
    Private Sub T64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T64.Click
        FontDialog1.Font = T64.Font
        FontDialog1.Color = T64.ForeColor
        FontDialog1.ShowDialog()

        Dim DBCn As OleDb.OleDbConnection = New OleDb.OleDbConnection
        DBCn.ConnectionString = DB_CnStr()
        DBCn.Open()

        T64.Font = FontDialog1.Font
        T64.ForeColor = FontDialog1.Color
        Dim i As Object, a() As Object
        Dim f As String = ColorTranslator.ToHtml(FontDialog1.Color)
        a = Split(Mid(FontDialog1.Font.ToString, 2, Len(FontDialog1.Font.ToString) - 2), ",")
        For i = LBound(a) To UBound(a)
            Dim k() As Object = Split(a(i), "=")
            f = f & "," & Replace(Replace(k(1), "True", "1"), "False", "0")
        Next i
        If FontDialog1.Font.Bold = True Then
            f = f & ",1"
        Else
            f = f & ",0"
        End If
        If FontDialog1.Font.Italic = True Then
            f = f & ",1"
        Else
            f = f & ",0"
        End If
        If FontDialog1.Font.Underline = True Then
            f = f & ",1"
        Else
            f = f & ",0"
        End If
        If FontDialog1.Font.Strikeout = True Then
            f = f & ",1"
        Else
            f = f & ",0"
        End If

        Dim DBQy As OleDb.OleDbCommand
        Dim SqlStr As String = "update qnbase set [q64]=? where [q0]=1"
        DBQy = New OleDb.OleDbCommand(SqlStr, DBCn)
        DBQy.Parameters.AddWithValue("@q64", f)
        DBQy.ExecuteNonQuery()
        DBCn.Close()
        DBCn = Nothing
    End Sub

    ''' <summary>
    ''' Integer cleaning as for T33, stored in q65.
    ''' </summary>
    Private Sub T65_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T65.TextChanged
        Dim DBCn As OleDb.OleDbConnection = New OleDb.OleDbConnection
        DBCn.ConnectionString = DB_CnStr()
        DBCn.Open()
        Dim a As String = T65.Text
        If IsDBNull(a) = True Then
            a = ""
        ElseIf ShiZhengShu(a) = False Then
            a = ""
        Else
            a = CInt(a)
        End If
        T65.Text = a
        Dim DBQy As OleDb.OleDbCommand
        Dim SqlStr As String = "update qnbase set [q65]='" & T65.Text & "' where [q0]=1"
        DBQy = New OleDb.OleDbCommand(SqlStr, DBCn)
        DBQy.ExecuteNonQuery()
        DBCn.Close()
        DBCn = Nothing
    End Sub

    ''' <summary>
    ''' Same cleaning for T66, stored in q66.
    ''' </summary>
    Private Sub T66_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T66.TextChanged
        Dim DBCn As OleDb.OleDbConnection = New OleDb.OleDbConnection
        DBCn.ConnectionString = DB_CnStr()
        DBCn.Open()
        Dim a As String = T66.Text
        If IsDBNull(a) = True Then
            a = ""
        ElseIf ShiZhengShu(a) = False Then
            a = ""
        Else
            a = CInt(a)
        End If
        T66.Text = a
        Dim DBQy As OleDb.OleDbCommand
        Dim SqlStr As String = "update qnbase set [q66]='" & T66.Text & "' where [q0]=1"
        DBQy = New OleDb.OleDbCommand(SqlStr, DBCn)
        DBQy.ExecuteNonQuery()
        DBCn.Close()
        DBCn = Nothing
    End Sub

End Class
