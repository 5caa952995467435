' Saves the settings edited on this form straight into the database, one event handler per
' control. Each handler opens its own OleDbConnection from DB_CnStr, runs a single UPDATE and
' closes it again. Nearly all of them target the qnbase row whose q0 is 1; TJ35 instead targets
' the jiangxiang row chosen by JiangXiangID. Controls with a Checked state store "0" or "1", the
' font labels store a comma-separated font record, and numeric boxes are normalized before saving.
' The picture buttons never touch the database: they only set a text box's Text, and that box's
' TextChanged handler writes the path.
Imports System.Data.OleDb

Partial Public Class Form2


    ''' <summary>
    ''' Lets the user pick a font and colour for T110, shows them on T110 and stores them in q110 as
    ''' one comma-separated record. The dialog's result is not checked: after Cancel, FontDialog1
    ''' still holds the font and colour copied from T110 just above, so the unchanged settings are
    ''' written back.
    ''' </summary>
    Private Sub T110_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T110.Click
        FontDialog1.Font = T110.Font
        FontDialog1.Color = T110.ForeColor
        FontDialog1.ShowDialog()
        Dim cn As New OleDbConnection
        Dim cmd As OleDbCommand
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        T110.Font = FontDialog1.Font
        T110.ForeColor = FontDialog1.Color
        Dim BaseStr As String
        ' The colour in HTML form: "Red" for a named colour, "#0A141E" for any other.
        BaseStr = ColorTranslator.ToHtml(FontDialog1.Color)
        ' Font.ToString gives a bracketed list such as "[Font: Name=Arial, Size=9, Units=3,
        ' GdiCharSet=1, GdiVerticalFont=False]". Mid drops the first and last characters (the
        ' brackets), and Split on "," then yields one "key=value" piece per field.
        Dim ArrBase() As String = Split(Mid(FontDialog1.Font.ToString, 2, Len(FontDialog1.Font.ToString) - 2), ",")
        Dim ArrStr() As String
        ' Only the text after each "=" is kept, with True and False turned into 1 and 0; each
        ' piece must contain "=", or ArrStr(1) is out of range. Traced: colour Red with the Arial
        ' 9 font above gives "Red,Arial,9,3,1,0", and a plain font then ends as
        ' "Red,Arial,9,3,1,0,0,0,0,0" after the four flags below.
        For i As Integer = LBound(ArrBase) To UBound(ArrBase)
            ArrStr = Split(ArrBase(i), "=")
            BaseStr &= "," & Replace(Replace(ArrStr(1), "True", "1"), "False", "0")
        Next
        ' Style flags are appended in the fixed order Bold, Italic, Underline, Strikeout. The
        ' record carries no keys, so each field is identified only by its position.
        If FontDialog1.Font.Bold = True Then BaseStr &= ",1" Else BaseStr &= ",0"
        If FontDialog1.Font.Italic = True Then BaseStr &= ",1" Else BaseStr &= ",0"
        If FontDialog1.Font.Underline = True Then BaseStr &= ",1" Else BaseStr &= ",0"
        If FontDialog1.Font.Strikeout = True Then BaseStr &= ",1" Else BaseStr &= ",0"

        Dim StrTmp As String
        ' The record is bound as a parameter. OleDb matches ? placeholders by position, so the
        ' name "@q110" is only a label.
        StrTmp = "update qnbase set [q110]=? where [q0]=1"
        cmd = New OleDbCommand(StrTmp, cn)
        cmd.Parameters.AddWithValue("@q110", BaseStr)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Builds the same font record as T110, stored in q114 instead. The two handlers share the
    ''' layout, so a change to one must be mirrored in the other.
    ''' </summary>
    Private Sub T114_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T114.Click
        FontDialog1.Font = T114.Font
        FontDialog1.Color = T114.ForeColor
        FontDialog1.ShowDialog()
        Dim cn As New OleDbConnection
        Dim cmd As OleDbCommand
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        T114.Font = FontDialog1.Font
        T114.ForeColor = FontDialog1.Color
        Dim BaseStr As String
        BaseStr = ColorTranslator.ToHtml(FontDialog1.Color)
        Dim ArrBase() As String = Split(Mid(FontDialog1.Font.ToString, 2, Len(FontDialog1.Font.ToString) - 2), ",")
        Dim ArrStr() As String
        For i As Integer = LBound(ArrBase) To UBound(ArrBase)
            ArrStr = Split(ArrBase(i), "=")
            BaseStr &= "," & Replace(Replace(ArrStr(1), "True", "1"), "False", "0")
        Next
        If FontDialog1.Font.Bold = True Then BaseStr &= ",1" Else BaseStr &= ",0"
        If FontDialog1.Font.Italic = True Then BaseStr &= ",1" Else BaseStr &= ",0"
        If FontDialog1.Font.Underline = True Then BaseStr &= ",1" Else BaseStr &= ",0"
        If FontDialog1.Font.Strikeout = True Then BaseStr &= ",1" Else BaseStr &= ",0"

        Dim StrTmp As String
        StrTmp = "update qnbase set [q114]=? where [q0]=1"
        cmd = New OleDbCommand(StrTmp, cn)
        cmd.Parameters.AddWithValue("@q114", BaseStr)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing

    End Sub
    ''' <summary>
    ''' Stores T117's state inverted in q117: checked writes "0", unchecked writes "1". The value is
    ''' pasted into the SQL as a quoted text literal and can only be one of those two strings.
    ''' CheckedChanged also fires when code sets Checked, so loading T117 triggers this write as
    ''' well.
    ''' </summary>
    Private Sub T117_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T117.CheckedChanged
        Dim StrTmp As String
        Dim BaseStr As String
        Dim cn As OleDbConnection
        Dim cmd As OleDbCommand
        If T117.Checked = True Then BaseStr = "0" Else BaseStr = "1"
        cn = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        StrTmp = "update qnbase set [q117]='" & BaseStr & "' where [q0]=1"
        cmd = New OleDbCommand(StrTmp, cn)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Writes to q118 using the same inverted 0/1 mapping as T117.
    ''' </summary>
    Private Sub T118_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T118.CheckedChanged
        Dim StrTmp As String
        Dim BaseStr As String
        Dim cn As OleDbConnection
        Dim cmd As OleDbCommand
        If T118.Checked = True Then BaseStr = "0" Else BaseStr = "1"
        cn = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        StrTmp = "update qnbase set [q118]='" & BaseStr & "' where [q0]=1"
        cmd = New OleDbCommand(StrTmp, cn)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub
    Private Sub Label39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label39.Click

    End Sub
    ''' <summary>
    ''' Writes TJ35's current Text to q35 of the jiangxiang row whose q0 equals JiangXiangID.
    ''' JiangXiangID is read into the WHERE clause at the moment the selection changes, so it must
    ''' already be set. If no row matches, ExecuteNonQuery affects zero rows and nothing is saved,
    ''' without an error.
    ''' </summary>
    Private Sub TJ35_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TJ35.SelectedIndexChanged
        Dim cn As OleDbConnection
        Dim cmd As OleDbCommand
        Dim StrTmp As String
        cn = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        StrTmp = "update jiangxiang set [q35]=? where [q0]=" & JiangXiangID & ""
        cmd = New OleDbCommand(StrTmp, cn)
        cmd.Parameters.AddWithValue("@q35", TJ35.Text)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Uses the inverted mapping again for q93 (checked writes "0").
    ''' </summary>
    Private Sub T93_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T93.CheckedChanged
        Dim StrTmp As String
        Dim BaseStr As String
        Dim cn As OleDbConnection
        Dim cmd As OleDbCommand
        If T93.Checked = True Then BaseStr = "0" Else BaseStr = "1"
        cn = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        StrTmp = "update qnbase set [q93]='" & BaseStr & "' where [q0]=1"
        cmd = New OleDbCommand(StrTmp, cn)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Writes to q94 with the same inverted 0/1 rule.
    ''' </summary>
    Private Sub T94_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T94.CheckedChanged
        Dim StrTmp As String
        Dim BaseStr As String
        Dim cn As OleDbConnection
        Dim cmd As OleDbCommand
        If T94.Checked = True Then BaseStr = "0" Else BaseStr = "1"
        cn = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        StrTmp = "update qnbase set [q94]='" & BaseStr & "' where [q0]=1"
        cmd = New OleDbCommand(StrTmp, cn)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing

    End Sub
    ''' <summary>
    ''' Writes to q121 with the same inverted 0/1 rule as the other Checked handlers.
    ''' </summary>
    Private Sub T121_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T121.CheckedChanged
        Dim StrTmp As String
        Dim BaseStr As String
        Dim cn As OleDbConnection
        Dim cmd As OleDbCommand
        If T121.Checked = True Then BaseStr = "0" Else BaseStr = "1"
        cn = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        StrTmp = "update qnbase set [q121]='" & BaseStr & "' where [q0]=1"
        cmd = New OleDbCommand(StrTmp, cn)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Saves T122's text to q122 unchanged on every change, including each keystroke and the path
    ''' that Button7 assigns. An empty box stores an empty string.
    ''' </summary>
    Private Sub T122_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T122.TextChanged
        Dim cn As New OleDbConnection
        Dim cmd As OleDbCommand
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim StrTmp As String
        StrTmp = "update qnbase set [q122]=? where [q0]=1"
        cmd = New OleDbCommand(StrTmp, cn)
        cmd.Parameters.AddWithValue("@q122", T122.Text)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Chooses the picture whose relative path ends up in T122, and from there, through
    ''' T122_TextChanged, in q122.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Try
            ' FileName is cleared first so that a cancelled dialog leaves it empty, and the check
            ' below then skips everything.
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "All Image Files|*.bmp;*.gif;*.jpeg;*.jpg;*.png"
            OpenFileDialog1.ShowDialog()
            If OpenFileDialog1.FileName <> "" Then
                ' Removing StartupPath leaves a path that starts with a separator, so characters 2
                ' to 7 reading "images" means the file already sits in the program's images
                ' folder. Example: StartupPath C:\App and file C:\App\images\a.png give
                ' "\images\a.png", which matches. Right then drops the leading separator and
                ' stores "images\a.png", keeping the backslash, while the copy branch below writes
                ' "images/".
                If Mid(Replace(OpenFileDialog1.FileName, Application.StartupPath, ""), 2, 6) = "images" Then
                    T122.Text = Microsoft.VisualBasic.Right(Replace(OpenFileDialog1.FileName, Application.StartupPath, ""), Len(Replace(OpenFileDialog1.FileName, Application.StartupPath, "")) - 1)
                Else
                    Dim filePath As String = Application.StartupPath() & "/images/"
                    ' Pictures from elsewhere are passed through GetSmallPic and saved under the
                    ' same file name in the program's images folder. A file of that name already
                    ' there becomes the target of the save.
                    Dim src As Image = Image.FromFile(OpenFileDialog1.FileName)
                    Dim img As Image = GetSmallPic(src)
                    img.Save(filePath & System.IO.Path.GetFileName(OpenFileDialog1.FileName))
                    ' Both images are disposed after the save. Image.FromFile keeps the source
                    ' file locked until its Image is disposed.
                    img.Dispose() : src.Dispose()
                    img = Nothing
                    T122.Text = "images/" & System.IO.Path.GetFileName(OpenFileDialog1.FileName)
                End If
            End If
        Catch ex As Exception
            ' Ends here on a failure in loading, resizing or saving the picture, or in the
            ' database write that setting T122.Text triggers. The message box shows the error, a
            ' fixed retry hint and LianXi.
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
        End Try
    End Sub
    ''' <summary>
    ''' Normalizes T123 to a whole number before storing it in q123. Text that ShiZhengShu rejects
    ''' is cleared, and text it accepts is converted to Integer and back. For example, if "007" is
    ''' accepted, it is shown and stored as "7". If ShiZhengShu accepts a value outside the Integer
    ''' range, CType throws OverflowException, which this handler does not catch.
    ''' </summary>
    Private Sub T123_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T123.TextChanged
        Dim cn As New OleDbConnection
        Dim cmd As OleDbCommand
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim BaseStr As String
        BaseStr = T123.Text
        ' A String is never DBNull, so in practice only the ShiZhengShu test decides.
        If IsDBNull(BaseStr) Then
            BaseStr = ""
        Else
            If ShiZhengShu(BaseStr) = False Then
                BaseStr = ""
            Else
                ' Converting to Integer rounds to even: "3.7" becomes "4" and "2.5" becomes "2".
                BaseStr = CType(BaseStr, Integer)
            End If
        End If
        ' Writing the normalized text back can raise TextChanged again, so this handler runs once
        ' more on the new text before this call continues. Both passes store the same value, and
        ' the row ends with the normalized text.
        T123.Text = BaseStr
        Dim StrTmp As String
        StrTmp = "update qnbase set [q123]=? where [q0]=1"
        cmd = New OleDbCommand(StrTmp, cn)
        ' The saved value is read back from T123.Text, so it is exactly what the box now shows.
        cmd.Parameters.AddWithValue("@q123", T123.Text)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Applies the same whole-number normalization as T123 to T124 and stores the result in q124.
    ''' </summary>
    Private Sub T124_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T124.TextChanged
        Dim cn As New OleDbConnection
        Dim cmd As OleDbCommand
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim BaseStr As String
        BaseStr = T124.Text
        If IsDBNull(BaseStr) Then
            BaseStr = ""
        Else
            If ShiZhengShu(BaseStr) = False Then
                BaseStr = ""
            Else
                BaseStr = CType(BaseStr, Integer)
            End If
        End If
        T124.Text = BaseStr
        Dim StrTmp As String
        StrTmp = "update qnbase set [q124]=? where [q0]=1"
        cmd = New OleDbCommand(StrTmp, cn)
        cmd.Parameters.AddWithValue("@q124", T124.Text)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Stores T125 in q125, cleared unless ShiZhengShu accepts it and otherwise reformatted through
    ''' Integer.
    ''' </summary>
    Private Sub T125_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T125.TextChanged
        Dim cn As New OleDbConnection
        Dim cmd As OleDbCommand
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim BaseStr As String
        BaseStr = T125.Text
        If IsDBNull(BaseStr) Then
            BaseStr = ""
        Else
            If ShiZhengShu(BaseStr) = False Then
                BaseStr = ""
            Else
                BaseStr = CType(BaseStr, Integer)
            End If
        End If
        T125.Text = BaseStr
        Dim StrTmp As String
        StrTmp = "update qnbase set [q125]=? where [q0]=1"
        cmd = New OleDbCommand(StrTmp, cn)
        cmd.Parameters.AddWithValue("@q125", T125.Text)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Applies the same normalize-then-store sequence to T126 and q126; the write-back can re-enter
    ''' this handler once.
    ''' </summary>
    Private Sub T126_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T126.TextChanged
        Dim cn As New OleDbConnection
        Dim cmd As OleDbCommand
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim BaseStr As String
        BaseStr = T126.Text
        If IsDBNull(BaseStr) Then
            BaseStr = ""
        Else
            If ShiZhengShu(BaseStr) = False Then
                BaseStr = ""
            Else
                BaseStr = CType(BaseStr, Integer)
            End If
        End If
        T126.Text = BaseStr
        Dim StrTmp As String
        StrTmp = "update qnbase set [q126]=? where [q0]=1"
        cmd = New OleDbCommand(StrTmp, cn)
        cmd.Parameters.AddWithValue("@q126", T126.Text)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Writes to q127 with the inverted 0/1 rule: checked writes "0".
    ''' </summary>
    Private Sub T127_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T127.CheckedChanged
        Dim StrTmp As String
        Dim BaseStr As String
        Dim cn As OleDbConnection
        Dim cmd As OleDbCommand
        If T127.Checked = True Then BaseStr = "0" Else BaseStr = "1"
        cn = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        StrTmp = "update qnbase set [q127]='" & BaseStr & "' where [q0]=1"
        cmd = New OleDbCommand(StrTmp, cn)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Saves T128's raw text to q128 on every change; Button8 fills it with a picture path.
    ''' </summary>
    Private Sub T128_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T128.TextChanged
        Dim cn As New OleDbConnection
        Dim cmd As OleDbCommand
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim StrTmp As String
        StrTmp = "update qnbase set [q128]=? where [q0]=1"
        cmd = New OleDbCommand(StrTmp, cn)
        cmd.Parameters.AddWithValue("@q128", T128.Text)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Runs the same picture selection as Button7, but the resulting relative path goes to T128 and
    ''' so to q128.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Try
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "All Image Files|*.bmp;*.gif;*.jpeg;*.jpg;*.png"
            OpenFileDialog1.ShowDialog()
            If OpenFileDialog1.FileName <> "" Then
                If Mid(Replace(OpenFileDialog1.FileName, Application.StartupPath, ""), 2, 6) = "images" Then
                    T128.Text = Microsoft.VisualBasic.Right(Replace(OpenFileDialog1.FileName, Application.StartupPath, ""), Len(Replace(OpenFileDialog1.FileName, Application.StartupPath, "")) - 1)
                Else
                    ' As in Button7, pictures from outside images are resized and copied there,
                    ' and the stored path uses a forward slash.
                    Dim filePath As String = Application.StartupPath() & "/images/"
                    Dim src As Image = Image.FromFile(OpenFileDialog1.FileName)
                    Dim img As Image = GetSmallPic(src)
                    img.Save(filePath & System.IO.Path.GetFileName(OpenFileDialog1.FileName))
                    img.Dispose() : src.Dispose()
                    img = Nothing
                    T128.Text = "images/" & System.IO.Path.GetFileName(OpenFileDialog1.FileName)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
        End Try
    End Sub
    ''' <summary>
    ''' Normalizes T129 to a whole number or an empty string before saving it to q129.
    ''' </summary>
    Private Sub T129_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T129.TextChanged
        Dim cn As New OleDbConnection
        Dim cmd As OleDbCommand
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim BaseStr As String
        BaseStr = T129.Text
        If IsDBNull(BaseStr) Then
            BaseStr = ""
        Else
            If ShiZhengShu(BaseStr) = False Then
                BaseStr = ""
            Else
                BaseStr = CType(BaseStr, Integer)
            End If
        End If
        T129.Text = BaseStr
        Dim StrTmp As String
        StrTmp = "update qnbase set [q129]=? where [q0]=1"
        cmd = New OleDbCommand(StrTmp, cn)
        cmd.Parameters.AddWithValue("@q129", T129.Text)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Applies the same normalization to T130, stored in q130.
    ''' </summary>
    Private Sub T130_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T130.TextChanged
        Dim cn As New OleDbConnection
        Dim cmd As OleDbCommand
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim BaseStr As String
        BaseStr = T130.Text
        If IsDBNull(BaseStr) Then
            BaseStr = ""
        Else
            If ShiZhengShu(BaseStr) = False Then
                BaseStr = ""
            Else
                BaseStr = CType(BaseStr, Integer)
            End If
        End If
        T130.Text = BaseStr
        Dim StrTmp As String
        StrTmp = "update qnbase set [q130]=? where [q0]=1"
        cmd = New OleDbCommand(StrTmp, cn)
        cmd.Parameters.AddWithValue("@q130", T130.Text)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Applies the same normalization to T131, stored in q131.
    ''' </summary>
    Private Sub T131_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T131.TextChanged
        Dim cn As New OleDbConnection
        Dim cmd As OleDbCommand
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim BaseStr As String
        BaseStr = T131.Text
        If IsDBNull(BaseStr) Then
            BaseStr = ""
        Else
            If ShiZhengShu(BaseStr) = False Then
                BaseStr = ""
            Else
                BaseStr = CType(BaseStr, Integer)
            End If
        End If
        T131.Text = BaseStr
        Dim StrTmp As String
        StrTmp = "update qnbase set [q131]=? where [q0]=1"
        cmd = New OleDbCommand(StrTmp, cn)
        cmd.Parameters.AddWithValue("@q131", T131.Text)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Applies the same normalization to T132, stored in q132.
    ''' </summary>
    Private Sub T132_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T132.TextChanged
        Dim cn As New OleDbConnection
        Dim cmd As OleDbCommand
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim BaseStr As String
        BaseStr = T132.Text
        If IsDBNull(BaseStr) Then
            BaseStr = ""
        Else
            If ShiZhengShu(BaseStr) = False Then
                BaseStr = ""
            Else
                BaseStr = CType(BaseStr, Integer)
            End If
        End If
        T132.Text = BaseStr
        Dim StrTmp As String
        StrTmp = "update qnbase set [q132]=? where [q0]=1"
        cmd = New OleDbCommand(StrTmp, cn)
        cmd.Parameters.AddWithValue("@q132", T132.Text)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Writes to q133 with the inverted 0/1 rule shared by the other Checked handlers.
    ''' </summary>
    Private Sub T133_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T133.CheckedChanged
        Dim StrTmp As String
        Dim BaseStr As String
        Dim cn As OleDbConnection
        Dim cmd As OleDbCommand
        If T133.Checked = True Then BaseStr = "0" Else BaseStr = "1"
        cn = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        StrTmp = "update qnbase set [q133]='" & BaseStr & "' where [q0]=1"
        cmd = New OleDbCommand(StrTmp, cn)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Saves T134's raw text to q134; Button13 sets it to a picture path.
    ''' </summary>
    Private Sub T134_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T134.TextChanged
        Dim cn As New OleDbConnection
        Dim cmd As OleDbCommand
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim StrTmp As String
        StrTmp = "update qnbase set [q134]=? where [q0]=1"
        cmd = New OleDbCommand(StrTmp, cn)
        cmd.Parameters.AddWithValue("@q134", T134.Text)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Runs the same picture selection as Button7, with the relative path going to T134 and so to
    ''' q134.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Try
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "All Image Files|*.bmp;*.gif;*.jpeg;*.jpg;*.png"
            OpenFileDialog1.ShowDialog()
            If OpenFileDialog1.FileName <> "" Then
                If Mid(Replace(OpenFileDialog1.FileName, Application.StartupPath, ""), 2, 6) = "images" Then
                    T134.Text = Microsoft.VisualBasic.Right(Replace(OpenFileDialog1.FileName, Application.StartupPath, ""), Len(Replace(OpenFileDialog1.FileName, Application.StartupPath, "")) - 1)
                Else
                    Dim filePath As String = Application.StartupPath() & "/images/"
                    Dim src As Image = Image.FromFile(OpenFileDialog1.FileName)
                    Dim img As Image = GetSmallPic(src)
                    img.Save(filePath & System.IO.Path.GetFileName(OpenFileDialog1.FileName))
                    img.Dispose() : src.Dispose()
                    img = Nothing
                    T134.Text = "images/" & System.IO.Path.GetFileName(OpenFileDialog1.FileName)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
        End Try
    End Sub
    ''' <summary>
    ''' Normalizes T135 to a whole number or an empty string before saving it to q135.
    ''' </summary>
    Private Sub T135_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T135.TextChanged
        Dim cn As New OleDbConnection
        Dim cmd As OleDbCommand
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim BaseStr As String
        BaseStr = T135.Text
        If IsDBNull(BaseStr) Then
            BaseStr = ""
        Else
            If ShiZhengShu(BaseStr) = False Then
                BaseStr = ""
            Else
                BaseStr = CType(BaseStr, Integer)
            End If
        End If
        T135.Text = BaseStr
        Dim StrTmp As String
        StrTmp = "update qnbase set [q135]=? where [q0]=1"
        cmd = New OleDbCommand(StrTmp, cn)
        cmd.Parameters.AddWithValue("@q135", T135.Text)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Applies the same normalization to T136, stored in q136.
    ''' </summary>
    Private Sub T136_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T136.TextChanged
        Dim cn As New OleDbConnection
        Dim cmd As OleDbCommand
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim BaseStr As String
        BaseStr = T136.Text
        If IsDBNull(BaseStr) Then
            BaseStr = ""
        Else
            If ShiZhengShu(BaseStr) = False Then
                BaseStr = ""
            Else
                BaseStr = CType(BaseStr, Integer)
            End If
        End If
        T136.Text = BaseStr
        Dim StrTmp As String
        StrTmp = "update qnbase set [q136]=? where [q0]=1"
        cmd = New OleDbCommand(StrTmp, cn)
        cmd.Parameters.AddWithValue("@q136", T136.Text)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Applies the same normalization to T137, stored in q137; the write-back can re-enter this
    ''' handler once with the normalized text.
    ''' </summary>
    Private Sub T137_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T137.TextChanged
        Dim cn As New OleDbConnection
        Dim cmd As OleDbCommand
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim BaseStr As String
        BaseStr = T137.Text
        If IsDBNull(BaseStr) Then
            BaseStr = ""
        Else
            If ShiZhengShu(BaseStr) = False Then
                BaseStr = ""
            Else
                BaseStr = CType(BaseStr, Integer)
            End If
        End If
        T137.Text = BaseStr
        Dim StrTmp As String
        StrTmp = "update qnbase set [q137]=? where [q0]=1"
        cmd = New OleDbCommand(StrTmp, cn)
        cmd.Parameters.AddWithValue("@q137", T137.Text)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub
End Class
