' Saves settings from Form2's controls to the database as soon as each control changes. Every
' handler opens its own OleDb connection from DB_CnStr(). It runs one UPDATE on table qnbase,
' limited to the row whose q0 is 1, and then closes the connection. Handlers share no connection
' or variables; that single database row is the only thing they have in common. Check boxes store
' an inverted flag, T138 stores a cleaned whole number, T144 and T145 store their current text or
' value, and the two T119 clicks only call QingChuJiang.
Imports System.Data.OleDb

Partial Public Class Form2

    ''' <summary>
    ''' Cleans the typed text before saving it. Input that ShiZhengShu rejects becomes an empty
    ''' string. Input it accepts goes through CInt and back to text. The result is written both to
    ''' the box and to column q138.
    ''' </summary>
    Private Sub T138_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T138.TextChanged
        Dim temp_conn As New OleDbConnection
        Dim temp_cmd As OleDbCommand

        temp_conn.ConnectionString = DB_CnStr()
        ' The connection is opened before the text is checked, so it is open while the value is
        ' being cleaned.
        temp_conn.Open()

        Dim v1 As String
        v1 = T138.Text
        If IsDBNull(v1) = True Then
            v1 = ""
        Else
            If ShiZhengShu(v1) = False Then
                v1 = ""
            Else
                ' CInt rounds halves to even, so "2.5" is saved as 2 and "3.5" as 4, and " 7 "
                ' becomes "7". A numeric string beyond the Integer range, such as "3000000000",
                ' was cleared above.
                v1 = CInt(v1)
            End If
        End If
        ' When the cleaned text differs from what was typed, this assignment raises TextChanged
        ' again. The nested run saves the cleaned text, and then this outer run saves the same
        ' text a second time. Typing "2.5", for example, causes two updates that both store "2".
        T138.Text = v1

        ' The column gets the cleaned text as a quoted literal, including the empty string when
        ' the input was cleared. If no row has q0 = 1, nothing changes and no error is raised,
        ' because the row count returned by ExecuteNonQuery is ignored.
        Dim myStr As String = "update qnbase set [q138]='" & T138.Text & "' where [q0]=1"
        temp_cmd = New OleDbCommand(myStr, temp_conn)
        temp_cmd.ExecuteNonQuery()
        temp_conn.Close()
        temp_conn = Nothing
    End Sub
    ''' <summary>
    ''' T119a and T119b both go to QingChuJiang, so clicking either one has the same effect, and
    ''' neither click touches the database here.
    ''' </summary>
    Private Sub T119b_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T119b.Click
        QingChuJiang()
    End Sub
    Private Sub T119a_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T119a.Click
        QingChuJiang()
    End Sub

    ''' <summary>
    ''' Stores the flag inverted: checked saves "0" and unchecked saves "1". Ticking the box and
    ''' then clearing it leaves q141 at "1". Every check-box handler in this file uses the same
    ''' mapping, so any code that reads these columns must follow it too.
    ''' </summary>
    Private Sub T141_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T141.CheckedChanged

        Dim v2 As String
        If T141.Checked = True Then
            v2 = "0"
        Else
            v2 = "1"
        End If

        Dim temp_conn As New OleDbConnection
        Dim temp_cmd As OleDbCommand
        temp_conn.ConnectionString = DB_CnStr()
        temp_conn.Open()


        ' The flag is sent as the quoted text '0' or '1', not as a Boolean.
        Dim myStr As String = "update qnbase set [q141]='" & v2 & "' where [q0]=1"
        temp_cmd = New OleDbCommand(myStr, temp_conn)
        temp_cmd.ExecuteNonQuery()
        temp_conn.Close()
        temp_conn = Nothing
    End Sub

    ''' <summary>
    ''' Same pattern as T141, writing the inverted flag to q142.
    ''' </summary>
    Private Sub T142_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T142.CheckedChanged

        Dim v2 As String
        If T142.Checked = True Then
            v2 = "0"
        Else
            v2 = "1"
        End If


        Dim temp_conn As New OleDbConnection
        Dim temp_cmd As OleDbCommand
        temp_conn.ConnectionString = DB_CnStr()
        temp_conn.Open()

        Dim myStr As String = "update qnbase set [q142]='" & v2 & "' where [q0]=1"
        temp_cmd = New OleDbCommand(myStr, temp_conn)
        temp_cmd.ExecuteNonQuery()
        temp_conn.Close()
        temp_conn = Nothing
    End Sub

    ''' <summary>
    ''' Same pattern as T141, writing the inverted flag to q143.
    ''' </summary>
    Private Sub T143_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T143.CheckedChanged

        Dim v2 As String
        If T143.Checked = True Then
            v2 = "0"
        Else
            v2 = "1"
        End If


        Dim temp_conn As New OleDbConnection
        Dim temp_cmd As OleDbCommand
        temp_conn.ConnectionString = DB_CnStr()
        temp_conn.Open()

        Dim myStr As String = "update qnbase set [q143]='" & v2 & "' where [q0]=1"
        temp_cmd = New OleDbCommand(myStr, temp_conn)
        temp_cmd.ExecuteNonQuery()
        temp_conn.Close()
        temp_conn = Nothing
    End Sub

    ''' <summary>
    ''' Saves the control's current Text to q144 whenever the selected index changes.
    ''' </summary>
    Private Sub T144_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T144.SelectedIndexChanged
        Dim temp_conn As New OleDbConnection
        Dim temp_cmd As OleDbCommand

        temp_conn.ConnectionString = DB_CnStr()
        temp_conn.Open()

        ' Unlike the other handlers, this one passes the value as a command parameter. OleDb binds
        ' ? placeholders by position, so the "?" name given to AddWithValue is not used for
        ' matching. Quote characters in T144.Text reach the column unchanged.
        Dim myStr As String = "update qnbase set [q144]=? where [q0]=1"
        temp_cmd = New OleDbCommand(myStr, temp_conn)
        temp_cmd.Parameters.AddWithValue("?", T144.Text)
        temp_cmd.ExecuteNonQuery()
        temp_conn.Close()
        temp_conn = Nothing
    End Sub

    ''' <summary>
    ''' Writes T145's current value to q145 on every change.
    ''' </summary>
    Private Sub T145_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T145.ValueChanged
        Dim temp_conn As New OleDbConnection
        Dim temp_cmd As OleDbCommand

        temp_conn.ConnectionString = DB_CnStr()
        temp_conn.Open()

        ' The & operator converts T145.Value to text, which is then sent as a quoted literal. The
        ' stored text therefore follows how that value's type converts to String.
        Dim myStr As String = "update qnbase set [q145]='" & T145.Value & "' where [q0]=1"
        temp_cmd = New OleDbCommand(myStr, temp_conn)
        temp_cmd.ExecuteNonQuery()
        temp_conn.Close()
        temp_conn = Nothing
    End Sub

    ''' <summary>
    ''' The handlers from here to T153 repeat the T141 pattern. CheckedChanged fires on any change
    ''' to Checked, including changes made from code, so setting these boxes in code also writes to
    ''' the database.
    ''' </summary>
    Private Sub T146_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T146.CheckedChanged
        Dim v2 As String
        If T146.Checked = True Then
            v2 = "0"
        Else
            v2 = "1"
        End If

        Dim temp_conn As New OleDbConnection
        Dim temp_cmd As OleDbCommand
        temp_conn.ConnectionString = DB_CnStr()
        temp_conn.Open()

        Dim myStr As String = "update qnbase set [q146]='" & v2 & "' where [q0]=1"
        temp_cmd = New OleDbCommand(myStr, temp_conn)
        temp_cmd.ExecuteNonQuery()
        temp_conn.Close()
        temp_conn = Nothing
    End Sub

    Private Sub T147_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T147.CheckedChanged
        Dim v2 As String
        If T147.Checked = True Then
            v2 = "0"
        Else
            v2 = "1"
        End If

        Dim temp_conn As New OleDbConnection
        Dim temp_cmd As OleDbCommand
        temp_conn.ConnectionString = DB_CnStr()
        temp_conn.Open()

        ' Column q147 gets "0" when the box is ticked and "1" when it is cleared.
        Dim myStr As String = "update qnbase set [q147]='" & v2 & "' where [q0]=1"
        temp_cmd = New OleDbCommand(myStr, temp_conn)
        temp_cmd.ExecuteNonQuery()
        temp_conn.Close()
        temp_conn = Nothing
    End Sub

    Private Sub T148_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T148.CheckedChanged
        Dim v2 As String
        If T148.Checked = True Then
            v2 = "0"
        Else
            v2 = "1"
        End If

        Dim temp_conn As New OleDbConnection
        Dim temp_cmd As OleDbCommand
        temp_conn.ConnectionString = DB_CnStr()
        temp_conn.Open()

        Dim myStr As String = "update qnbase set [q148]='" & v2 & "' where [q0]=1"
        temp_cmd = New OleDbCommand(myStr, temp_conn)
        temp_cmd.ExecuteNonQuery()
        temp_conn.Close()
        temp_conn = Nothing
    End Sub

    Private Sub T149_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T149.CheckedChanged
        Dim v2 As String
        If T149.Checked = True Then
            v2 = "0"
        Else
            v2 = "1"
        End If

        Dim temp_conn As New OleDbConnection
        Dim temp_cmd As OleDbCommand
        temp_conn.ConnectionString = DB_CnStr()
        temp_conn.Open()

        ' Each toggle sends its own update on its own connection. Toggling several boxes in a row
        ' therefore issues several separate UPDATE statements against the same q0 = 1 row.
        Dim myStr As String = "update qnbase set [q149]='" & v2 & "' where [q0]=1"
        temp_cmd = New OleDbCommand(myStr, temp_conn)
        temp_cmd.ExecuteNonQuery()
        temp_conn.Close()
        temp_conn = Nothing
    End Sub

    Private Sub T150_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T150.CheckedChanged
        Dim v2 As String
        If T150.Checked = True Then
            v2 = "0"
        Else
            v2 = "1"
        End If

        Dim temp_conn As New OleDbConnection
        Dim temp_cmd As OleDbCommand
        temp_conn.ConnectionString = DB_CnStr()
        temp_conn.Open()

        Dim myStr As String = "update qnbase set [q150]='" & v2 & "' where [q0]=1"
        temp_cmd = New OleDbCommand(myStr, temp_conn)
        temp_cmd.ExecuteNonQuery()
        temp_conn.Close()
        temp_conn = Nothing
    End Sub

    Private Sub T151_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T151.CheckedChanged
        Dim v2 As String
        If T151.Checked = True Then
            v2 = "0"
        Else
            v2 = "1"
        End If

        Dim temp_conn As New OleDbConnection
        Dim temp_cmd As OleDbCommand
        temp_conn.ConnectionString = DB_CnStr()
        temp_conn.Open()

        ' Column q151 follows the same inverted mapping: ticked stores "0", cleared stores "1".
        Dim myStr As String = "update qnbase set [q151]='" & v2 & "' where [q0]=1"
        temp_cmd = New OleDbCommand(myStr, temp_conn)
        temp_cmd.ExecuteNonQuery()
        temp_conn.Close()
        temp_conn = Nothing
    End Sub

    Private Sub T152_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T152.CheckedChanged
        Dim v2 As String
        If T152.Checked = True Then
            v2 = "0"
        Else
            v2 = "1"
        End If

        Dim temp_conn As New OleDbConnection
        Dim temp_cmd As OleDbCommand
        temp_conn.ConnectionString = DB_CnStr()
        temp_conn.Open()

        Dim myStr As String = "update qnbase set [q152]='" & v2 & "' where [q0]=1"
        temp_cmd = New OleDbCommand(myStr, temp_conn)
        temp_cmd.ExecuteNonQuery()
        temp_conn.Close()
        temp_conn = Nothing
    End Sub

    Private Sub T153_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T153.CheckedChanged
        Dim v2 As String
        If T153.Checked = True Then
            v2 = "0"
        Else
            v2 = "1"
        End If

        Dim temp_conn As New OleDbConnection
        Dim temp_cmd As OleDbCommand
        temp_conn.ConnectionString = DB_CnStr()
        temp_conn.Open()

        ' Only column q153 changes here. The rest of the q0 = 1 row keeps whatever the other
        ' handlers last wrote.
        Dim myStr As String = "update qnbase set [q153]='" & v2 & "' where [q0]=1"
        temp_cmd = New OleDbCommand(myStr, temp_conn)
        temp_cmd.ExecuteNonQuery()
        temp_conn.Close()
        temp_conn = Nothing
    End Sub

End Class
