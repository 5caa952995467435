Imports System.Data.OleDb
Public Class Form4

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim MiMa As String = ""
        Dim cmd As OleDbCommand
        Dim cn As OleDbConnection = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()
        ' The password is q154 of the settings row; Form7 writes it.
        cmd = New OleDbCommand("select * from qnbase where Q0=1", cn)
        Dim dbReader As OleDbDataReader = cmd.ExecuteReader
        If dbReader.Read Then
            MiMa = dbReader("Q154")
        End If
        dbReader.Close()
        cn.Close()
        cn = Nothing

        If TextBox1.Text = "" Then
            MsgBox("请输入密码。")
        ElseIf TextBox1.Text = MiMa Then
            ' The title that Form1 set says which window the login opens.
            If LTit.Text = "登录抽奖设置" Then
                My.Forms.Form2.Show()
            ElseIf LTit.Text = "登录查看抽奖数据" Then
                My.Forms.Form5.Show()
            End If
            ' Closing disposes the default instance, so Form1's next Show makes a fresh one.
            Me.Close()
        Else
            MsgBox("密码错误，请重新输入。")
            TextBox1.Text = ""
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Me.Close()

    End Sub

    Public Function DB_CnStr() As String
        '连接 Access 的连接字符串
        DB_CnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "./db.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
    End Function

End Class
