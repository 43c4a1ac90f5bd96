' Stand-in for InTheHand.AdoceNet (InTheHand's ADOCE recordset library), which no registry serves:
' the members MediCalc calls, handing the work to Mono.Data.Sqlite.
Namespace InTheHand.AdoceNet

    Public Enum LockType
        Optimistic = 3
    End Enum

    ''' <summary>
    ''' The database file that recordsets read and write; the data adapters can read it too.
    ''' </summary>
    Public Class Connection
        Inherits InTheHand.Data.Adoce.AdoceConnection

        Public Sub New(ByVal path As String)
            MyBase.New(path)
        End Sub

        ''' <summary>
        ''' A command on this file in which each ? takes the next of the values.
        ''' </summary>
        Friend Function Command(ByVal commandText As String, ByVal values() As Object) As SqliteCommand
            Dim sqliteCommand As New SqliteCommand(commandText, Sqlite)
            For Each value As Object In values
                sqliteCommand.Parameters.Add(New SqliteParameter With {.Value = value})
            Next
            Return sqliteCommand
        End Function

        ''' <summary>
        ''' Runs statements that return no rows. Each ? in the text takes the next of the values.
        ''' </summary>
        Public Function Execute(ByVal commandText As String, ByVal ParamArray values() As Object) As Integer
            Using sqliteCommand As SqliteCommand = Command(commandText, values)
                Return sqliteCommand.ExecuteNonQuery()
            End Using
        End Function
    End Class

    ''' <summary>
    ''' The rows of a select, read one at a time. Every recordset may be updated: Update writes the
    ''' current row back to the table that the select names.
    ''' </summary>
    Public Class Recordset
        Private connection As Connection
        Private table As String
        Private rows As DataTable
        Private position As Integer

        Public Sub Open(ByVal source As String, ByVal activeConnection As Connection)
            Open(source, activeConnection, LockType.Optimistic, CommandType.Text)
        End Sub

        ''' <summary>
        ''' Each ? in the select takes the next of the values.
        ''' </summary>
        Public Sub Open(ByVal source As String, ByVal activeConnection As Connection, ByVal lockType As LockType, ByVal options As CommandType, ByVal ParamArray values() As Object)
            connection = activeConnection
            table = Text.RegularExpressions.Regex.Match(source, "\bfrom\s+(\w+)", Text.RegularExpressions.RegexOptions.IgnoreCase).Groups(1).Value
            rows = New DataTable()
            Using adapter As New SqliteDataAdapter(activeConnection.Command(source, values))
                adapter.Fill(rows)
            End Using
            position = 0
        End Sub

        Public ReadOnly Property Fields(ByVal index As Integer) As Field
            Get
                Return New Field(rows.Rows(position), index)
            End Get
        End Property

        Public ReadOnly Property EOF() As Boolean
            Get
                Return position >= rows.Rows.Count
            End Get
        End Property

        Public Sub MoveNext()
            position += 1
        End Sub

        ''' <summary>
        ''' Writes every column of the current row to the table's row with the same first column,
        ''' which is the table's key.
        ''' </summary>
        Public Sub Update()
            Dim row As DataRow = rows.Rows(position)
            Dim assignments = rows.Columns.Cast(Of DataColumn).Skip(1).Select(Function(column) column.ColumnName & " = ?")
            connection.Execute("update " & table & " set " & String.Join(", ", assignments) & " where " & rows.Columns(0).ColumnName & " = ?", row.ItemArray.Skip(1).Concat({row(0)}).ToArray())
        End Sub

        Public Sub Close()
            rows = Nothing
        End Sub
    End Class

    ''' <summary>
    ''' One column of the current row.
    ''' </summary>
    Public Class Field
        Private ReadOnly row As DataRow
        Private ReadOnly index As Integer

        Friend Sub New(ByVal currentRow As DataRow, ByVal columnIndex As Integer)
            row = currentRow
            index = columnIndex
        End Sub

        Public Property Value() As Object
            Get
                Return row(index)
            End Get
            Set(ByVal newValue As Object)
                row(index) = newValue
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return Value.ToString()
        End Function
    End Class

End Namespace
