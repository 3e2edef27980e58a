<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts FlexiStak as a user does, on a fresh copy of the shipped data file, and answers its
''' modal dialogs from Replies: a button's caption, or the text to type before accepting.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected Shared ReadOnly Data As String = Path.Combine(Application.StartupPath, "Data")
    Protected Const Seed As String = "insert into stak (stakname) values ('Spanish'), ('French'), ('Empty'); " &
        "insert into card values ('hola', 'hello', 1, 0, 0, 0, 0), ('adios', 'bye', 1, 2, 0, 0, 0), ('bonjour', 'hello', 2, 0, 0, 0, 0)"
    Protected ReadOnly Replies As New Queue(Of String)
    Protected ReadOnly Messages As New List(Of String)
    Protected form As FS.FlexiStak
    Private WithEvents answerer As New Timer With {.Interval = 50}
    Private unexpected As Integer

    ''' <summary>
    ''' Copies the shipped data file, runs the SQL on it, and starts the program.
    ''' </summary>
    Protected Sub Start(ByVal ParamArray sql() As String)
        File.Copy(Path.Combine(Data, "blank.fx"), Path.Combine(Data, "stakdata.fx"), True)
        For Each statement As String In sql
            Query(statement)
        Next
        Open()
    End Sub

    ''' <summary>
    ''' Starts the program again on the data as it is, and answers the trial message.
    ''' </summary>
    Protected Sub Open()
        Dispose()
        Replies.Enqueue("OK")
        answerer.Start()
        form = New FS.FlexiStak
        form.Show()
    End Sub

    ''' <summary>
    ''' The rows of a query, their columns joined by | and the rows by ;.
    ''' </summary>
    Protected Function Query(ByVal sql As String) As String
        Dim rows As New List(Of String)
        Using db As New SqliteConnection("Data Source=" & Path.Combine(Data, "stakdata.fx")), command As New SqliteCommand(sql, db)
            db.Open()
            Using reader As SqliteDataReader = command.ExecuteReader()
                While reader.Read()
                    rows.Add(String.Join("|", Enumerable.Range(0, reader.FieldCount).Select(Function(i) reader(i).ToString())))
                End While
            End Using
        End Using
        Return String.Join(";", rows)
    End Function

    Protected Shared Function Items(ByVal list As Object) As String
        Return String.Join(",", CType(list.Items, IEnumerable).Cast(Of Object))
    End Function

    ''' <summary>
    ''' What a user's click in a list or box does beyond selecting.
    ''' </summary>
    Protected Shared Sub Click(ByVal control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Selects the items in a list as a user's click and control-clicks do.
    ''' </summary>
    Protected Shared Sub Pick(ByVal list As ListBox, ByVal ParamArray picked() As String)
        list.ClearSelected()
        For Each item As String In picked
            list.SelectedItems.Add(item)
        Next
        Click(list)
    End Sub

    ''' <summary>
    ''' How many times the test process has the data file open.
    ''' </summary>
    Protected Shared Function OpenDataFiles() As Integer
        Return Directory.GetFiles("/proc/self/fd").Count(Function(fd) New Mono.Unix.UnixSymbolicLinkInfo(fd).ContentsPath.EndsWith("stakdata.fx"))
    End Function

    Protected Shared Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim deadline As Date = Now.AddSeconds(10)
        While Not condition() AndAlso Now < deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Assert.True(condition())
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs) Handles answerer.Tick
        Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal)
        If dialog Is Nothing Then Exit Sub
        Dim text As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If text IsNot Nothing Then Messages.Add(text.GetValue(dialog))
        If Replies.Count = 0 Then
            unexpected += 1
            dialog.Close()
            Exit Sub
        End If
        Dim reply As String = Replies.Dequeue()
        Dim button As Button = dialog.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = reply)
        If button Is Nothing Then
            For Each box As Control In dialog.Controls.Cast(Of Control).Where(Function(c) TypeOf c Is TextBox OrElse TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown)
                box.Text = reply
            Next
            button = dialog.AcceptButton
        End If
        button.PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        answerer.Stop()
        Assert.Equal(0, unexpected)
        Assert.Empty(Replies)
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
            open.Dispose()
        Next
    End Sub
End Class
