Imports System.Threading
Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Runs a test as the program runs: on a UI thread of its own, with a fresh database
''' made from the shipped schema beside the program, answering the message boxes it shows.</summary>
Public Module Ui

    ''' <summary>The texts of the message boxes shown so far in this test.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>The button that the next message boxes are answered with (its text).</summary>
    Public Answer As String = "OK"
    ''' <summary>The path that the next file dialogs are answered with, then Open.</summary>
    Public FileName As String

    Public Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Dim timer As New Windows.Forms.Timer With {.Interval = 100}
                                AddHandler timer.Tick, AddressOf CloseMessageBoxes
                                timer.Start()
                                Try
                                    body()
                                Catch ex As Exception
                                    failure = ex
                                Finally
                                    timer.Stop()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        f.Close()
                                    Next
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        Messages.Clear()
        Answer = "OK"
        FileName = Nothing
        ResetDatabase()
        Environment.CurrentDirectory = Folder()
        t.Start()
        t.Join()
        If failure IsNot Nothing Then Throw New Exception(failure.ToString(), failure)
    End Sub

    Public Function Folder() As String
        Return Application.StartupPath
    End Function

    ''' <summary>The database and the draw list as shipped.</summary>
    Public Sub ResetDatabase()
        If Directory.Exists(Path.Combine(Folder(), "shuju")) Then Directory.Delete(Path.Combine(Folder(), "shuju"), True)
        Directory.CreateDirectory(Path.Combine(Folder(), "shuju", "tu"))
        File.WriteAllText(Path.Combine(Folder(), "shuju", "hao.txt"), "")
        Dim db As String = Path.Combine(Folder(), "db.mdb")
        If File.Exists(db) Then File.Delete(db)
        Using cn As New SqliteConnection("Data Source=" & db & ";Version=3")
            cn.Open()
            Using cmd As New SqliteCommand(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "db.sql")), cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>One value of the database beside the program.</summary>
    Public Function Query(ByVal sql As String) As Object
        Using cn As New SqliteConnection("Data Source=" & Path.Combine(Folder(), "db.mdb") & ";Version=3")
            cn.Open()
            Using cmd As New SqliteCommand(sql, cn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>Lets the open windows handle what is waiting for them.</summary>
    Public Sub Pump(Optional ByVal milliseconds As Integer = 50)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Thread.Sleep(5)
        Loop While Now < until
    End Sub

    Private Sub CloseMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name.Contains("MessageBox") Then
                ' Mono's message box draws its text itself and keeps it in a field of its own.
                Messages.Add(String.Join(vbLf, f.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) CStr(x.GetValue(f)))))
                Dim button As Button = AllControls(f).OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = Answer)
                If button IsNot Nothing Then button.PerformClick() Else f.Close()
            ElseIf f.GetType().Name = "DialogForm" AndAlso FileName IsNot Nothing Then
                ' Mono's file dialog: its editable box takes the file name.
                AllControls(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = FileName
                AllControls(f).OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
            ElseIf f.GetType().Name = "DialogForm" Then
                ' Any other dialog, such as the font dialog, is cancelled.
                AllControls(f).OfType(Of Button).First(Function(b) b.Text = "Cancel").PerformClick()
            End If
        Next
    End Sub

    Public Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

End Module
