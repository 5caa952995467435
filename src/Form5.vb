' Lists and exports records of the Access table shuju. On load, ComboBox1 is filled with distinct
' Q11 values, each paired with its Q6 value, and choosing one reloads the grid with the matching
' rows. B1 exports the selected Q11's rows to an Excel file through DAO. B2 empties the table and
' resets its Q0 counter. Button1 writes the selection to a text file, then shows Form8. Each query
' opens its own connection from DB_CnStr and closes it in a Finally block.
Imports System.Data.OleDb
Public Class Form5

    Private Sub Form5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ShujuTableAdapter.Fill(Me.DbDataSet.shuju)
        QiShu()
    End Sub

    Sub QiShu()
        Dim cmd As OleDbCommand
        Dim cn As New OleDbConnection()
        Dim da As OleDbDataAdapter
        Dim ds As New DataSet
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        cmd = New OleDbCommand()
        cmd.Connection = cn
        ' DISTINCT covers both columns, so a Q11 stored with two different Q6 values appears twice
        ' in the list, newest first.
        cmd.CommandText = "Select distinct Q11,Q6 From shuju order by Q11 desc"
        da = New OleDbDataAdapter(cmd)
        Try
            da.Fill(ds, "shuju")
        Finally
            cn.Close()
        End Try
        ComboBox1.DisplayMember = "Q11"
        ComboBox1.ValueMember = "Q6"
        ' Binding the source last, after the member names are set, lets the list show Q11 and
        ' return Q6 as SelectedValue.
        ComboBox1.DataSource = ds.Tables(0)
        cn = Nothing
    End Sub

    Sub LieBiao()
        Dim cmd As OleDbCommand
        Dim cn As New OleDbConnection()
        Dim da As OleDbDataAdapter
        Dim ds As New DataSet
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        cmd = New OleDbCommand()
        cmd.Connection = cn
        ' The ORDER BY has no effect here, because every returned row has the same Q11.
        cmd.CommandText = "Select * From shuju where q11=? order by Q11 desc"
        ' OleDb binds parameters by position, so the "?" name is ignored and the filter uses the
        ' displayed Q11 text.
        cmd.Parameters.AddWithValue("?", ComboBox1.Text)
        da = New OleDbDataAdapter(cmd)
        Try
            da.Fill(ds, "shuju")
        Finally
            cn.Close()
        End Try
        DataGridView1.DataSource = ds.Tables(0)
        cn = Nothing
    End Sub
    Private Sub B2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B2.Click
        Dim sqlstr As String
        Dim cn As New OleDbConnection()
        Dim cmd As OleDbCommand
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        Try
            sqlstr = "delete * from shuju"
            cmd = New OleDbCommand(sqlstr, cn)
            cmd.ExecuteNonQuery()
            ' This runs after the delete, so the AutoNumber restarts and the next inserted row
            ' gets Q0 = 1.
            sqlstr = "Alter TABLE shuju Alter COLUMN q0 COUNTER (1, 1)"
            cmd = New OleDbCommand(sqlstr, cn)
            cmd.ExecuteNonQuery()
        Finally
            cn.Close()
        End Try
        cn = Nothing
        ' Reloads the typed dataset, clears the grid and rebuilds the now-empty combo list so the
        ' form matches the empty table.
        Me.ShujuTableAdapter.Fill(Me.DbDataSet.shuju)
        DataGridView1.DataSource = Nothing
        QiShu()
        MsgBox("数据已清空")
    End Sub

    Public Function DB_CnStr() As String
        '连接 Access 的连接字符串
        DB_CnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "./db.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
    End Function

    Private Sub B1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B1.Click
        Dim excelfile, worksheet, db, tb As String

        ' Removes / \ : - and spaces from the selection, so "A-1 B" becomes 数据A1B.xls. The message
        ' on the last line repeats the same stripping and must match it.
        excelfile = Application.StartupPath + "/数据" + Replace(Replace(Replace(Replace(Replace(ComboBox1.Text, "/", ""), "\", ""), ":", ""), "-", ""), " ", "") + ".xls"
        worksheet = "WorkSheet1"
        db = Application.StartupPath + "/db.mdb"
        tb = "shuju"
        Dim dbs As DAO.DBEngine = New DAO.DBEngineClass()
        Dim mydb As DAO.Database
        mydb = dbs.Workspaces(0).OpenDatabase(db, False, False, ";pwd=YOUR_DB_PASSWORD")
        Try
            ' SELECT INTO creates the sheet, so any earlier file is deleted first to make the
            ' export start from a new workbook.
            If Dir(excelfile) <> "" Then Kill(excelfile)
            ' Doubling single quotes keeps the selected text inside the SQL literal, and the
            ' aliases become the sheet's column headers.
            mydb.Execute("SELECT Q0 as 序号,Q6 as 抽奖形式,Q11 as 奖期,Q2 as 奖项名,Q4 as 中奖号码,Q10 as 奖品,Q7 as 轮数,Q5 as 图片地址,Q3 as 抽奖时间 " & _
            "INTO [Excel 4.0;DATABASE=" & excelfile & "].[" & worksheet & "] " & _
            "FROM [" & tb & "]  where q11='" & Replace(ComboBox1.Text, "'", "''") & "'")
        Finally
            mydb.Close()
        End Try
        mydb = Nothing
        MsgBox("成功导出【数据" + Replace(Replace(Replace(Replace(Replace(ComboBox1.Text, "/", ""), "\", ""), ":", ""), "-", ""), " ", "") + ".xls】，请到软件目录查看")
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        LieBiao()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' False overwrites the file. It then holds two lines: the displayed Q11 text, then the
        ' selected Q6 value.
        Dim sw As New System.IO.StreamWriter(Application.StartupPath & "/shuju/Config.txt", False, System.Text.Encoding.UTF8)
        sw.Write(ComboBox1.Text & vbCrLf & ComboBox1.SelectedValue)
        sw.Close()
        sw.Dispose()
        Form8.Show()
    End Sub
End Class
