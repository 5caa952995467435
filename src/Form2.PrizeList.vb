' Keeps the rows of the jiangxiang table in an Access database in step with ListBox1 and with the
' TJ controls on the form. ShowJX fills ListBox1 from column Q1 in Q8 order, rewrites Q8 to match
' each list position, and fills JiangXiangArr with each row's Q0. After that, index i of ListBox1
' and of JiangXiangArr refer to the same row. The move, add and delete handlers change rows, then
' either swap entries in both places or call ShowJX again. SetJX then loads the selected row into
' the TJ controls and sets JiangXiangID, which TJ12_CheckedChanged uses to choose the row it
' updates.
Imports System.Data.OleDb
Partial Public Class Form2
#Region "奖项管理"

    ''' <summary>
    ''' Moves the selected entry one place up, both in ListBox1 and in the database order column Q8,
    ''' keeping JiangXiangArr parallel to the list.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUp.Click
        Dim itm As Object = ListBox1.SelectedItem
        If itm IsNot Nothing Then
            Dim tmp As Integer
            Dim selId As Integer = ListBox1.SelectedIndex
            ' Index 0 is already at the top, so nothing moves; QingChuJiang still runs.
            If (selId > 0) Then
                ListBox1.Items.RemoveAt(selId)
                ListBox1.Items.Insert(selId - 1, itm)
                ListBox1.SelectedIndex = selId - 1
                ' Swaps the two Q0 ids through an Integer. For example, with JiangXiangArr
                ' {"5","9","7"} and index 2 selected, the array becomes {"5","7","9"}.
                tmp = JiangXiangArr(selId)
                JiangXiangArr(selId) = JiangXiangArr(selId - 1)
                JiangXiangArr(selId - 1) = CStr(tmp)
                ' Writes the new positions of both swapped rows. Continuing the example, row 9
                ' gets Q8=2 and row 7 gets Q8=1, so the next ShowJX sorts them the same way.
                JiangXiangSX(JiangXiangArr(selId), selId)
                JiangXiangSX(JiangXiangArr((selId - 1)), (selId - 1))
            End If
        End If
        QingChuJiang()
    End Sub

    ''' <summary>
    ''' Mirror of btnUp_Click: moves the selected entry one place down in the list, in JiangXiangArr
    ''' and in Q8.
    ''' </summary>
    Private Sub btnDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDown.Click
        Dim itm As Object = ListBox1.SelectedItem
        If itm IsNot Nothing Then
            Dim tmp As Integer
            Dim selId As Integer = ListBox1.SelectedIndex
            ' Stops at the last item. JiangXiangArr has one element more than the list (from the
            ' trailing separator in ShowJX), so selId + 1 is also a valid array index here.
            If (selId < ListBox1.Items.Count - 1) Then
                ListBox1.Items.RemoveAt(selId)
                ListBox1.Items.Insert(selId + 1, itm)
                ListBox1.SelectedIndex = selId + 1
                tmp = JiangXiangArr(selId)
                JiangXiangArr(selId) = JiangXiangArr(selId + 1)
                JiangXiangArr(selId + 1) = CStr(tmp)
                JiangXiangSX(JiangXiangArr(selId), selId)
                JiangXiangSX(JiangXiangArr((selId + 1)), (selId + 1))
            End If
        End If
        QingChuJiang()
    End Sub
    ''' <summary>
    ''' Stores position SXid in column q8 of the row whose q0 equals id. It uses its own connection,
    ''' so ShowJX can call it for each row while its reader is still open.
    ''' </summary>
    Public Sub JiangXiangSX(ByVal id As Integer, ByVal SXid As Integer)
        Dim mycn As New OleDbConnection
        mycn.ConnectionString = DB_CnStr()
        mycn.Open()
        Dim mycmd As OleDbCommand
        Dim mycmdstr As String
        mycmdstr = "update jiangxiang set [q8]=" & SXid & " where [q0]=" & id & ""
        mycmd = New OleDbCommand(mycmdstr, mycn)
        mycmd.ExecuteNonQuery()
        mycn.Close()
        mycn = Nothing
    End Sub

    ''' <summary>
    ''' Rebuilds ListBox1 and JiangXiangArr from the table and renumbers Q8 as 0, 1, 2… in list
    ''' order. This removes gaps and ties left by deletions and inserts.
    ''' </summary>
    Public Sub ShowJX()
        ListBox1.Items.Clear()
        Dim mycn As New OleDbConnection
        mycn.ConnectionString = DB_CnStr()
        mycn.Open()
        ' Rows with equal Q8 come out with the higher Q0 first. For example, Q8/Q0 pairs 0/5, 2/7,
        ' 2/9 are read as 5, 9, 7 and get Q8 0, 1, 2.
        Dim mycmd As New OleDbCommand("select * from jiangxiang order by Q8 asc,Q0 desc", mycn)
        Dim i As Integer
        Dim tempstr As String
        Dim myreader As OleDbDataReader = mycmd.ExecuteReader()
        tempstr = ""
        ' i starts at 0 as an Integer default, so list index, array index and new Q8 value are the
        ' same number for each row.
        While myreader.Read()
            ListBox1.Items.Insert(i, myreader("Q1"))
            tempstr = tempstr & myreader("Q0") & "_"
            JiangXiangSX(CInt(myreader("Q0")), i)
            i = i + 1
        End While
        myreader.Close()
        mycn.Close()
        mycn = Nothing
        ' "5_9_7_" splits into {"5","9","7",""}. The separator after the last id adds one element
        ' beyond the list count.
        JiangXiangArr = Split(tempstr, "_")
    End Sub

    ''' <summary>
    ''' Loads every column of the selected row into its TJ control. Any exception ends the load
    ''' through the outer Catch; controls not yet reached keep showing the previous row's values.
    ''' </summary>
    Public Sub SetJX()
        Try
            Dim mycn As OleDbConnection
            Dim mycmd As OleDbCommand
            Dim sqlstr As String
            Dim tempid As Integer
            If IsDBNull(ListBox1.SelectedIndex) Then
                tempid = 1
                JiangXiangListID = 1
            Else
                ' Looks up the row's Q0 by list position. This depends on ShowJX and the move
                ' handlers keeping JiangXiangArr parallel to ListBox1. With no selection the index
                ' is -1, and the outer Catch ends the method.
                tempid = JiangXiangArr(ListBox1.SelectedIndex)
                JiangXiangListID = ListBox1.SelectedIndex
            End If
            mycn = New OleDbConnection
            mycn.ConnectionString = DB_CnStr()
            mycn.Open()
            mycmd = New OleDbCommand("select * from jiangxiang where [q0]=" & tempid & " order by Q8 asc,Q0 desc", mycn)
            Dim myreader As OleDbDataReader = mycmd.ExecuteReader()
            sqlstr = ""
            If myreader.Read() Then
                TJ0.Text = myreader("Q0")
                ' JiangXiangID is set before any checkbox is set. Changing TJ12.Checked raises
                ' TJ12_CheckedChanged, which writes to the row q0 = JiangXiangID, so that write
                ' lands on the row just loaded.
                JiangXiangID = myreader("Q0")
                If IsDBNull(myreader("Q1")) Then
                    TJ1.Text = ""
                Else
                    TJ1.Text = myreader("Q1")
                End If
                ' A stored "0" shows as checked; NULL or any other value shows unchecked. TJ24,
                ' TJ36 and TJ42 follow the same rule.
                If IsDBNull(myreader("Q12")) Then
                    TJ12.Checked = False
                ElseIf myreader("Q12") = "0" Then
                    TJ12.Checked = True
                Else
                    TJ12.Checked = False
                End If
                ' An own Try means a bad style string only skips this control's styling; loading
                ' continues with the next field.
                Try
                    ' NULL or empty falls back to black text and a 42-point bold font.
                    If IsDBNull(myreader("Q13")) Then
                        TJ13.ForeColor = Color.Black
                        TJ13.Font = New Font("宋体", 42, FontStyle.Bold, GraphicsUnit.Point, 134, False)
                    ElseIf myreader("Q13") = "" Then
                        TJ13.ForeColor = Color.Black
                        TJ13.Font = New Font("宋体", 42, FontStyle.Bold, GraphicsUnit.Point, 134, False)
                    Else
                        ' Expects ten comma-separated fields: HTML colour, family name, size,
                        ' GraphicsUnit value, gdiCharSet, gdiVerticalFont, then bold, italic,
                        ' underline and strikeout flags. With fewer than ten fields, arr(9) throws
                        ' before anything is applied.
                        Dim arr() As Object = Split(myreader("Q13"), ",")
                        Dim brushColor As Color
                        Dim brushFontUnit As GraphicsUnit
                        Dim brushFontStyle As FontStyle

                        Dim tempCol As String = arr(0)
                        Dim tempFN As String = arr(1)
                        Dim tempFSz As String = arr(2)
                        Dim tempFU As String = arr(3)
                        Dim tempFB As String = arr(4)
                        Dim tempFBol As String = arr(5)
                        Dim tempFSylB As String = arr(6)
                        Dim tempFSylI As String = arr(7)
                        Dim tempFSylU As String = arr(8)
                        Dim tempFSylK As String = arr(9)
                        ' ForeColor is applied before FontFamily is built. An unknown family name
                        ' therefore changes the colour but keeps the old font.
                        brushColor = ColorTranslator.FromHtml(tempCol)
                        TJ13.ForeColor = brushColor
                        Dim myfontfamily As New FontFamily(tempFN)
                        brushFontStyle = FontStyle.Regular
                        ' Each flag equal to 1 adds its style. For example, flags "1,0,1,0" give
                        ' Bold Or Underline.
                        If tempFSylB = 1 Then
                            brushFontStyle = brushFontStyle Or FontStyle.Bold
                        End If
                        If tempFSylI = 1 Then
                            brushFontStyle = brushFontStyle Or FontStyle.Italic
                        End If
                        If tempFSylU = 1 Then
                            brushFontStyle = brushFontStyle Or FontStyle.Underline
                        End If
                        If tempFSylK = 1 Then
                            brushFontStyle = brushFontStyle Or FontStyle.Strikeout
                        End If
                        brushFontUnit = tempFU
                        ' Size, unit, charset and vertical flag are converted implicitly from the
                        ' split strings.
                        TJ13.Font = New Font(myfontfamily, tempFSz, brushFontStyle, brushFontUnit, tempFB, tempFBol)
                    End If
                Catch ex As Exception
                End Try

                If IsDBNull(myreader("Q14")) Then
                    TJ14.Text = ""
                Else
                    TJ14.Text = myreader("Q14")
                End If
                If IsDBNull(myreader("Q15")) Then
                    TJ15.Text = ""
                Else
                    TJ15.Text = myreader("Q15")
                End If
                If IsDBNull(myreader("Q16")) Then
                    TJ16.Text = ""
                Else
                    TJ16.Text = myreader("Q16")
                End If
                If IsDBNull(myreader("Q17")) Then
                    TJ17.Text = ""
                Else
                    TJ17.Text = myreader("Q17")
                End If

                ' NULL or empty gives 0; otherwise the text goes through CInt. A non-numeric
                ' value, or one the control rejects, ends the whole load through the outer Catch.
                If IsDBNull(myreader("Q18")) Then
                    TJ18.Value = 0
                ElseIf myreader("Q18") = "" Then
                    TJ18.Value = 0
                Else
                    TJ18.Value = CInt(myreader("Q18"))
                End If
                If IsDBNull(myreader("Q19")) Then
                    TJ19.Value = 0
                ElseIf myreader("Q19") = "" Then
                    TJ19.Value = 0
                Else
                    TJ19.Value = CInt(myreader("Q19"))
                End If
                If IsDBNull(myreader("Q20")) Then
                    TJ20.Value = 0
                ElseIf myreader("Q20") = "" Then
                    TJ20.Value = 0
                Else
                    TJ20.Value = CInt(myreader("Q20"))
                End If
                ' Same ten-field style format and defaults as Q13, applied to TJ21.
                Try
                    If IsDBNull(myreader("Q21")) Then
                        TJ21.ForeColor = Color.Black
                        TJ21.Font = New Font("宋体", 42, FontStyle.Bold, GraphicsUnit.Point, 134, False)
                    ElseIf myreader("Q21") = "" Then
                        TJ21.ForeColor = Color.Black
                        TJ21.Font = New Font("宋体", 42, FontStyle.Bold, GraphicsUnit.Point, 134, False)
                    Else
                        Dim arr() As Object = Split(myreader("Q21"), ",")
                        Dim brushColor As Color
                        Dim brushFontUnit As GraphicsUnit
                        Dim brushFontStyle As FontStyle

                        Dim tempCol As String = arr(0)
                        Dim tempFN As String = arr(1)
                        Dim tempFSz As String = arr(2)
                        Dim tempFU As String = arr(3)
                        Dim tempFB As String = arr(4)
                        Dim tempFBol As String = arr(5)
                        Dim tempFSylB As String = arr(6)
                        Dim tempFSylI As String = arr(7)
                        Dim tempFSylU As String = arr(8)
                        Dim tempFSylK As String = arr(9)
                        brushColor = ColorTranslator.FromHtml(tempCol)
                        TJ21.ForeColor = brushColor
                        Dim myfontfamily As New FontFamily(tempFN)
                        brushFontStyle = FontStyle.Regular
                        If tempFSylB = 1 Then
                            brushFontStyle = brushFontStyle Or FontStyle.Bold
                        End If
                        If tempFSylI = 1 Then
                            brushFontStyle = brushFontStyle Or FontStyle.Italic
                        End If
                        If tempFSylU = 1 Then
                            brushFontStyle = brushFontStyle Or FontStyle.Underline
                        End If
                        If tempFSylK = 1 Then
                            brushFontStyle = brushFontStyle Or FontStyle.Strikeout
                        End If
                        brushFontUnit = tempFU
                        TJ21.Font = New Font(myfontfamily, tempFSz, brushFontStyle, brushFontUnit, tempFB, tempFBol)
                    End If
                Catch ex As Exception
                End Try

                If IsDBNull(myreader("Q22")) Then
                    TJ22.Text = ""
                Else
                    TJ22.Text = myreader("Q22")
                End If
                If IsDBNull(myreader("Q23")) Then
                    TJ23.Text = ""
                Else
                    TJ23.Text = myreader("Q23")
                End If

                If IsDBNull(myreader("Q24")) Then
                    TJ24.Checked = False
                ElseIf myreader("Q24") = "0" Then
                    TJ24.Checked = True
                Else
                    TJ24.Checked = False
                End If
                If IsDBNull(myreader("Q25")) Then
                    TJ25.Text = ""
                Else
                    TJ25.Text = myreader("Q25")
                End If
                ' Same ten-field style format and defaults as Q13, applied to TJ26.
                Try
                    If IsDBNull(myreader("Q26")) Then
                        TJ26.ForeColor = Color.Black
                        TJ26.Font = New Font("宋体", 42, FontStyle.Bold, GraphicsUnit.Point, 134, False)
                    ElseIf myreader("Q26") = "" Then
                        TJ26.ForeColor = Color.Black
                        TJ26.Font = New Font("宋体", 42, FontStyle.Bold, GraphicsUnit.Point, 134, False)
                    Else
                        Dim arr() As Object = Split(myreader("Q26"), ",")
                        Dim brushColor As Color
                        Dim brushFontUnit As GraphicsUnit
                        Dim brushFontStyle As FontStyle

                        Dim tempCol As String = arr(0)
                        Dim tempFN As String = arr(1)
                        Dim tempFSz As String = arr(2)
                        Dim tempFU As String = arr(3)
                        Dim tempFB As String = arr(4)
                        Dim tempFBol As String = arr(5)
                        Dim tempFSylB As String = arr(6)
                        Dim tempFSylI As String = arr(7)
                        Dim tempFSylU As String = arr(8)
                        Dim tempFSylK As String = arr(9)
                        brushColor = ColorTranslator.FromHtml(tempCol)
                        TJ26.ForeColor = brushColor
                        Dim myfontfamily As New FontFamily(tempFN)
                        brushFontStyle = FontStyle.Regular
                        If tempFSylB = 1 Then
                            brushFontStyle = brushFontStyle Or FontStyle.Bold
                        End If
                        If tempFSylI = 1 Then
                            brushFontStyle = brushFontStyle Or FontStyle.Italic
                        End If
                        If tempFSylU = 1 Then
                            brushFontStyle = brushFontStyle Or FontStyle.Underline
                        End If
                        If tempFSylK = 1 Then
                            brushFontStyle = brushFontStyle Or FontStyle.Strikeout
                        End If
                        brushFontUnit = tempFU
                        TJ26.Font = New Font(myfontfamily, tempFSz, brushFontStyle, brushFontUnit, tempFB, tempFBol)
                    End If
                Catch ex As Exception
                End Try

                If IsDBNull(myreader("Q27")) Then
                    TJ27.Text = ""
                Else
                    TJ27.Text = myreader("Q27")
                End If
                If IsDBNull(myreader("Q28")) Then
                    TJ28.Text = ""
                Else
                    TJ28.Text = myreader("Q28")
                End If

                If IsDBNull(myreader("Q36")) Then
                    TJ36.Checked = False
                ElseIf myreader("Q36") = "0" Then
                    TJ36.Checked = True
                Else
                    TJ36.Checked = False
                End If
                If IsDBNull(myreader("Q37")) Then
                    TJ37.Text = ""
                Else
                    TJ37.Text = myreader("Q37")
                End If
                If IsDBNull(myreader("Q38")) Then
                    TJ38.Text = ""
                Else
                    TJ38.Text = myreader("Q38")
                End If
                If IsDBNull(myreader("Q39")) Then
                    TJ39.Text = ""
                Else
                    TJ39.Text = myreader("Q39")
                End If
                If IsDBNull(myreader("Q40")) Then
                    TJ40.Text = ""
                Else
                    TJ40.Text = myreader("Q40")
                End If
                If IsDBNull(myreader("Q41")) Then
                    TJ41.Text = ""
                Else
                    TJ41.Text = myreader("Q41")
                End If
                If IsDBNull(myreader("Q42")) Then
                    TJ42.Checked = False
                ElseIf myreader("Q42") = "0" Then
                    TJ42.Checked = True
                Else
                    TJ42.Checked = False
                End If
                If IsDBNull(myreader("Q43")) Then
                    TJ43.Text = ""
                Else
                    TJ43.Text = myreader("Q43")
                End If
                If IsDBNull(myreader("Q44")) Then
                    TJ44.Text = ""
                Else
                    TJ44.Text = myreader("Q44")
                End If
                ' A NULL Q45 shows the text 按比例显示 rather than an empty box, unlike the other text
                ' fields.
                If IsDBNull(myreader("Q45")) Then
                    TJ45.Text = "按比例显示"
                Else
                    TJ45.Text = myreader("Q45")
                End If

                If IsDBNull(myreader("Q35")) Then
                    '老用户升级后此参数无数据，强制新增
                    TJ35.Text = "左对齐"
                Else
                    TJ35.Text = myreader("Q35")
                End If

            End If
            ' These close calls run only on the success path; an exception before them jumps
            ' straight to the outer Catch.
            myreader.Close()
            mycn.Close()
            mycn = Nothing
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds a Jet OLEDB connection string for db.mdb in the application's startup folder. Every
    ''' database routine in this class uses it.
    ''' </summary>
    Public Function DB_CnStr() As String
        Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Application.StartupPath() + "./db.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
    End Function


    ''' <summary>
    ''' Deletes the selected entry's row, then reloads the list, selects its last entry and loads
    ''' that row into the TJ controls.
    ''' </summary>
    Private Sub btnMove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMove.Click
        ' Refuses to delete when one or no entries remain, so after any deletion the list still
        ' has at least one item to select.
        If ListBox1.Items.Count <= 1 Then
            MsgBox("请注意：必须保留至少一个奖项！" + vbCrLf + vbCrLf & LianXi)
        Else
            Dim itm As Object = ListBox1.SelectedItem
            If itm IsNot Nothing Then
                Dim selId As Integer = ListBox1.SelectedIndex
                If selId >= 0 And selId <= ListBox1.Items.Count - 1 Then
                    Dim mycn As New OleDbConnection
                    mycn.ConnectionString = DB_CnStr()
                    mycn.Open()
                    Dim mycmd As OleDbCommand
                    Dim mycmdstr As String
                    ' Picks the row by the Q0 at the same index in JiangXiangArr.
                    mycmdstr = "delete * from jiangxiang where [q0]=" & CInt(JiangXiangArr(selId)) & ""
                    mycmd = New OleDbCommand(mycmdstr, mycn)
                    mycmd.ExecuteNonQuery()
                    mycn.Close()
                    mycn = Nothing
                End If
            End If
            ' ShowJX renumbers Q8, closing the gap left by the deleted row.
            ShowJX()
            ListBox1.SelectedIndex = ListBox1.Items.Count - 1
            SetJX()
            QingChuJiang()
        End If
    End Sub

    ''' <summary>
    ''' Inserts a row with default values, then reloads the list and selects and loads the new row.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim mycn As New OleDbConnection
        mycn.ConnectionString = DB_CnStr()
        mycn.Open()
        Dim mycmd As OleDbCommand
        Dim mycmdstr As String
        ' Q8 is the current item count, which sorts the new row after the existing positions
        ' 0…n-1. For example, with 3 items it gets 3 and becomes index 3 after ShowJX. Q12 and Q42
        ' are "0", so their checkboxes show checked; Q9 holds the creation time.
        mycmdstr = "insert into jiangxiang(Q1,Q8,Q9,Q12,Q18,Q19,Q20,Q35,Q42) values('新奖项','" & ListBox1.Items.Count & "','" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "','0','1','1','1','居中对齐','0')"
        mycmd = New OleDbCommand(mycmdstr, mycn)
        mycmd.ExecuteNonQuery()
        mycn.Close()
        mycn = Nothing
        ShowJX()
        ListBox1.SelectedIndex = ListBox1.Items.Count - 1
        SetJX()
        QingChuJiang()
    End Sub

    ''' <summary>
    ''' Each click reloads the TJ controls from the row at the clicked list position.
    ''' </summary>
    Private Sub ListBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.Click
        SetJX()
    End Sub


    ''' <summary>
    ''' Writes TJ12's state to column q12 of row JiangXiangID. It also runs when SetJX changes
    ''' Checked while loading a row.
    ''' </summary>
    Private Sub TJ12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TJ12.CheckedChanged
        '以下为数据库操作
        Dim mycn As OleDbConnection
        Dim mycmd As OleDbCommand
        Dim mycmdstr As String
        Dim tempstr As String
        ' Inverse of the SetJX mapping: checked is stored as "0" and unchecked as "1".
        If TJ12.Checked = True Then
            tempstr = "0"
        Else
            tempstr = "1"
        End If
        mycn = New OleDbConnection
        mycn.ConnectionString = DB_CnStr()
        mycn.Open()
        mycmdstr = "update jiangxiang set [q12]='" & tempstr & "' where [q0]=" & JiangXiangID & ""
        mycmd = New OleDbCommand(mycmdstr, mycn)
        mycmd.ExecuteNonQuery()
        mycn.Close()
        mycn = Nothing
    End Sub

#End Region

End Class
