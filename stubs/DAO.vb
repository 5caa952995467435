' Stand-in for DAO, the COM library of the Windows database engine (DBEngine, Workspace,
' Database), which cannot be had here. Only the members that Form5's export calls.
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
            Throw New NotImplementedException(query)
        End Sub

        Public Sub Close()
        End Sub
    End Class

End Namespace
