Imports System.Data.OleDb
Public Class Form7

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If TextBox1.Text = "" Then
            ' Form4 refuses an empty box, so an empty password could never log in again.
            MsgBox("密码不能为空。")
        ElseIf TextBox1.Text = TextBox2.Text Then
            Dim cmd As OleDbCommand
            Dim cn As OleDbConnection = New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim sqlstr As String = "update qnbase set [q154]=? where [q0]=1"
            cmd = New OleDbCommand(sqlstr, cn)
            cmd.Parameters.AddWithValue("?", TextBox1.Text)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
            Me.Close()
        Else
            MsgBox("两次输入的密码不一致，请重新输入。")
        End If

    End Sub

    Public Function DB_CnStr() As String
        '连接 Access 的连接字符串
        DB_CnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "./db.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
    End Function

End Class
