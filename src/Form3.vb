Public Class Form3

    ''' <summary>
    ''' Applies a font setting to a control as Form2 reads it: ten comma-separated fields, colour,
    ''' family, size, GraphicsUnit, GDI charset, vertical flag, then the bold, italic, underline and
    ''' strikeout flags. NULL or "" gives 宋体 at the default size, bold and black; a text that fails
    ''' to parse leaves the control's font as it was.
    ''' </summary>
    Public Shared Sub ApplyFont(ByVal target As Control, ByVal value As Object, Optional ByVal defaultSize As Single = 42)
        Try
            If IsDBNull(value) OrElse value = "" Then
                target.ForeColor = System.Drawing.Color.Black
                target.Font = New System.Drawing.Font("宋体", defaultSize, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte), False)
            Else
                Dim RSS() As String = Split(value, ",")
                Dim style As System.Drawing.FontStyle = FontStyle.Regular
                If RSS(6) = 1 Then style = style Or FontStyle.Bold
                If RSS(7) = 1 Then style = style Or FontStyle.Italic
                If RSS(8) = 1 Then style = style Or FontStyle.Underline
                If RSS(9) = 1 Then style = style Or FontStyle.Strikeout
                target.ForeColor = System.Drawing.ColorTranslator.FromHtml(RSS(0))
                target.Font = New Font(New FontFamily(RSS(1)), CSng(RSS(2)), style, CType(CInt(RSS(3)), System.Drawing.GraphicsUnit), CByte(RSS(4)), CBool(RSS(5)))
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows a text setting on a label: shown when its 显示 value is "0", in its font, at its top,
    ''' and at its left, where an empty left centres the label in its parent.
    ''' </summary>
    Public Shared Sub ShowText(ByVal target As Label, ByVal shown As Object, ByVal text As Object, ByVal font As Object, ByVal top As Object, ByVal left As Object)
        target.Visible = Not IsDBNull(shown) AndAlso shown = "0"
        target.AutoSize = True
        target.BackColor = System.Drawing.Color.Transparent
        target.Text = If(IsDBNull(text), "", text)
        ApplyFont(target, font)
        target.Top = If(IsNumeric(top), CInt(top), 0)
        target.Left = If(IsNumeric(left), CInt(left), (target.Parent.ClientSize.Width - target.PreferredWidth) \ 2)
    End Sub

End Class
