Imports System.Data.OleDb


Partial Public Class Form2

    ''' <summary>
    ''' Fills the settings window from the qnbase row whose Q0 is 1. Each column follows one rule:
    ''' DBNull falls back to a fixed default, as does an empty string for numeric and font columns,
    ''' and otherwise the stored value is shown. If no such row exists, every control keeps its
    ''' designer value and LianXi keeps the text set below.
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This is the default text. It is replaced only when Q120 holds a non-empty value.
        LianXi = "技术支持QQ：10000001 " & vbCrLf & "网站：www.lucky-draw.example 网店：shop.lucky-draw.example "
        ' ShowJX, the SelectedIndex change and SetJX run in order on one line, so the first of
        ' them to throw skips the rest. The empty Catch swallows an exception from ShowJX or SetJX
        ' just as it does one from the index change.
        Try
            ' Setting SelectedIndex to 0 throws when ListBox1 has no items. The empty Catch then
            ' skips SetJX and loading carries on. ListBox1 must already hold its items before the
            ' progress text further down indexes it with Q91.
            ShowJX() : ListBox1.SelectedIndex = 0 : Call SetJX()
        Catch ex As System.Exception

        End Try

        ' The connection is opened outside any Try. A bad connection string or a missing database
        ' ends Form2_Load with an exception before any control is filled.
        Dim myconn As New OleDbConnection
        ' DB_CnStr supplies the whole OLE DB connection string. This method adds nothing to it, so
        ' the provider and database it reaches depend only on what that function returns.
        myconn.ConnectionString = DB_CnStr()
        ' The connection must be open before ExecuteReader runs on the command built from it.
        ' Nothing later in this method reopens it.
        myconn.Open()
        ' Only the first row returned is read, so further rows with Q0=1 are ignored.
        Dim mycmd As New OleDbCommand("select * from qnbase where Q0=1", myconn)
        ' The reader is forward-only, and every rs(...) below reads a column by name from the
        ' single current row. A column name that qnbase lacks makes the lookup throw, and outside
        ' the font Try blocks that ends the load.
        Dim rs As OleDbDataReader = mycmd.ExecuteReader()
        ' All column handling below runs only when a row was found.
        If rs.Read Then
            'Q119
            If IsDBNull(rs("Q119")) Then
                ' A NULL Q119 takes the same path as every value other than "1": T119a is checked,
                ' Label18 gets the first caption, and the six extra controls are hidden.
                T119a.Checked = True
                Label18.Text = "中奖名单字体"
                TJ42.Visible = False
                Label41.Visible = False
                TJ43.Visible = False
                Label42.Visible = False
                TJ44.Visible = False
                TJ45.Visible = False
            Else
                ' rs returns Object, so this equality is resolved at run time, which the file can
                ' only do with Option Strict Off. Only a value equal to "1" reaches the branch
                ' that checks T119b and shows the four TJ fields and their two labels.
                If rs("Q119") = "1" Then
                    T119b.Checked = True
                    ' Label18 is the only control here whose text, rather than its visibility,
                    ' depends on Q119. After a row loads it shows one of the two captions in this
                    ' block.
                    Label18.Text = "照片名称字体"
                    TJ42.Visible = True
                    Label41.Visible = True
                    TJ43.Visible = True
                    Label42.Visible = True
                    TJ44.Visible = True
                    TJ45.Visible = True
                Else
                    ' This branch repeats the NULL branch exactly. A change to one must be made in
                    ' the other as well, or a NULL and an unexpected value would start to load
                    ' differently.
                    T119a.Checked = True
                    Label18.Text = "中奖名单字体"
                    TJ42.Visible = False
                    Label41.Visible = False
                    TJ43.Visible = False
                    Label42.Visible = False
                    TJ44.Visible = False
                    TJ45.Visible = False
                End If

            End If

            ' Checkbox columns here store "0" for checked, and NULL or any other value leaves the
            ' box unchecked. Every test against "0" below follows this rule.
            If IsDBNull(rs("Q22")) Then
                ' A NULL explicitly unchecks T22, so a designer default of checked never survives
                ' once a row has been read.
                T22.Checked = False
            Else
                ' When the column holds text, this is a string comparison, so only the exact text
                ' "0" checks the box. Values such as "00" or " 0" leave it unchecked.
                If rs("Q22") = "0" Then T22.Checked = True Else T22.Checked = False
            End If
            ' A NULL or empty Q120 keeps the text set at the start, so the database never blanks
            ' LianXi.
            If IsDBNull(rs("Q120")) Then
            Else
                If rs("Q120") = "" Then
                Else
                    ' The stored text replaces the whole default, both of its lines, not just one
                    ' of them.
                    LianXi = rs("Q120")
                End If

            End If
            '抽奖照片
            If IsDBNull(rs("Q13")) Then
                ' NULL checks T13 but leaves T42 and T43 in whatever Enabled state they already
                ' had. Only a stored value sets them: "0" disables both, and anything else enables
                ' both.
                T13.Checked = True
            Else
                ' In this single-line If, all three statements after Then belong to the "0" case,
                ' and all three after Else belong to every other value.
                If rs("Q13") = "0" Then T13.Checked = True : T42.Enabled = False : T43.Enabled = False Else T13.Checked = False : T42.Enabled = True : T43.Enabled = True
            End If

            ' Text columns show NULL as an empty box and a stored value as it is, so an empty
            ' string and NULL look the same in the window.
            If IsDBNull(rs("Q42")) Then
                ' T42 and T43 get their text whatever Enabled state Q13 gave them just above, so a
                ' disabled box still shows its stored value.
                T42.Text = ""
            Else
                T42.Text = rs("Q42")
            End If
            If IsDBNull(rs("Q43")) Then
                T43.Text = ""
            Else
                T43.Text = rs("Q43")
            End If
            ' NULL or empty gives 180. Otherwise CInt converts the text, rounding halves to even,
            ' so "2.5" becomes 2. Non-numeric text, or a value outside the control's allowed
            ' range, raises an exception that nothing here catches.
            If IsDBNull(rs("Q15")) Then
                ' T15, T6, T7, T145, T102 and T52 are the only controls this method fills through
                ' Value instead of Text. Only their columns are converted to a number before
                ' display.
                T15.Value = 180
            Else
                ' Worked example: "180" gives 180, and "179.5" and "180.5" both give 180, because
                ' CInt rounds a half to the even neighbour.
                If rs("Q15") = "" Then T15.Value = 180 Else T15.Value = CInt(rs("Q15"))
            End If

            If IsDBNull(rs("Q16")) Then
                T16.Text = ""
            Else
                T16.Text = rs("Q16")
            End If
            ' A NULL Q144 shows "全部", but an empty string is shown as empty, unlike the numeric
            ' columns.
            If IsDBNull(rs("Q144")) Then
                T144.Text = "全部"
            Else
                T144.Text = rs("Q144")
            End If
            '抽奖名单
            If IsDBNull(rs("Q20")) Then
                T20.Text = ""
            Else
                T20.Text = rs("Q20")
            End If
            ' Q21 stores a font as ten comma-separated fields: colour, family name, size,
            ' GraphicsUnit number, GDI charset, vertical-font flag, then the bold, italic,
            ' underline and strikeout flags. For example, "#FF0000,宋体,42,3,134,False,1,0,0,0"
            ' gives red 宋体 42 point bold, since GraphicsUnit 3 is Point. Any failure while parsing
            ' is swallowed by the empty Catch, and B21 keeps whatever font it had.
            Try
                ' Each of the twelve font columns (Q21, Q26, Q77, Q83, Q32, Q51, Q72, Q10, Q64,
                ' Q103, Q110 and Q114) sits in its own Try. One malformed value abandons only that
                ' control, and the rest of the row still loads.
                If IsDBNull(rs("Q21")) Then
                    ' The default path sets ForeColor and Font together. Unlike a failed parse, it
                    ' replaces both.
                    B21.ForeColor = System.Drawing.Color.Black
                    ' 42! is a Single literal. The default style is Bold alone, and the charset
                    ' byte 134 and the vertical flag False match what a stored value carries in
                    ' fields 4 and 5.
                    B21.Font = New System.Drawing.Font("宋体", 42!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte), False)
                Else
                    ' An empty Q21 gets the same default as NULL. A value of only spaces goes on
                    ' to parsing instead, fails at the field indexing, and leaves the previous
                    ' font rather than the default.
                    If rs("Q21") = "" Then
                        ' This is the same default as the NULL branch. If the default font
                        ' changes, it has to change in both branches of every font column.
                        B21.ForeColor = System.Drawing.Color.Black
                        B21.Font = New System.Drawing.Font("宋体", 42!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte), False)
                    Else
                        ' RSS is typed Object() while Split returns a String array. The assignment
                        ' relies on array covariance, and each element is a String that lands in a
                        ' String variable below.
                        Dim RSS() As Object
                        ' A single As String at the end of this list types all eleven names as
                        ' String. The style tests below therefore compare text with the Integer 1
                        ' and rely on implicit conversion.
                        Dim FN, Fs, FY, FC, FJ, FH, FP, FB, FI, FU, color1 As String
                        Dim temp1 As Color
                        Dim temp2_font As FontFamily
                        Dim temp2_unit As System.Drawing.GraphicsUnit
                        Dim temp2_style As System.Drawing.FontStyle
                        ' Fields beyond the tenth are ignored. With fewer than ten, the indexing
                        ' below throws before ForeColor is touched.
                        RSS = Split(rs("Q21"), ",")
                        ' Fields map to names in this order: colour FN, family Fs, size FY, unit
                        ' FC, charset FP, vertical FJ, bold FB, italic FI, underline FH, strikeout
                        ' FU. FP is field 4 and FJ field 5, so the names do not follow field
                        ' order. A family name that itself contains a comma shifts every later
                        ' field.
                        FN = RSS(0) : Fs = RSS(1) : FY = RSS(2) : FC = RSS(3) : FP = RSS(4) : FJ = RSS(5) : FB = RSS(6)
                        FI = RSS(7) : FH = RSS(8) : FU = RSS(9)
                        ' color1 only copies FN, so the first field reaches FromHtml unchanged.
                        color1 = FN
                        ' FromHtml accepts "#RRGGBB" text such as "#FF0000" and known colour names
                        ' such as "Red". Text it cannot parse throws here, before ForeColor is
                        ' set, so then neither the colour nor the font changes.
                        temp1 = System.Drawing.ColorTranslator.FromHtml(color1)
                        ' Setting ForeColor is the first visible change in this branch, so any
                        ' later failure leaves a control with the new colour and the old font.
                        B21.ForeColor = temp1
                        ' A family name that is not installed makes New FontFamily throw.
                        ' ForeColor has already been applied by then, so the colour changes while
                        ' the font stays as it was.
                        temp2_font = New FontFamily(Fs)
                        ' The style starts at Regular, which is zero, and each flag field equal to
                        ' 1 ORs in one more bit. For example, bold "1", italic "0", underline "1"
                        ' and strikeout "0" give Bold Or Underline.
                        temp2_style = FontStyle.Regular
                        ' FB is text compared with the number 1, so "1" or "1.0" sets the flag and
                        ' "0" does not. A non-numeric text such as "" throws and abandons the
                        ' whole font, colour excepted.
                        If FB = 1 Then
                            temp2_style = temp2_style Or FontStyle.Bold
                        End If
                        ' A flag of "2" or "-1" is not equal to 1, so it leaves its bit off rather
                        ' than being read as true.
                        If FI = 1 Then
                            temp2_style = temp2_style Or FontStyle.Italic
                        End If
                        If FH = 1 Then
                            temp2_style = temp2_style Or FontStyle.Underline
                        End If
                        If FU = 1 Then
                            temp2_style = temp2_style Or FontStyle.Strikeout
                        End If

                        ' The unit field converts from its number text, so "3" becomes
                        ' GraphicsUnit.Point. FY converts to Single in the same implicit way when
                        ' passed as the size.
                        temp2_unit = FC
                        ' FP is passed as the GDI charset byte and FJ as the vertical-font flag.
                        ' Field 4 must therefore fit in 0 to 255, and field 5 must be text that
                        ' converts to Boolean, such as "False".
                        B21.Font = New Font(temp2_font, FY, temp2_style, temp2_unit, FP, FJ)
                    End If
                End If
            Catch ex As Exception

            End Try

            If IsDBNull(rs("Q23")) Then
                T23.Text = ""
            Else
                T23.Text = rs("Q23")
            End If
            If IsDBNull(rs("Q24")) Then
                T24.Text = ""
            Else
                T24.Text = rs("Q24")
            End If
            If IsDBNull(rs("Q25")) Then
                T25.Text = ""
            Else
                T25.Text = rs("Q25")
            End If
            ' Q26 uses the ten-field font format and the 42 point default of Q21. A parsing
            ' failure leaves B26 unchanged.
            Try
                ' B26 is handled as B21 is, but from its own column, and each branch builds a new
                ' Font, so the two controls never share a Font object.
                If IsDBNull(rs("Q26")) Then
                    B26.ForeColor = System.Drawing.Color.Black
                    B26.Font = New System.Drawing.Font("宋体", 42!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte), False)
                Else
                    If rs("Q26") = "" Then
                        B26.ForeColor = System.Drawing.Color.Black
                        B26.Font = New System.Drawing.Font("宋体", 42!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte), False)
                    Else
                        ' These locals exist only inside this Else block. Reusing the names from
                        ' the Q21 block causes no clash, and no value carries over from it.
                        Dim RSS() As Object
                        Dim FN, Fs, FY, FC, FJ, FH, FP, FB, FI, FU, color1 As String
                        Dim temp1 As Color
                        Dim temp2_font As FontFamily
                        Dim temp2_unit As System.Drawing.GraphicsUnit
                        Dim temp2_style As System.Drawing.FontStyle
                        ' Split without a limit cuts at every comma, so a ten-field value yields
                        ' exactly ten parts and indexes 0 to 9 are all present.
                        RSS = Split(rs("Q26"), ",")
                        FN = RSS(0) : Fs = RSS(1) : FY = RSS(2) : FC = RSS(3) : FP = RSS(4) : FJ = RSS(5) : FB = RSS(6)
                        FI = RSS(7) : FH = RSS(8) : FU = RSS(9)
                        color1 = FN
                        temp1 = System.Drawing.ColorTranslator.FromHtml(color1)
                        B26.ForeColor = temp1
                        temp2_font = New FontFamily(Fs)
                        temp2_style = FontStyle.Regular
                        ' The four flag tests only OR bits together, so their order does not
                        ' change the resulting style.
                        If FB = 1 Then
                            temp2_style = temp2_style Or FontStyle.Bold
                        End If
                        If FI = 1 Then
                            temp2_style = temp2_style Or FontStyle.Italic
                        End If
                        If FH = 1 Then
                            temp2_style = temp2_style Or FontStyle.Underline
                        End If
                        If FU = 1 Then
                            temp2_style = temp2_style Or FontStyle.Strikeout
                        End If

                        temp2_unit = FC
                        ' If construction throws here, B26 keeps the font it had before. On a
                        ' fresh load that is its designer font, not the 42 point default, because
                        ' the default is applied only for NULL or empty values.
                        B26.Font = New Font(temp2_font, FY, temp2_style, temp2_unit, FP, FJ)
                    End If
                End If
            Catch ex As Exception

            End Try

            If IsDBNull(rs("Q28")) Then
                T28.Text = ""
            Else
                T28.Text = rs("Q28")
            End If
            If IsDBNull(rs("Q29")) Then
                T29.Text = ""
            Else
                T29.Text = rs("Q29")
            End If
            '照片
            If IsDBNull(rs("Q1")) Then
                ' TextBox1 is the one control in this section not named after its column. It takes
                ' Q1.
                TextBox1.Text = ""
            Else
                TextBox1.Text = rs("Q1")
            End If
            If IsDBNull(rs("Q2")) Then
                T2.Text = ""
            Else
                T2.Text = rs("Q2")
            End If
            ' T3 and MingDanUrl are always set together from Q3, so they are equal once loading
            ' ends.
            If IsDBNull(rs("Q3")) Then
                T3.Text = ""
                MingDanUrl = ""
            Else
                T3.Text = rs("Q3")
                MingDanUrl = rs("Q3")
            End If
            If IsDBNull(rs("Q5")) Then
                T5.Checked = False
            Else
                If rs("Q5") = "0" Then T5.Checked = True Else T5.Checked = False
            End If
            ' Q6, Q7 and Q145 default to 0 under the same NULL-or-empty rule and CInt conversion
            ' as Q15.
            If IsDBNull(rs("Q6")) Then
                ' Zero is the fallback for T6, T7 and T145, so a NULL, an empty string and a
                ' stored "0" all load the same way for these three.
                T6.Value = 0
            Else
                ' A negative stored value such as "-5" converts with CInt without trouble. It is
                ' then accepted or refused only by the control's own range.
                If rs("Q6") = "" Then T6.Value = 0 Else T6.Value = CInt(rs("Q6"))
            End If
            If IsDBNull(rs("Q7")) Then
                T7.Value = 0
            Else
                If rs("Q7") = "" Then T7.Value = 0 Else T7.Value = CInt(rs("Q7"))
            End If
            If IsDBNull(rs("Q145")) Then
                T145.Value = 0
            Else
                If rs("Q145") = "" Then T145.Value = 0 Else T145.Value = CInt(rs("Q145"))
            End If
            If IsDBNull(rs("Q17")) Then
                T17.Text = ""
            Else
                T17.Text = rs("Q17")
            End If
            If IsDBNull(rs("Q8")) Then
                T8.Text = ""
            Else
                T8.Text = rs("Q8")
            End If
            If IsDBNull(rs("Q4")) Then
                T4.Text = ""
            Else
                T4.Text = rs("Q4")
            End If
            If IsDBNull(rs("Q104")) Then
                T104.Text = ""
            Else
                T104.Text = rs("Q104")
            End If
            If IsDBNull(rs("Q57")) Then
                T57.Checked = False
            Else
                If rs("Q57") = "0" Then T57.Checked = True Else T57.Checked = False
            End If
            ' Q146 to Q153 are eight consecutive columns. Each goes into the checkbox with the
            ' same number, under the rule that "0" means checked.
            If IsDBNull(rs("Q146")) Then
                T146.Checked = False
            Else
                If rs("Q146") = "0" Then T146.Checked = True Else T146.Checked = False
            End If
            If IsDBNull(rs("Q147")) Then
                T147.Checked = False
            Else
                If rs("Q147") = "0" Then T147.Checked = True Else T147.Checked = False
            End If
            If IsDBNull(rs("Q148")) Then
                T148.Checked = False
            Else
                If rs("Q148") = "0" Then T148.Checked = True Else T148.Checked = False
            End If
            If IsDBNull(rs("Q149")) Then
                T149.Checked = False
            Else
                If rs("Q149") = "0" Then T149.Checked = True Else T149.Checked = False
            End If
            If IsDBNull(rs("Q150")) Then
                T150.Checked = False
            Else
                If rs("Q150") = "0" Then T150.Checked = True Else T150.Checked = False
            End If
            If IsDBNull(rs("Q151")) Then
                T151.Checked = False
            Else
                If rs("Q151") = "0" Then T151.Checked = True Else T151.Checked = False
            End If
            If IsDBNull(rs("Q152")) Then
                T152.Checked = False
            Else
                If rs("Q152") = "0" Then T152.Checked = True Else T152.Checked = False
            End If
            If IsDBNull(rs("Q153")) Then
                T153.Checked = False
            Else
                If rs("Q153") = "0" Then T153.Checked = True Else T153.Checked = False
            End If
            If IsDBNull(rs("Q58")) Then
                T58.Text = ""
            Else
                T58.Text = rs("Q58")
            End If
            ' Q14 is loaded between Q58 and Q59, so the load order does not follow column numbers.
            If IsDBNull(rs("Q14")) Then
                T14.Text = ""
            Else
                T14.Text = rs("Q14")
            End If
            If IsDBNull(rs("Q59")) Then
                T59.Text = ""
            Else
                T59.Text = rs("Q59")
            End If
            If IsDBNull(rs("Q60")) Then
                T60.Text = ""
            Else
                T60.Text = rs("Q60")
            End If
            If IsDBNull(rs("Q61")) Then
                T61.Text = ""
            Else
                T61.Text = rs("Q61")
            End If
            If IsDBNull(rs("Q62")) Then
                T62.Text = ""
            Else
                T62.Text = rs("Q62")
            End If

            ' A CInt conversion or index lookup outside a Try can end the load. Every control
            ' handled after it then keeps its designer value, so moving a block earlier or later
            ' changes what survives a bad value.
            If IsDBNull(rs("Q121")) Then
                T121.Checked = False
            Else
                If rs("Q121") = "0" Then T121.Checked = True Else T121.Checked = False
            End If
            If IsDBNull(rs("Q122")) Then
                T122.Text = ""
            Else
                T122.Text = rs("Q122")
            End If
            If IsDBNull(rs("Q123")) Then
                T123.Text = ""
            Else
                T123.Text = rs("Q123")
            End If
            If IsDBNull(rs("Q124")) Then
                T124.Text = ""
            Else
                T124.Text = rs("Q124")
            End If
            If IsDBNull(rs("Q125")) Then
                T125.Text = ""
            Else
                T125.Text = rs("Q125")
            End If
            If IsDBNull(rs("Q126")) Then
                T126.Text = ""
            Else
                T126.Text = rs("Q126")
            End If
            ' Within Q121 to Q138, the checkbox columns are Q121, Q127 and Q133, six apart. Every
            ' other column in that run is copied as text.
            If IsDBNull(rs("Q127")) Then
                T127.Checked = False
            Else
                If rs("Q127") = "0" Then T127.Checked = True Else T127.Checked = False
            End If
            If IsDBNull(rs("Q128")) Then
                T128.Text = ""
            Else
                T128.Text = rs("Q128")
            End If
            If IsDBNull(rs("Q129")) Then
                T129.Text = ""
            Else
                T129.Text = rs("Q129")
            End If
            If IsDBNull(rs("Q130")) Then
                T130.Text = ""
            Else
                T130.Text = rs("Q130")
            End If
            If IsDBNull(rs("Q131")) Then
                T131.Text = ""
            Else
                T131.Text = rs("Q131")
            End If
            If IsDBNull(rs("Q132")) Then
                T132.Text = ""
            Else
                T132.Text = rs("Q132")
            End If
            If IsDBNull(rs("Q133")) Then
                T133.Checked = False
            Else
                If rs("Q133") = "0" Then T133.Checked = True Else T133.Checked = False
            End If
            If IsDBNull(rs("Q134")) Then
                T134.Text = ""
            Else
                T134.Text = rs("Q134")
            End If
            If IsDBNull(rs("Q135")) Then
                T135.Text = ""
            Else
                T135.Text = rs("Q135")
            End If
            If IsDBNull(rs("Q136")) Then
                T136.Text = ""
            Else
                T136.Text = rs("Q136")
            End If
            If IsDBNull(rs("Q137")) Then
                T137.Text = ""
            Else
                T137.Text = rs("Q137")
            End If
            If IsDBNull(rs("Q138")) Then
                T138.Text = ""
            Else
                T138.Text = rs("Q138")
            End If

            If IsDBNull(rs("Q76")) Then
                T76.Checked = False
            Else
                If rs("Q76") = "0" Then T76.Checked = True Else T76.Checked = False
            End If
            ' Q141 to Q143 use the opposite convention: "1" unchecks the box, while NULL or any
            ' other value leaves it checked.
            If IsDBNull(rs("Q141")) Then
                ' Under this inverted rule a NULL leaves T141 checked, the opposite of what a NULL
                ' does to a "0"-style column such as T76 just above.
                T141.Checked = True
            Else
                ' Example: "1" unchecks the box, while "0" and "" both check it, because only the
                ' exact value "1" is tested.
                If rs("Q141") = "1" Then T141.Checked = False Else T141.Checked = True
            End If
            If IsDBNull(rs("Q142")) Then
                T142.Checked = True
            Else
                If rs("Q142") = "1" Then T142.Checked = False Else T142.Checked = True
            End If
            If IsDBNull(rs("Q143")) Then
                T143.Checked = True
            Else
                If rs("Q143") = "1" Then T143.Checked = False Else T143.Checked = True
            End If
            ' Q77 uses the Q21 font format and default. A parsing failure leaves T77 unchanged.
            Try
                ' For T77 and the other T-named font targets (T83, T32, T51, T72, T10, T64, T103,
                ' T110 and T114), this method sets only ForeColor and Font and never their Text.
                If IsDBNull(rs("Q77")) Then
                    T77.ForeColor = System.Drawing.Color.Black
                    T77.Font = New System.Drawing.Font("宋体", 42!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte), False)
                Else
                    If rs("Q77") = "" Then
                        T77.ForeColor = System.Drawing.Color.Black
                        T77.Font = New System.Drawing.Font("宋体", 42!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte), False)
                    Else
                        Dim RSS() As Object
                        Dim FN, Fs, FY, FC, FJ, FH, FP, FB, FI, FU, color1 As String
                        Dim temp1 As Color
                        Dim temp2_font As FontFamily
                        Dim temp2_unit As System.Drawing.GraphicsUnit
                        Dim temp2_style As System.Drawing.FontStyle
                        ' When the value has no comma, Split returns a single element. A lone
                        ' colour such as "#000000" therefore fails at RSS(1) before anything is
                        ' set, not even the colour.
                        RSS = Split(rs("Q77"), ",")
                        FN = RSS(0) : Fs = RSS(1) : FY = RSS(2) : FC = RSS(3) : FP = RSS(4) : FJ = RSS(5) : FB = RSS(6)
                        FI = RSS(7) : FH = RSS(8) : FU = RSS(9)
                        color1 = FN
                        temp1 = System.Drawing.ColorTranslator.FromHtml(color1)
                        T77.ForeColor = temp1
                        temp2_font = New FontFamily(Fs)
                        temp2_style = FontStyle.Regular
                        If FB = 1 Then
                            temp2_style = temp2_style Or FontStyle.Bold
                        End If
                        If FI = 1 Then
                            temp2_style = temp2_style Or FontStyle.Italic
                        End If
                        If FH = 1 Then
                            temp2_style = temp2_style Or FontStyle.Underline
                        End If
                        If FU = 1 Then
                            temp2_style = temp2_style Or FontStyle.Strikeout
                        End If

                        temp2_unit = FC
                        ' Under a culture that uses a period as its decimal separator, a size
                        ' field of "10.5" gives 10.5, because the conversion to Single keeps
                        ' fractions, unlike the CInt columns.
                        T77.Font = New Font(temp2_font, FY, temp2_style, temp2_unit, FP, FJ)
                    End If
                End If
            Catch ex As Exception

            End Try
            If IsDBNull(rs("Q78")) Then
                T78.Text = ""
            Else
                T78.Text = rs("Q78")
            End If
            If IsDBNull(rs("Q79")) Then
                T79.Text = ""
            Else
                T79.Text = rs("Q79")
            End If
            If IsDBNull(rs("Q80")) Then
                T80.Text = ""
            Else
                T80.Text = rs("Q80")
            End If
            If IsDBNull(rs("Q81")) Then
                T81.Text = ""
            Else
                T81.Text = rs("Q81")
            End If
            If IsDBNull(rs("Q100")) Then
                T100.Text = ""
            Else
                T100.Text = rs("Q100")
            End If
            If IsDBNull(rs("Q101")) Then
                T101.Text = ""
            Else
                T101.Text = rs("Q101")
            End If
            ' Q102 defaults to 200 under the same NULL-or-empty rule and CInt conversion as Q15.
            If IsDBNull(rs("Q102")) Then
                ' 200 is the fallback for T102 for both NULL and an empty string, so those load
                ' exactly like a stored "200".
                T102.Value = 200
            Else
                If rs("Q102") = "" Then T102.Value = 200 Else T102.Value = CInt(rs("Q102"))
            End If
            If IsDBNull(rs("Q82")) Then
                T82.Checked = False
            Else
                If rs("Q82") = "0" Then T82.Checked = True Else T82.Checked = False
            End If
            ' Q83 uses the ten-field font format of Q21, but its default is 宋体 20 point bold black
            ' rather than 42 point.
            Try
                ' Only the size of this column's default differs from the other font columns. The
                ' parsing path below is the same, so a stored value can give T83 any size.
                If IsDBNull(rs("Q83")) Then
                    T83.ForeColor = System.Drawing.Color.Black
                    T83.Font = New System.Drawing.Font("宋体", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte), False)
                Else
                    If rs("Q83") = "" Then
                        T83.ForeColor = System.Drawing.Color.Black
                        T83.Font = New System.Drawing.Font("宋体", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte), False)
                    Else
                        Dim RSS() As Object
                        Dim FN, Fs, FY, FC, FJ, FH, FP, FB, FI, FU, color1 As String
                        Dim temp1 As Color
                        Dim temp2_font As FontFamily
                        Dim temp2_unit As System.Drawing.GraphicsUnit
                        Dim temp2_style As System.Drawing.FontStyle
                        ' For example, "#0000FF,宋体,20,3,134,False,0,1,0,0" gives T83 blue 宋体 20
                        ' point italic, which differs from the default only in colour and style.
                        RSS = Split(rs("Q83"), ",")
                        FN = RSS(0) : Fs = RSS(1) : FY = RSS(2) : FC = RSS(3) : FP = RSS(4) : FJ = RSS(5) : FB = RSS(6)
                        FI = RSS(7) : FH = RSS(8) : FU = RSS(9)
                        color1 = FN
                        temp1 = System.Drawing.ColorTranslator.FromHtml(color1)
                        T83.ForeColor = temp1
                        temp2_font = New FontFamily(Fs)
                        temp2_style = FontStyle.Regular
                        If FB = 1 Then
                            temp2_style = temp2_style Or FontStyle.Bold
                        End If
                        If FI = 1 Then
                            temp2_style = temp2_style Or FontStyle.Italic
                        End If
                        If FH = 1 Then
                            temp2_style = temp2_style Or FontStyle.Underline
                        End If
                        If FU = 1 Then
                            temp2_style = temp2_style Or FontStyle.Strikeout
                        End If

                        temp2_unit = FC
                        T83.Font = New Font(temp2_font, FY, temp2_style, temp2_unit, FP, FJ)
                    End If
                End If
            Catch ex As Exception

            End Try
            If IsDBNull(rs("Q86")) Then
                T86.Text = ""
            Else
                T86.Text = rs("Q86")
            End If
            If IsDBNull(rs("Q87")) Then
                T87.Text = ""
            Else
                T87.Text = rs("Q87")
            End If
            '团体
            If IsDBNull(rs("Q46")) Then
                T46.Checked = False
            Else
                If rs("Q46") = "0" Then T46.Checked = True Else T46.Checked = False
            End If
            If IsDBNull(rs("Q47")) Then
                T47.Text = ""
            Else
                T47.Text = rs("Q47")
            End If
            If IsDBNull(rs("Q48")) Then
                T48.Text = ""
            Else
                T48.Text = rs("Q48")
            End If
            If IsDBNull(rs("Q49")) Then
                T49.Text = ""
            Else
                T49.Text = rs("Q49")
            End If
            If IsDBNull(rs("Q98")) Then
                T98.Text = ""
            Else
                T98.Text = rs("Q98")
            End If
            If IsDBNull(rs("Q45")) Then
                T45.Text = ""
            Else
                T45.Text = rs("Q45")
            End If
            ' Q32 uses the Q21 font format and default. A parsing failure leaves T32 unchanged.
            Try
                If IsDBNull(rs("Q32")) Then
                    T32.ForeColor = System.Drawing.Color.Black
                    T32.Font = New System.Drawing.Font("宋体", 42!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte), False)
                Else
                    If rs("Q32") = "" Then
                        T32.ForeColor = System.Drawing.Color.Black
                        T32.Font = New System.Drawing.Font("宋体", 42!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte), False)
                    Else
                        Dim RSS() As Object
                        Dim FN, Fs, FY, FC, FJ, FH, FP, FB, FI, FU, color1 As String
                        Dim temp1 As Color
                        Dim temp2_font As FontFamily
                        Dim temp2_unit As System.Drawing.GraphicsUnit
                        Dim temp2_style As System.Drawing.FontStyle
                        ' Empty fields between commas still count.
                        ' "#000000,,42,3,134,False,1,0,0,0" has ten parts but an empty family
                        ' name, and New FontFamily then throws after the colour is applied.
                        RSS = Split(rs("Q32"), ",")
                        FN = RSS(0) : Fs = RSS(1) : FY = RSS(2) : FC = RSS(3) : FP = RSS(4) : FJ = RSS(5) : FB = RSS(6)
                        FI = RSS(7) : FH = RSS(8) : FU = RSS(9)
                        color1 = FN
                        temp1 = System.Drawing.ColorTranslator.FromHtml(color1)
                        T32.ForeColor = temp1
                        temp2_font = New FontFamily(Fs)
                        temp2_style = FontStyle.Regular
                        If FB = 1 Then
                            temp2_style = temp2_style Or FontStyle.Bold
                        End If
                        If FI = 1 Then
                            temp2_style = temp2_style Or FontStyle.Italic
                        End If
                        If FH = 1 Then
                            temp2_style = temp2_style Or FontStyle.Underline
                        End If
                        If FU = 1 Then
                            temp2_style = temp2_style Or FontStyle.Strikeout
                        End If

                        temp2_unit = FC
                        T32.Font = New Font(temp2_font, FY, temp2_style, temp2_unit, FP, FJ)
                    End If
                End If
            Catch ex As Exception

            End Try
            If IsDBNull(rs("Q33")) Then
                T33.Text = ""
            Else
                T33.Text = rs("Q33")
            End If
            ' Q27 is read here, after Q33, rather than beside Q26 and Q28. Only the failure rule
            ' for thrown conversions makes this placement matter.
            If IsDBNull(rs("Q27")) Then
                T27.Text = ""
            Else
                T27.Text = rs("Q27")
            End If
            If IsDBNull(rs("Q50")) Then
                T50.Text = ""
            Else
                T50.Text = rs("Q50")
            End If
            ' Q51 uses the Q21 font format and default. A parsing failure leaves T51 unchanged.
            Try
                If IsDBNull(rs("Q51")) Then
                    T51.ForeColor = System.Drawing.Color.Black
                    T51.Font = New System.Drawing.Font("宋体", 42!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte), False)
                Else
                    If rs("Q51") = "" Then
                        T51.ForeColor = System.Drawing.Color.Black
                        T51.Font = New System.Drawing.Font("宋体", 42!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte), False)
                    Else
                        Dim RSS() As Object
                        Dim FN, Fs, FY, FC, FJ, FH, FP, FB, FI, FU, color1 As String
                        Dim temp1 As Color
                        Dim temp2_font As FontFamily
                        Dim temp2_unit As System.Drawing.GraphicsUnit
                        Dim temp2_style As System.Drawing.FontStyle
                        ' A flag field with leading spaces, such as " 1", still converts to the
                        ' number 1, so it sets its style bit.
                        RSS = Split(rs("Q51"), ",")
                        FN = RSS(0) : Fs = RSS(1) : FY = RSS(2) : FC = RSS(3) : FP = RSS(4) : FJ = RSS(5) : FB = RSS(6)
                        FI = RSS(7) : FH = RSS(8) : FU = RSS(9)
                        color1 = FN
                        temp1 = System.Drawing.ColorTranslator.FromHtml(color1)
                        T51.ForeColor = temp1
                        temp2_font = New FontFamily(Fs)
                        temp2_style = FontStyle.Regular
                        If FB = 1 Then
                            temp2_style = temp2_style Or FontStyle.Bold
                        End If
                        If FI = 1 Then
                            temp2_style = temp2_style Or FontStyle.Italic
                        End If
                        If FH = 1 Then
                            temp2_style = temp2_style Or FontStyle.Underline
                        End If
                        If FU = 1 Then
                            temp2_style = temp2_style Or FontStyle.Strikeout
                        End If

                        temp2_unit = FC
                        T51.Font = New Font(temp2_font, FY, temp2_style, temp2_unit, FP, FJ)
                    End If
                End If
            Catch ex As Exception

            End Try
            If IsDBNull(rs("Q70")) Then
                T70.Text = ""
            Else
                T70.Text = rs("Q70")
            End If
            If IsDBNull(rs("Q71")) Then
                T71.Text = ""
            Else
                T71.Text = rs("Q71")
            End If
            If IsDBNull(rs("Q67")) Then
                T67.Text = ""
            Else
                T67.Text = rs("Q67")
            End If
            ' Q72 uses the Q21 font format and default. A parsing failure leaves T72 unchanged.
            Try
                If IsDBNull(rs("Q72")) Then
                    T72.ForeColor = System.Drawing.Color.Black
                    T72.Font = New System.Drawing.Font("宋体", 42!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte), False)
                Else
                    If rs("Q72") = "" Then
                        T72.ForeColor = System.Drawing.Color.Black
                        T72.Font = New System.Drawing.Font("宋体", 42!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte), False)
                    Else
                        Dim RSS() As Object
                        Dim FN, Fs, FY, FC, FJ, FH, FP, FB, FI, FU, color1 As String
                        Dim temp1 As Color
                        Dim temp2_font As FontFamily
                        Dim temp2_unit As System.Drawing.GraphicsUnit
                        Dim temp2_style As System.Drawing.FontStyle
                        ' Flag fields of "1,1,1,1" turn on bold, italic, underline and strikeout
                        ' together, so all four style bits are set.
                        RSS = Split(rs("Q72"), ",")
                        FN = RSS(0) : Fs = RSS(1) : FY = RSS(2) : FC = RSS(3) : FP = RSS(4) : FJ = RSS(5) : FB = RSS(6)
                        FI = RSS(7) : FH = RSS(8) : FU = RSS(9)
                        color1 = FN
                        temp1 = System.Drawing.ColorTranslator.FromHtml(color1)
                        T72.ForeColor = temp1
                        temp2_font = New FontFamily(Fs)
                        temp2_style = FontStyle.Regular
                        If FB = 1 Then
                            temp2_style = temp2_style Or FontStyle.Bold
                        End If
                        If FI = 1 Then
                            temp2_style = temp2_style Or FontStyle.Italic
                        End If
                        If FH = 1 Then
                            temp2_style = temp2_style Or FontStyle.Underline
                        End If
                        If FU = 1 Then
                            temp2_style = temp2_style Or FontStyle.Strikeout
                        End If

                        temp2_unit = FC
                        T72.Font = New Font(temp2_font, FY, temp2_style, temp2_unit, FP, FJ)
                    End If
                End If
            Catch ex As Exception

            End Try
            If IsDBNull(rs("Q68")) Then
                T68.Text = ""
            Else
                T68.Text = rs("Q68")
            End If
            If IsDBNull(rs("Q69")) Then
                T69.Text = ""
            Else
                T69.Text = rs("Q69")
            End If
            '等级
            If IsDBNull(rs("Q9")) Then
                T9.Text = ""
            Else
                T9.Text = rs("Q9")
            End If
            ' Q10 uses the Q21 font format and default. A parsing failure leaves T10 unchanged.
            Try
                If IsDBNull(rs("Q10")) Then
                    T10.ForeColor = System.Drawing.Color.Black
                    T10.Font = New System.Drawing.Font("宋体", 42!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte), False)
                Else
                    If rs("Q10") = "" Then
                        T10.ForeColor = System.Drawing.Color.Black
                        T10.Font = New System.Drawing.Font("宋体", 42!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte), False)
                    Else
                        Dim RSS() As Object
                        Dim FN, Fs, FY, FC, FJ, FH, FP, FB, FI, FU, color1 As String
                        Dim temp1 As Color
                        Dim temp2_font As FontFamily
                        Dim temp2_unit As System.Drawing.GraphicsUnit
                        Dim temp2_style As System.Drawing.FontStyle
                        ' A separate FontFamily is created for each control, so every font column
                        ' parses its own family name even when several use the same one.
                        RSS = Split(rs("Q10"), ",")
                        FN = RSS(0) : Fs = RSS(1) : FY = RSS(2) : FC = RSS(3) : FP = RSS(4) : FJ = RSS(5) : FB = RSS(6)
                        FI = RSS(7) : FH = RSS(8) : FU = RSS(9)
                        color1 = FN
                        temp1 = System.Drawing.ColorTranslator.FromHtml(color1)
                        T10.ForeColor = temp1
                        temp2_font = New FontFamily(Fs)
                        temp2_style = FontStyle.Regular
                        If FB = 1 Then
                            temp2_style = temp2_style Or FontStyle.Bold
                        End If
                        If FI = 1 Then
                            temp2_style = temp2_style Or FontStyle.Italic
                        End If
                        If FH = 1 Then
                            temp2_style = temp2_style Or FontStyle.Underline
                        End If
                        If FU = 1 Then
                            temp2_style = temp2_style Or FontStyle.Strikeout
                        End If

                        temp2_unit = FC
                        T10.Font = New Font(temp2_font, FY, temp2_style, temp2_unit, FP, FJ)
                    End If
                End If
            Catch ex As Exception

            End Try
            If IsDBNull(rs("Q11")) Then
                T11.Text = ""
            Else
                T11.Text = rs("Q11")
            End If
            If IsDBNull(rs("Q12")) Then
                T12.Text = ""
            Else
                T12.Text = rs("Q12")
            End If
            If IsDBNull(rs("Q93")) Then
                T93.Checked = False
            Else
                If rs("Q93") = "0" Then T93.Checked = True Else T93.Checked = False
            End If
            If IsDBNull(rs("Q94")) Then
                T94.Checked = False
            Else
                If rs("Q94") = "0" Then T94.Checked = True Else T94.Checked = False
            End If
            If IsDBNull(rs("Q63")) Then
                T63.Checked = False
            Else
                If rs("Q63") = "0" Then T63.Checked = True Else T63.Checked = False
            End If
            ' Q64 uses the Q21 font format and default. A parsing failure leaves T64 unchanged.
            Try
                If IsDBNull(rs("Q64")) Then
                    T64.ForeColor = System.Drawing.Color.Black
                    T64.Font = New System.Drawing.Font("宋体", 42!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte), False)
                Else
                    If rs("Q64") = "" Then
                        T64.ForeColor = System.Drawing.Color.Black
                        T64.Font = New System.Drawing.Font("宋体", 42!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte), False)
                    Else
                        Dim RSS() As Object
                        Dim FN, Fs, FY, FC, FJ, FH, FP, FB, FI, FU, color1 As String
                        Dim temp1 As Color
                        Dim temp2_font As FontFamily
                        Dim temp2_unit As System.Drawing.GraphicsUnit
                        Dim temp2_style As System.Drawing.FontStyle
                        RSS = Split(rs("Q64"), ",")
                        FN = RSS(0) : Fs = RSS(1) : FY = RSS(2) : FC = RSS(3) : FP = RSS(4) : FJ = RSS(5) : FB = RSS(6)
                        FI = RSS(7) : FH = RSS(8) : FU = RSS(9)
                        color1 = FN
                        temp1 = System.Drawing.ColorTranslator.FromHtml(color1)
                        T64.ForeColor = temp1
                        temp2_font = New FontFamily(Fs)
                        ' temp2_style is reset to Regular inside this block, so no style bit from
                        ' an earlier font column can reach T64.
                        temp2_style = FontStyle.Regular
                        If FB = 1 Then
                            temp2_style = temp2_style Or FontStyle.Bold
                        End If
                        If FI = 1 Then
                            temp2_style = temp2_style Or FontStyle.Italic
                        End If
                        If FH = 1 Then
                            temp2_style = temp2_style Or FontStyle.Underline
                        End If
                        If FU = 1 Then
                            temp2_style = temp2_style Or FontStyle.Strikeout
                        End If

                        temp2_unit = FC
                        T64.Font = New Font(temp2_font, FY, temp2_style, temp2_unit, FP, FJ)
                    End If
                End If
            Catch ex As Exception

            End Try
            If IsDBNull(rs("Q65")) Then
                T65.Text = ""
            Else
                T65.Text = rs("Q65")
            End If
            If IsDBNull(rs("Q66")) Then
                T66.Text = ""
            Else
                T66.Text = rs("Q66")
            End If
            If IsDBNull(rs("Q53")) Then
                T53.Text = ""
            Else
                T53.Text = rs("Q53")
            End If
            If IsDBNull(rs("Q54")) Then
                T54.Text = ""
            Else
                T54.Text = rs("Q54")
            End If
            If IsDBNull(rs("Q55")) Then
                T55.Text = ""
            Else
                T55.Text = rs("Q55")
            End If
            If IsDBNull(rs("Q56")) Then
                T56.Text = ""
            Else
                T56.Text = rs("Q56")
            End If
            ' Q52 defaults to 600 under the same NULL-or-empty rule and CInt conversion as Q15.
            If IsDBNull(rs("Q52")) Then
                ' 600 is the largest of the fixed numeric fallbacks here, the others being 0, 180
                ' and 200. The control must allow it, or even the NULL case throws.
                T52.Value = 600
            Else
                If rs("Q52") = "" Then T52.Value = 600 Else T52.Value = CInt(rs("Q52"))
            End If
            ' Q91 holds the draw progress. NULL, empty and "-1" all mean not started, and "-2"
            ' means finished. Any other value is an index into ListBox1.Items, with Q90 as the
            ' period and Q92 as the count drawn so far. JXEdit is False only in that last case,
            ' while a draw is in progress.
            If IsDBNull(rs("Q91")) Then
                LZhuangTai.Text = "抽奖尚未开始。"
                ' When no qnbase row is found, this block never runs, so JXEdit keeps whatever
                ' value it had before the form loaded.
                JXEdit = True
            Else
                ' The empty, "-1" and "-2" tests compare text when the column holds text. A value
                ' such as "-1.0" is then not taken as not started and goes on to be used as a list
                ' index.
                If rs("Q91") = "" Then
                    LZhuangTai.Text = "抽奖尚未开始。"
                    JXEdit = True
                ElseIf rs("Q91") = "-1" Then '抽奖进程状态为空
                    LZhuangTai.Text = "抽奖尚未开始。"
                    JXEdit = True
                ElseIf rs("Q91") = "-2" Then '抽奖结束
                    ' Q90 is concatenated without a NULL check. VB's & operator treats DBNull as
                    ' an empty string, so a NULL Q90 gives text that starts with "[]".
                    LZhuangTai.Text = "[" & rs("Q90") & "]抽奖活动已结束。"
                    JXEdit = True
                Else
                    ' Q91 must be a valid index into ListBox1.Items. An out-of-range or
                    ' non-numeric value throws here, outside any Try, and that ends the load. For
                    ' example, Q90 "3", Q91 "1" and Q92 "5" show "[3]期抽奖正在进行，【" followed by the
                    ' second list item and "】已经抽取5名。".
                    LZhuangTai.Text = "[" & rs("Q90") & "]期抽奖正在进行，【" & ListBox1.Items(rs("Q91")) & "】已经抽取" & rs("Q92") & "名。"
                    ' JXEdit is set only after the status text is built. If the index lookup
                    ' throws, JXEdit keeps its previous value.
                    JXEdit = False
                End If
            End If

            ' Q103 uses the Q21 font format and default. A parsing failure leaves T103 unchanged.
            Try
                If IsDBNull(rs("Q103")) Then
                    T103.ForeColor = System.Drawing.Color.Black
                    T103.Font = New System.Drawing.Font("宋体", 42!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte), False)
                Else
                    If rs("Q103") = "" Then
                        T103.ForeColor = System.Drawing.Color.Black
                        T103.Font = New System.Drawing.Font("宋体", 42!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte), False)
                    Else
                        Dim RSS() As Object
                        Dim FN, Fs, FY, FC, FJ, FH, FP, FB, FI, FU, color1 As String
                        Dim temp1 As Color
                        Dim temp2_font As FontFamily
                        Dim temp2_unit As System.Drawing.GraphicsUnit
                        Dim temp2_style As System.Drawing.FontStyle
                        ' Split works on the whole stored text, so a colour written with commas,
                        ' such as an RGB triple, would spread over three fields and push the
                        ' family name into the size position.
                        RSS = Split(rs("Q103"), ",")
                        FN = RSS(0) : Fs = RSS(1) : FY = RSS(2) : FC = RSS(3) : FP = RSS(4) : FJ = RSS(5) : FB = RSS(6)
                        FI = RSS(7) : FH = RSS(8) : FU = RSS(9)
                        color1 = FN
                        temp1 = System.Drawing.ColorTranslator.FromHtml(color1)
                        T103.ForeColor = temp1
                        temp2_font = New FontFamily(Fs)
                        temp2_style = FontStyle.Regular
                        If FB = 1 Then
                            temp2_style = temp2_style Or FontStyle.Bold
                        End If
                        If FI = 1 Then
                            temp2_style = temp2_style Or FontStyle.Italic
                        End If
                        If FH = 1 Then
                            temp2_style = temp2_style Or FontStyle.Underline
                        End If
                        If FU = 1 Then
                            temp2_style = temp2_style Or FontStyle.Strikeout
                        End If

                        temp2_unit = FC
                        T103.Font = New Font(temp2_font, FY, temp2_style, temp2_unit, FP, FJ)
                    End If
                End If
            Catch ex As Exception

            End Try
            If IsDBNull(rs("Q105")) Then
                T105.Checked = False
            Else
                If rs("Q105") = "0" Then T105.Checked = True Else T105.Checked = False
            End If
            '文字
            If IsDBNull(rs("Q106")) Then
                T106.Text = ""
            Else
                T106.Text = rs("Q106")
            End If
            If IsDBNull(rs("Q107")) Then
                T107.Text = ""
            Else
                T107.Text = rs("Q107")
            End If
            If IsDBNull(rs("Q108")) Then
                T108.Text = ""
            Else
                T108.Text = rs("Q108")
            End If
            If IsDBNull(rs("Q109")) Then
                T109.Text = ""
            Else
                T109.Text = rs("Q109")
            End If
            ' Q110 uses the Q21 font format and default. A parsing failure leaves T110 unchanged.
            Try
                If IsDBNull(rs("Q110")) Then
                    T110.ForeColor = System.Drawing.Color.Black
                    T110.Font = New System.Drawing.Font("宋体", 42!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte), False)
                Else
                    If rs("Q110") = "" Then
                        T110.ForeColor = System.Drawing.Color.Black
                        T110.Font = New System.Drawing.Font("宋体", 42!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte), False)
                    Else
                        Dim RSS() As Object
                        Dim FN, Fs, FY, FC, FJ, FH, FP, FB, FI, FU, color1 As String
                        Dim temp1 As Color
                        Dim temp2_font As FontFamily
                        Dim temp2_unit As System.Drawing.GraphicsUnit
                        Dim temp2_style As System.Drawing.FontStyle
                        RSS = Split(rs("Q110"), ",")
                        FN = RSS(0) : Fs = RSS(1) : FY = RSS(2) : FC = RSS(3) : FP = RSS(4) : FJ = RSS(5) : FB = RSS(6)
                        FI = RSS(7) : FH = RSS(8) : FU = RSS(9)
                        color1 = FN
                        temp1 = System.Drawing.ColorTranslator.FromHtml(color1)
                        T110.ForeColor = temp1
                        temp2_font = New FontFamily(Fs)
                        temp2_style = FontStyle.Regular
                        If FB = 1 Then
                            temp2_style = temp2_style Or FontStyle.Bold
                        End If
                        If FI = 1 Then
                            temp2_style = temp2_style Or FontStyle.Italic
                        End If
                        If FH = 1 Then
                            temp2_style = temp2_style Or FontStyle.Underline
                        End If
                        If FU = 1 Then
                            temp2_style = temp2_style Or FontStyle.Strikeout
                        End If

                        ' A unit field of "2" means GraphicsUnit.Pixel, so the same size number
                        ' draws at a different apparent size than with "3" (Point), depending on
                        ' screen resolution.
                        temp2_unit = FC
                        T110.Font = New Font(temp2_font, FY, temp2_style, temp2_unit, FP, FJ)
                    End If
                End If
            Catch ex As Exception

            End Try
            If IsDBNull(rs("Q111")) Then
                T111.Text = ""
            Else
                T111.Text = rs("Q111")
            End If
            If IsDBNull(rs("Q112")) Then
                T112.Text = ""
            Else
                T112.Text = rs("Q112")
            End If
            If IsDBNull(rs("Q113")) Then
                T113.Text = ""
            Else
                T113.Text = rs("Q113")
            End If
            ' Q114 uses the Q21 font format and default. A parsing failure leaves T114 unchanged.
            Try
                If IsDBNull(rs("Q114")) Then
                    T114.ForeColor = System.Drawing.Color.Black
                    T114.Font = New System.Drawing.Font("宋体", 42!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte), False)
                Else
                    If rs("Q114") = "" Then
                        T114.ForeColor = System.Drawing.Color.Black
                        T114.Font = New System.Drawing.Font("宋体", 42!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte), False)
                    Else
                        Dim RSS() As Object
                        Dim FN, Fs, FY, FC, FJ, FH, FP, FB, FI, FU, color1 As String
                        Dim temp1 As Color
                        Dim temp2_font As FontFamily
                        Dim temp2_unit As System.Drawing.GraphicsUnit
                        Dim temp2_style As System.Drawing.FontStyle
                        RSS = Split(rs("Q114"), ",")
                        FN = RSS(0) : Fs = RSS(1) : FY = RSS(2) : FC = RSS(3) : FP = RSS(4) : FJ = RSS(5) : FB = RSS(6)
                        FI = RSS(7) : FH = RSS(8) : FU = RSS(9)
                        color1 = FN
                        temp1 = System.Drawing.ColorTranslator.FromHtml(color1)
                        T114.ForeColor = temp1
                        temp2_font = New FontFamily(Fs)
                        temp2_style = FontStyle.Regular
                        If FB = 1 Then
                            temp2_style = temp2_style Or FontStyle.Bold
                        End If
                        If FI = 1 Then
                            temp2_style = temp2_style Or FontStyle.Italic
                        End If
                        If FH = 1 Then
                            temp2_style = temp2_style Or FontStyle.Underline
                        End If
                        If FU = 1 Then
                            temp2_style = temp2_style Or FontStyle.Strikeout
                        End If

                        temp2_unit = FC
                        ' Q114 is the last font column read. After it come only text and checkbox
                        ' columns, with no further CInt conversions.
                        T114.Font = New Font(temp2_font, FY, temp2_style, temp2_unit, FP, FJ)
                    End If
                End If
            Catch ex As Exception

            End Try
            If IsDBNull(rs("Q115")) Then
                T115.Text = ""
            Else
                T115.Text = rs("Q115")
            End If
            If IsDBNull(rs("Q116")) Then
                T116.Text = ""
            Else
                T116.Text = rs("Q116")
            End If
            If IsDBNull(rs("Q117")) Then
                T117.Checked = False
            Else
                If rs("Q117") = "0" Then T117.Checked = True Else T117.Checked = False
            End If
            ' Q118 is the last column read. Once it is handled, the row has been fully applied and
            ' only the reader and the connection remain to be closed.
            If IsDBNull(rs("Q118")) Then
                T118.Checked = False
            Else
                If rs("Q118") = "0" Then T118.Checked = True Else T118.Checked = False
            End If
        End If

        ' This line is reached only when nothing above threw. The reader is closed before the
        ' connection it reads from.
        rs.Close() : myconn.Close() : myconn = Nothing
    End Sub
End Class
