' Writes each edit made on the prize settings page straight into the jiangxiang table, one column
' per control (TJn goes to column qn), always on the row whose q0 equals JiangXiangID. Each
' handler opens its own connection from DB_CnStr(), runs a two-parameter UPDATE and closes it, so
' no connection or transaction is shared between edits. Integer boxes are cleaned and written back
' to the control before saving. Font buttons turn the chosen font and colour into one
' comma-separated string. Two spinners are capped against TJ18 when they lose focus. JiangXiangID
' must hold the current prize's key before any control fires, because every UPDATE filters on it.
Imports System.Data.OleDb

Partial Public Class Form2

    ''' <summary>
    ''' JiangXiangID is the q0 key of the prize row that every handler updates. JiangXiangListID is
    ''' the ListBox1 index that TJ1_TextChanged selects again after the list is redrawn. As Integer
    ''' fields both start at 0 until set.
    ''' </summary>
    Dim JiangXiangID, JiangXiangListID As Integer
    ''' <summary>
    ''' Text appended to the error message that Button14_Click shows when loading a picture fails.
    ''' </summary>
    Dim LianXi As String


#Region "奖项设置"
    ''' <summary>
    ''' Saves the prize name text to q1 on every change. It is the only handler here that then calls
    ''' ShowJX and sets the list selection back to the stored index.
    ''' </summary>
    Private Sub TJ1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TJ1.TextChanged
        Dim cn As New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim cmd As OleDbCommand
        Dim sq As String
        sq = "update jiangxiang set [q1]=? where [q0]=?"
        cmd = New OleDbCommand(sq, cn)
        ' OleDb parameters are matched by position, not by name. The value for [q1] must therefore
        ' be added before the key for [q0]; swapping the two AddWithValue calls would update the
        ' wrong column and row.
        cmd.Parameters.AddWithValue("?", TJ1.Text)
        cmd.Parameters.AddWithValue("?", JiangXiangID)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
        ' Selecting JiangXiangListID again after ShowJX keeps the same prize highlighted, so the
        ' later handlers still refer to the row being edited.
        Call ShowJX()
        ListBox1.SelectedIndex = JiangXiangListID
    End Sub


    ''' <summary>
    ''' Lets the user choose a font and colour for TJ13, shows them on the button and saves them to
    ''' q13 as a single string. TJ21_Click and TJ26_Click do the same for q21 and q26.
    ''' </summary>
    Private Sub TJ13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TJ13.Click
        '字体1

        FontDialog1.Font = TJ13.Font
        FontDialog1.Color = TJ13.ForeColor
        ' The result of ShowDialog is not checked. The dialog was seeded from the button just
        ' above, so on Cancel it keeps those values and the current settings are written back.
        FontDialog1.ShowDialog()

        Dim arr() As Object
        Dim str() As Object
        Dim cn As OleDbConnection
        Dim sq As String
        Dim zt As String
        Dim ii As Object


        cn = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        TJ13.Font = FontDialog1.Font
        TJ13.ForeColor = FontDialog1.Color
        ' The colour goes first, in HTML form: a named colour such as Red is stored as "Red", any
        ' other as "#0A141E", so it adds no commas.
        zt = ColorTranslator.ToHtml(FontDialog1.Color)
        ' Font.ToString gives text like "[Font: Name=Arial, Size=9, Units=3, GdiCharSet=1,
        ' GdiVerticalFont=False]". Mid drops the square brackets, splitting on commas gives five
        ' "key=value" parts, and the loop keeps only each value. The example becomes
        ' ",Arial,9,3,1,0", since False turns into 0.
        arr = Split(Mid(FontDialog1.Font.ToString, 2, Len(FontDialog1.Font.ToString) - 2), ",", , vbBinaryCompare)
        For ii = LBound(arr) To UBound(arr)
            str = Split(arr(ii), "=")
            zt = zt & "," & Replace(Replace(str(1), "True", "1"), "False", "0")
        Next

        ' Four style flags follow in a fixed order: bold, italic, underline, strikeout, each 1 or
        ' 0. Red Arial 9 bold is therefore stored as "Red,Arial,9,3,1,0,1,0,0,0", and any reader
        ' of q13 depends on this field order.
        If FontDialog1.Font.Bold = True Then
            zt = zt & ",1"
        Else
            zt = zt & ",0"
        End If

        If FontDialog1.Font.Italic = True Then
            zt = zt & ",1"
        Else
            zt = zt & ",0"
        End If

        If FontDialog1.Font.Underline = True Then
            zt = zt & ",1"
        Else
            zt = zt & ",0"
        End If
        If FontDialog1.Font.Strikeout = True Then
            zt = zt & ",1"
        Else
            zt = zt & ",0"
        End If

        Dim cmd As OleDbCommand
        sq = "update jiangxiang set [q13]=? where [q0]=?"
        cmd = New OleDbCommand(sq, cn)
        cmd.Parameters.AddWithValue("?", zt)
        cmd.Parameters.AddWithValue("?", JiangXiangID)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub

    ''' <summary>
    ''' Saves TJ14 to q14 as a whole number. Text that ShiZhengShu rejects is stored as an empty
    ''' string.
    ''' </summary>
    Private Sub TJ14_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TJ14.TextChanged
        Dim cn As New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim sr As String
        sr = TJ14.Text
        If IsDBNull(sr) = True Then
            sr = ""
        Else
            If ShiZhengShu(sr) = False Then
                sr = ""
            Else
                ' CInt rounds halves to even, so "3.7" becomes "4" and "2.5" becomes "2". A value
                ' outside the Int32 range was cleared above.
                sr = CInt(sr)
            End If
        End If
        ' Writing the cleaned text back raises TextChanged again when it differs, such as "3.7"
        ' becoming "4". The second pass then finds "4" unchanged, so q14 is updated twice and the
        ' loop stops.
        TJ14.Text = sr
        Dim cmd As OleDbCommand
        Dim sq As String
        sq = "update jiangxiang set [q14]=? where [q0]=?"
        cmd = New OleDbCommand(sq, cn)
        cmd.Parameters.AddWithValue("?", TJ14.Text)
        cmd.Parameters.AddWithValue("?", JiangXiangID)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub

    ''' <summary>
    ''' Same clean-and-save steps as TJ14_TextChanged, storing to q15.
    ''' </summary>
    Private Sub TJ15_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TJ15.TextChanged
        Dim cn As New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim sr As String
        sr = TJ15.Text
        If IsDBNull(sr) = True Then
            sr = ""
        Else
            If ShiZhengShu(sr) = False Then
                sr = ""
            Else
                sr = CInt(sr)
            End If
        End If
        TJ15.Text = sr
        Dim cmd As OleDbCommand
        Dim sq As String
        sq = "update jiangxiang set [q15]=? where [q0]=?"
        cmd = New OleDbCommand(sq, cn)
        cmd.Parameters.AddWithValue("?", TJ15.Text)
        cmd.Parameters.AddWithValue("?", JiangXiangID)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub

    ''' <summary>
    ''' Same clean-and-save steps as TJ14_TextChanged, storing to q16.
    ''' </summary>
    Private Sub TJ16_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TJ16.TextChanged
        Dim cn As New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim sr As String
        sr = TJ16.Text
        If IsDBNull(sr) = True Then
            sr = ""
        Else
            If ShiZhengShu(sr) = False Then
                sr = ""
            Else
                sr = CInt(sr)
            End If
        End If
        TJ16.Text = sr
        Dim cmd As OleDbCommand
        Dim sq As String
        sq = "update jiangxiang set [q16]=? where [q0]=?"
        cmd = New OleDbCommand(sq, cn)
        cmd.Parameters.AddWithValue("?", TJ16.Text)
        cmd.Parameters.AddWithValue("?", JiangXiangID)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub

    ''' <summary>
    ''' Same clean-and-save steps as TJ14_TextChanged, storing to q17.
    ''' </summary>
    Private Sub TJ17_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TJ17.TextChanged
        Dim cn As New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim sr As String
        sr = TJ17.Text
        If IsDBNull(sr) = True Then
            sr = ""
        Else
            If ShiZhengShu(sr) = False Then
                sr = ""
            Else
                sr = CInt(sr)
            End If
        End If
        TJ17.Text = sr
        Dim cmd As OleDbCommand
        Dim sq As String
        sq = "update jiangxiang set [q17]=? where [q0]=?"
        cmd = New OleDbCommand(sq, cn)
        cmd.Parameters.AddWithValue("?", TJ17.Text)
        cmd.Parameters.AddWithValue("?", JiangXiangID)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub

    ''' <summary>
    ''' When TJ18 is above zero, TJ19 is lowered to at most TJ18. A TJ18 of zero turns the cap off.
    ''' TJ20 is checked only when TJ19 loses focus.
    ''' </summary>
    Private Sub TJ18_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TJ18.LostFocus
        If CDec(TJ18.Value) > 0 Then
            If CDec(TJ19.Value) > CDec(TJ18.Value) Then
                TJ19.Value = TJ18.Value
            End If
        End If
    End Sub


    Private Sub TJ18_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TJ18.ValueChanged
        Dim cn As New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim cmd As OleDbCommand
        Dim sq As String
        sq = "update jiangxiang set [q18]=? where [q0]=?"
        cmd = New OleDbCommand(sq, cn)
        ' The value is stored as text through CStr. q18, q19 and q20 are all written this way.
        cmd.Parameters.AddWithValue("?", CStr(TJ18.Value))
        cmd.Parameters.AddWithValue("?", JiangXiangID)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub

    ''' <summary>
    ''' Caps TJ19 at TJ18 and then TJ20 at TJ19, only while TJ18 is above zero. The order matters:
    ''' with 5, 8 and 7, TJ19 first becomes 5, and TJ20 is then compared with that 5 and also
    ''' becomes 5. After this, TJ18 ≥ TJ19 ≥ TJ20.
    ''' </summary>
    Private Sub TJ19_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TJ19.LostFocus
        If CDec(TJ18.Value) > 0 Then
            If CDec(TJ19.Value) > CDec(TJ18.Value) Then
                ' Assigning Value raises TJ19_ValueChanged, or TJ20_ValueChanged below, so each
                ' capped value is saved as well.
                TJ19.Value = TJ18.Value
            End If
            If CDec(TJ20.Value) > CDec(TJ19.Value) Then
                TJ20.Value = TJ19.Value
            End If
        End If
    End Sub


    Private Sub TJ19_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TJ19.ValueChanged
        Dim cn As New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim cmd As OleDbCommand
        Dim sq As String
        sq = "update jiangxiang set [q19]=? where [q0]=?"
        cmd = New OleDbCommand(sq, cn)
        cmd.Parameters.AddWithValue("?", CStr(TJ19.Value))
        cmd.Parameters.AddWithValue("?", JiangXiangID)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub

    ''' <summary>
    ''' Saves TJ20 to q20. Its value is capped only through TJ19_LostFocus.
    ''' </summary>
    Private Sub TJ20_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TJ20.ValueChanged
        Dim cn As New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim cmd As OleDbCommand
        Dim sq As String
        sq = "update jiangxiang set [q20]=? where [q0]=?"
        cmd = New OleDbCommand(sq, cn)
        cmd.Parameters.AddWithValue("?", CStr(TJ20.Value))
        cmd.Parameters.AddWithValue("?", JiangXiangID)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub

    ''' <summary>
    ''' Same font serialisation as TJ13_Click, for TJ21 and column q21.
    ''' </summary>
    Private Sub TJ21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TJ21.Click
        FontDialog1.Font = TJ21.Font
        FontDialog1.Color = TJ21.ForeColor
        FontDialog1.ShowDialog()

        Dim arr() As Object
        Dim str() As Object
        Dim cn As OleDbConnection
        Dim sq As String
        Dim zt As String
        Dim ii As Object


        cn = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        TJ21.Font = FontDialog1.Font
        TJ21.ForeColor = FontDialog1.Color
        zt = ColorTranslator.ToHtml(FontDialog1.Color)
        arr = Split(Mid(FontDialog1.Font.ToString, 2, Len(FontDialog1.Font.ToString) - 2), ",", , vbBinaryCompare)
        For ii = LBound(arr) To UBound(arr)
            str = Split(arr(ii), "=")
            zt = zt & "," & Replace(Replace(str(1), "True", "1"), "False", "0")
        Next

        If FontDialog1.Font.Bold = True Then
            zt = zt & ",1"
        Else
            zt = zt & ",0"
        End If

        If FontDialog1.Font.Italic = True Then
            zt = zt & ",1"
        Else
            zt = zt & ",0"
        End If

        If FontDialog1.Font.Underline = True Then
            zt = zt & ",1"
        Else
            zt = zt & ",0"
        End If
        If FontDialog1.Font.Strikeout = True Then
            zt = zt & ",1"
        Else
            zt = zt & ",0"
        End If

        Dim cmd As OleDbCommand
        sq = "update jiangxiang set [q21]=? where [q0]=?"
        cmd = New OleDbCommand(sq, cn)
        cmd.Parameters.AddWithValue("?", zt)
        cmd.Parameters.AddWithValue("?", JiangXiangID)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub

    ''' <summary>
    ''' Same clean-and-save steps as TJ14_TextChanged, storing to q22.
    ''' </summary>
    Private Sub TJ22_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TJ22.TextChanged
        Dim cn As New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim sr As String
        sr = TJ22.Text
        If IsDBNull(sr) = True Then
            sr = ""
        Else
            If ShiZhengShu(sr) = False Then
                sr = ""
            Else
                sr = CInt(sr)
            End If
        End If
        TJ22.Text = sr
        Dim cmd As OleDbCommand
        Dim sq As String
        sq = "update jiangxiang set [q22]=? where [q0]=?"
        cmd = New OleDbCommand(sq, cn)
        cmd.Parameters.AddWithValue("?", TJ22.Text)
        cmd.Parameters.AddWithValue("?", JiangXiangID)
        cmd.ExecuteNonQuery()
        cn.Close()

        cn = Nothing
    End Sub

    ''' <summary>
    ''' Same clean-and-save steps as TJ14_TextChanged, storing to q23.
    ''' </summary>
    Private Sub TJ23_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TJ23.TextChanged
        Dim cn As New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim sr As String
        sr = TJ23.Text
        If IsDBNull(sr) = True Then
            sr = ""
        Else
            If ShiZhengShu(sr) = False Then
                sr = ""
            Else
                sr = CInt(sr)
            End If
        End If
        TJ23.Text = sr
        Dim cmd As OleDbCommand
        Dim sq As String
        sq = "update jiangxiang set [q23]=? where [q0]=?"
        cmd = New OleDbCommand(sq, cn)
        cmd.Parameters.AddWithValue("?", TJ23.Text)
        cmd.Parameters.AddWithValue("?", JiangXiangID)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub

    ''' <summary>
    ''' The stored flag is inverted: a checked box saves "0" to q24 and an unchecked box saves "1".
    ''' </summary>
    Private Sub TJ24_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TJ24.CheckedChanged
        Dim sq As String
        Dim bt As String

        If TJ24.Checked = True Then
            bt = "0"
        Else
            bt = "1"
        End If


        Dim cn As New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim cmd As OleDbCommand
        sq = "update jiangxiang set [q24]=? where [q0]=?"
        cmd = New OleDbCommand(sq, cn)
        cmd.Parameters.AddWithValue("?", bt)
        cmd.Parameters.AddWithValue("?", JiangXiangID)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub

    ''' <summary>
    ''' Saves TJ25 to q25 exactly as typed, with no checks.
    ''' </summary>
    Private Sub TJ25_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TJ25.TextChanged
        Dim cn As New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim cmd As OleDbCommand
        Dim sq As String
        sq = "update jiangxiang set [q25]=? where [q0]=?"
        cmd = New OleDbCommand(sq, cn)
        cmd.Parameters.AddWithValue("?", TJ25.Text)
        cmd.Parameters.AddWithValue("?", JiangXiangID)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub

    ''' <summary>
    ''' Same font serialisation as TJ13_Click, for TJ26 and column q26.
    ''' </summary>
    Private Sub TJ26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TJ26.Click
        FontDialog1.Font = TJ26.Font
        FontDialog1.Color = TJ26.ForeColor
        FontDialog1.ShowDialog()

        Dim arr() As Object
        Dim str() As Object
        Dim cn As OleDbConnection
        Dim sq As String
        Dim zt As String
        Dim ii As Object


        cn = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        TJ26.Font = FontDialog1.Font
        TJ26.ForeColor = FontDialog1.Color
        zt = ColorTranslator.ToHtml(FontDialog1.Color)
        arr = Split(Mid(FontDialog1.Font.ToString, 2, Len(FontDialog1.Font.ToString) - 2), ",", , vbBinaryCompare)
        For ii = LBound(arr) To UBound(arr)
            str = Split(arr(ii), "=")
            zt = zt & "," & Replace(Replace(str(1), "True", "1"), "False", "0")
        Next

        If FontDialog1.Font.Bold = True Then
            zt = zt & ",1"
        Else
            zt = zt & ",0"
        End If

        If FontDialog1.Font.Italic = True Then
            zt = zt & ",1"
        Else
            zt = zt & ",0"
        End If

        If FontDialog1.Font.Underline = True Then
            zt = zt & ",1"
        Else
            zt = zt & ",0"
        End If
        If FontDialog1.Font.Strikeout = True Then
            zt = zt & ",1"
        Else
            zt = zt & ",0"
        End If

        Dim cmd As OleDbCommand
        sq = "update jiangxiang set [q26]=? where [q0]=?"
        cmd = New OleDbCommand(sq, cn)
        cmd.Parameters.AddWithValue("?", zt)
        cmd.Parameters.AddWithValue("?", JiangXiangID)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub

    ''' <summary>
    ''' Same clean-and-save steps as TJ14_TextChanged, storing to q27.
    ''' </summary>
    Private Sub TJ27_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TJ27.TextChanged
        Dim cn As New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim sr As String
        sr = TJ27.Text
        If IsDBNull(sr) = True Then
            sr = ""
        Else
            If ShiZhengShu(sr) = False Then
                sr = ""
            Else
                sr = CInt(sr)
            End If
        End If
        TJ27.Text = sr
        Dim cmd As OleDbCommand
        Dim sq As String
        sq = "update jiangxiang set [q27]=? where [q0]=?"
        cmd = New OleDbCommand(sq, cn)
        cmd.Parameters.AddWithValue("?", TJ27.Text)
        cmd.Parameters.AddWithValue("?", JiangXiangID)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub

    ''' <summary>
    ''' Saves q28, which accepts three kinds of value: empty, the letter "r", or a whole number.
    ''' Unlike the other integer boxes, rejected text becomes "r" instead of empty, so "abc" is
    ''' stored as "r" and "12" as "12".
    ''' </summary>
    Private Sub TJ28_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TJ28.TextChanged

        Dim cn As New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim sr As String
        sr = TJ28.Text
        If IsDBNull(sr) = True Then
            sr = ""
        Else
            ' Empty text and "r" are tested first, so both are kept as they are and never reach
            ' ShiZhengShu.
            If sr = "" Then
                sr = ""
            ElseIf sr = "r" Then
                sr = "r"
            Else
                If ShiZhengShu(sr) = False Then
                    sr = "r"
                Else
                    sr = CInt(sr)
                End If
            End If
        End If
        TJ28.Text = sr
        Dim cmd As OleDbCommand
        Dim sq As String
        sq = "update jiangxiang set [q28]=? where [q0]=?"
        cmd = New OleDbCommand(sq, cn)
        cmd.Parameters.AddWithValue("?", TJ28.Text)
        cmd.Parameters.AddWithValue("?", JiangXiangID)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub

    ''' <summary>
    ''' Inverted like TJ24: checked saves "0" to q36 and unchecked saves "1".
    ''' </summary>
    Private Sub TJ36_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TJ36.CheckedChanged
        Dim sq As String
        Dim bt As String

        If TJ36.Checked = True Then
            bt = "0"
        Else
            bt = "1"
        End If


        Dim cn As New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim cmd As OleDbCommand
        sq = "update jiangxiang set [q36]=? where [q0]=?"
        cmd = New OleDbCommand(sq, cn)
        cmd.Parameters.AddWithValue("?", bt)
        cmd.Parameters.AddWithValue("?", JiangXiangID)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub

    ''' <summary>
    ''' Saves the picture path to q37 exactly as shown. Button14_Click sets this text, so picking a
    ''' picture saves it through this handler.
    ''' </summary>
    Private Sub TJ37_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TJ37.TextChanged
        Dim cn As New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim cmd As OleDbCommand
        Dim sq As String
        sq = "update jiangxiang set [q37]=? where [q0]=?"
        cmd = New OleDbCommand(sq, cn)
        cmd.Parameters.AddWithValue("?", TJ37.Text)
        cmd.Parameters.AddWithValue("?", JiangXiangID)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub

    ''' <summary>
    ''' Lets the user pick a picture and puts its path, relative to the application folder, into
    ''' TJ37.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Try
            ' Clearing FileName first means a cancelled dialog leaves it empty, and nothing below
            ' runs.
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "All Image Files|*.bmp;*.gif;*.jpeg;*.jpg;*.png"
            OpenFileDialog1.ShowDialog()
            If OpenFileDialog1.FileName <> "" Then
                ' Removes StartupPath from the chosen path and checks the next six characters. For
                ' StartupPath "C:\App" and "C:\App\images\a.png" the rest is "\images\a.png", the
                ' check passes and TJ37 gets "images\a.png". The match is case-sensitive, and it
                ' also accepts a folder such as "images2".
                If Mid(Replace(OpenFileDialog1.FileName, Application.StartupPath, ""), 2, 6) = "images" Then
                    TJ37.Text = Microsoft.VisualBasic.Right(Replace(OpenFileDialog1.FileName, Application.StartupPath, ""), Len(Replace(OpenFileDialog1.FileName, Application.StartupPath, "")) - 1)
                Else
                    Dim tmp As String
                    tmp = Application.StartupPath & "/images/"
                    ' Any other picture is resized by GetSmallPic and saved in the images folder
                    ' under its own file name, replacing a file of that name already there.
                    Dim src As Image = System.Drawing.Image.FromFile(OpenFileDialog1.FileName)
                    Dim img As Image = GetSmallPic(src)
                    ' The file is written to StartupPath & "/images/", and TJ37 below is given the
                    ' matching relative "images/" path.
                    img.Save(tmp & System.IO.Path.GetFileName(OpenFileDialog1.FileName))
                    ' Image.FromFile keeps the source file open until the image is disposed, so
                    ' disposing src releases the picked file.
                    img.Dispose() : src.Dispose()
                    img = Nothing
                    TJ37.Text = "images/" & System.IO.Path.GetFileName(OpenFileDialog1.FileName)
                End If
            End If
        Catch ex As Exception
            ' Any failure, such as the target picture being in use, is shown with a hint to close
            ' the draw screen and try again, followed by LianXi.
            MsgBox(ex.Message & vbCrLf + "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
        End Try
    End Sub

#End Region


#Region "皮肤设置"
    ''' <summary>
    ''' Same clean-and-save steps as TJ14_TextChanged, storing to q38 on the same prize row.
    ''' </summary>
    Private Sub TJ38_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TJ38.TextChanged
        Dim cn As New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Dim sr As String
        sr = TJ38.Text
        If IsDBNull(sr) = True Then
            sr = ""
        Else
            If ShiZhengShu(sr) = False Then
                sr = ""
            Else
                sr = CInt(sr)
            End If
        End If
        TJ38.Text = sr
        Dim cmd As OleDbCommand
        Dim sq As String
        sq = "update jiangxiang set [q38]=? where [q0]=?"
        cmd = New OleDbCommand(sq, cn)
        cmd.Parameters.AddWithValue("?", TJ38.Text)
        cmd.Parameters.AddWithValue("?", JiangXiangID)
        cmd.ExecuteNonQuery()
        cn.Close()
        cn = Nothing
    End Sub
#End Region



End Class
