' Stand-in for DAO, the COM library of the Windows database engine (DBEngine, Workspace,
' Database), which cannot be had here. Only the members that Form5's export calls.
' Execute carries out the one statement the export sends,
' `SELECT <columns> INTO [Excel 4.0;DATABASE=<file>].[<sheet>] FROM …`: it runs the SELECT without
' its INTO clause on the same database through the program's OleDb classes and writes the column
' names of the SELECT as the header row, then one row a record, into that sheet of a new .xls
' file, through NPOI.
Imports System.Data.OleDb
Imports System.IO
Imports System.Text.RegularExpressions
Imports NPOI.HSSF.UserModel

Namespace Global.DAO

    Public Interface DBEngine
        ReadOnly Property Workspaces(ByVal index As Integer) As Workspace
    End Interface

    Public Class DBEngineClass
        Implements DBEngine

        Public ReadOnly Property Workspaces(ByVal index As Integer) As Workspace Implements DBEngine.Workspaces
            Get
                Return New Workspace
            End Get
        End Property
    End Class

    Public Class Workspace
        Public Function OpenDatabase(ByVal name As String, ByVal options As Object, ByVal [readOnly] As Object, ByVal connect As Object) As Database
            Return New Database With {.Name = name}
        End Function
    End Class

    Public Class Database
        Public Property Name As String

        Public Sub Execute(ByVal query As String)
            Dim parts As Match = Regex.Match(query, "^\s*select\s+(.+?)\s+into\s+\[[^\]]*;database=([^\]]*)\]\.\[([^\]]*)\]\s+(from\s.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If Not parts.Success Then Throw New NotSupportedException(query)
            Dim columns As String = parts.Groups(1).Value
            Dim book As New HSSFWorkbook
            Dim sheet = book.CreateSheet(parts.Groups(3).Value)
            Dim header = sheet.CreateRow(0)
            Dim names As String() = columns.Split(","c)
            For i As Integer = 0 To names.Length - 1
                header.CreateCell(i).SetCellValue(Regex.Match(names(i), "(\S+)\s*$").Groups(1).Value.Trim("["c, "]"c))
            Next
            Dim cn As New OleDbConnection("Data Source=" & Name)
            cn.Open()
            Try
                Dim reader As OleDbDataReader = New OleDbCommand("SELECT " & columns & " " & parts.Groups(4).Value, cn).ExecuteReader()
                While reader.Read()
                    Dim row = sheet.CreateRow(sheet.LastRowNum + 1)
                    For i As Integer = 0 To reader.FieldCount - 1
                        Dim value As Object = reader(i)
                        If TypeOf value Is Long OrElse TypeOf value Is Integer OrElse TypeOf value Is Double Then
                            row.CreateCell(i).SetCellValue(CDbl(value))
                        ElseIf value IsNot DBNull.Value Then
                            row.CreateCell(i).SetCellValue(CStr(value))
                        End If
                    Next
                End While
            Finally
                cn.Close()
            End Try
            Using file As New FileStream(parts.Groups(2).Value, FileMode.Create)
                book.Write(file)
            End Using
        End Sub

        Public Sub Close()
        End Sub
    End Class

End Namespace
