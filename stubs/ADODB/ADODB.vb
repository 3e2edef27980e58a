' Stand-in for Microsoft's ADODB COM library with the Jet OLE DB provider, which Linux lacks.
' It hands FlexiStak's SQL to SQLite through Mono.Data.Sqlite, with only the members FlexiStak calls.

Namespace ADODB

    Public Class Connection
        Public ConnectionString As String
        Private db As SqliteConnection

        ''' <summary>
        ''' Opens the file that the connection string's Data Source names; its backslashes are path
        ''' separators.
        ''' </summary>
        Public Sub Open(Optional ByVal ConnectionString As String = Nothing)
            If ConnectionString IsNot Nothing Then Me.ConnectionString = ConnectionString
            Dim file As String = Regex.Match(Me.ConnectionString, "Data Source\s*=\s*([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value
            db = New SqliteConnection("Data Source=" & file.Trim().Replace("\"c, IO.Path.DirectorySeparatorChar) & ";FailIfMissing=True")
            db.Open()
        End Sub

        Public Function Execute(ByVal CommandText As String) As Recordset
            Return Run(CommandText, Nothing)
        End Function

        Friend Function Run(ByVal sql As String, ByVal values As Object()) As Recordset
            ' Jet takes double-quoted string literals, SQLite single-quoted ones.
            sql = Regex.Replace(sql, """((?:[^""]|"""")*)""|'(?:[^']|'')*'", Function(m) If(m.Groups(1).Success, "'" & m.Groups(1).Value.Replace("""""", """").Replace("'", "''") & "'", m.Value))
            Using command As New SqliteCommand(sql, db)
                If values IsNot Nothing Then
                    For Each value As Object In values
                        command.Parameters.Add(New SqliteParameter With {.Value = value})
                    Next
                End If
                Using reader As IDataReader = command.ExecuteReader()
                    Return New Recordset(reader)
                End Using
            End Using
        End Function

        Public Sub Close()
            db.Close()
        End Sub
    End Class

    ''' <summary>
    ''' Command runs its CommandText with the values for its ? placeholders, given as an array in
    ''' Execute's Parameters, the way ADODB's Command.Execute takes them.
    ''' </summary>
    Public Class Command
        Public ActiveConnection As Connection
        Public CommandText As String

        Public Function Execute(Optional ByRef RecordsAffected As Object = Nothing, Optional ByRef Parameters As Object = Nothing, Optional ByVal Options As Integer = -1) As Recordset
            Return ActiveConnection.Run(CommandText, Parameters)
        End Function
    End Class

    ''' <summary>
    ''' The rows are read at once, so a Recordset stays usable after its connection closes.
    ''' </summary>
    Public Class Recordset
        Friend ReadOnly Names As New List(Of String)
        Private ReadOnly rows As New List(Of Object())
        Private position As Integer

        Friend Sub New(ByVal reader As IDataReader)
            For i As Integer = 0 To reader.FieldCount - 1
                Names.Add(reader.GetName(i))
            Next
            While reader.Read()
                Dim row(reader.FieldCount - 1) As Object
                reader.GetValues(row)
                rows.Add(row)
            End While
        End Sub

        Public ReadOnly Property EOF() As Boolean
            Get
                Return position >= rows.Count
            End Get
        End Property

        Public ReadOnly Property BOF() As Boolean
            Get
                Return rows.Count = 0 OrElse position < 0
            End Get
        End Property

        Public Sub MoveFirst()
            position = 0
        End Sub

        Public Sub MoveNext()
            position += 1
        End Sub

        Public Sub Move(ByVal NumRecords As Integer)
            position += NumRecords
        End Sub

        Public ReadOnly Property Fields() As Fields
            Get
                Return New Fields(Names, rows(position))
            End Get
        End Property
    End Class

    Public Class Fields
        Private ReadOnly names As List(Of String)
        Private ReadOnly row As Object()

        Friend Sub New(ByVal names As List(Of String), ByVal row As Object())
            Me.names = names
            Me.row = row
        End Sub

        ''' <summary>
        ''' Jet finds columns by name in any letter case.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal Index As String) As Field
            Get
                Return New Field(row(names.FindIndex(Function(n) String.Equals(n, Index, StringComparison.OrdinalIgnoreCase))))
            End Get
        End Property
    End Class

    Public Class Field
        Public ReadOnly Value As Object

        Friend Sub New(ByVal value As Object)
            Me.Value = value
        End Sub
    End Class

End Namespace
