'The typed dataset of db.mdb that Form2 and Form5 bind to: its shuju and jiangxiang tables, filled
'by their table adapters through the program's OleDb classes.
Imports System.Data.OleDb

<Global.System.ComponentModel.DesignerCategory("code")> _
Partial Public Class dbDataSet
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.Tables.Add("shuju")
        Me.Tables.Add("jiangxiang")
    End Sub

    Public ReadOnly Property shuju() As Global.System.Data.DataTable
        Get
            Return Me.Tables("shuju")
        End Get
    End Property

    Public ReadOnly Property jiangxiang() As Global.System.Data.DataTable
        Get
            Return Me.Tables("jiangxiang")
        End Get
    End Property

End Class

Namespace dbDataSetTableAdapters

    <Global.System.ComponentModel.DesignerCategory("code")> _
    Partial Public Class shujuTableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Property ClearBeforeFill() As Boolean = True

        Public Overridable Function Fill(ByVal dataTable As Global.System.Data.DataTable) As Integer
            If Me.ClearBeforeFill Then dataTable.Clear()
            Dim cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "/db.mdb")
            cn.Open()
            Try
                Return New OleDbDataAdapter(New OleDbCommand("select * from shuju", cn)).Fill(dataTable)
            Finally
                cn.Close()
            End Try
        End Function
    End Class

    <Global.System.ComponentModel.DesignerCategory("code")> _
    Partial Public Class jiangxiangTableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Property ClearBeforeFill() As Boolean = True
    End Class

End Namespace
