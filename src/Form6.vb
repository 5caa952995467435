Imports System.IO
Public Class Form6

    ''' <summary>
    ''' The list that q3 names, under the program folder: the text file of a text draw
    ''' ("shuju/hao.txt") or the picture folder of a picture draw ("/shuju/tu/").
    ''' </summary>
    Dim LuJing As String

    Private Sub Form6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rs As DataRow = Form3.BiaoGe("select Q3,Q119 from qnbase where Q0=1").Rows(0)
        Label1.Text = "抽奖名单：" & rs("Q3")
        ' "/shuju/tu/" starts with a slash but, like "shuju/hao.txt", lies under the program folder.
        LuJing = Application.StartupPath & "/" & rs("Q3")
        ' As in Form2, q119 "1" is a picture draw and NULL or any other value a text draw.
        Dim TuPian As Boolean = Not IsDBNull(rs("Q119")) AndAlso rs("Q119") = "1"

        TextBox1.Visible = Not TuPian
        B1.Visible = Not TuPian
        B2.Visible = Not TuPian
        ListBox1.Visible = TuPian
        B3.Visible = TuPian
        B4.Visible = TuPian
        If TuPian Then
            LieBiao()
        ElseIf File.Exists(LuJing) Then
            ' A file with a byte order mark is read in its own encoding, any other in the system's.
            TextBox1.Lines = File.ReadAllLines(LuJing, System.Text.Encoding.Default)
        End If
    End Sub

    ''' <summary>
    ''' Lists the picture files of the folder by file name.
    ''' </summary>
    Sub LieBiao()
        ListBox1.Items.Clear()
        If Not Directory.Exists(LuJing) Then Exit Sub
        For Each TuPian As String In Directory.GetFiles(LuJing)
            Select Case LCase(Path.GetExtension(TuPian))
                Case ".bmp", ".gif", ".jpeg", ".jpg", ".png"
                    ListBox1.Items.Add(Path.GetFileName(TuPian))
            End Select
        Next
    End Sub

    Private Sub B1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B1.Click
        ' One entry a line; the file and its folder are made when missing.
        Directory.CreateDirectory(Path.GetDirectoryName(LuJing))
        File.WriteAllText(LuJing, TextBox1.Text, System.Text.Encoding.UTF8)
        MsgBox("名单已保存")
    End Sub

    Private Sub B2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B2.Click
        ' The lines of the chosen file replace the box; 保存 then writes them to the list.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "文本文件|*.txt"
        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.ShowDialog()
        If OpenFileDialog1.FileName = "" Then Exit Sub
        TextBox1.Lines = File.ReadAllLines(OpenFileDialog1.FileName, System.Text.Encoding.Default)
    End Sub

    Private Sub B3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B3.Click
        ' The chosen pictures are copied into the folder, made when missing, replacing files of
        ' the same name.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "All Image Files|*.bmp;*.gif;*.jpeg;*.jpg;*.png"
        OpenFileDialog1.Multiselect = True
        OpenFileDialog1.ShowDialog()
        If OpenFileDialog1.FileName = "" Then Exit Sub
        Directory.CreateDirectory(LuJing)
        For Each TuPian As String In OpenFileDialog1.FileNames
            File.Copy(TuPian, Path.Combine(LuJing, Path.GetFileName(TuPian)), True)
        Next
        LieBiao()
    End Sub

    Private Sub B4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B4.Click
        If ListBox1.SelectedIndex = -1 Then Exit Sub
        File.Delete(Path.Combine(LuJing, ListBox1.SelectedItem))
        LieBiao()
    End Sub
End Class
