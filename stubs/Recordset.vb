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
        ''' Runs statements that return no rows. Each ? in the text takes the next of the values.
        ''' </summary>
        Public Function Execute(ByVal commandText As String, ByVal ParamArray values() As Object) As Integer
            Using command As New SqliteCommand(commandText, Sqlite)
                For Each value As Object In values
                    command.Parameters.Add(New SqliteParameter With {.Value = value})
                Next
                Return command.ExecuteNonQuery()
            End Using
        End Function
    End Class

    ''' <summary>
    ''' The rows of a select, read one at a time. Every recordset may be updated: Update writes the
    ''' current row back to the table that the select names.
    ''' </summary>
    Public Class Recordset
        Private adapter As SqliteDataAdapter
        Private rows As DataTable
        Private position As Integer

        Public Sub Open(ByVal source As String, ByVal activeConnection As Connection)
            Open(source, activeConnection, LockType.Optimistic, CommandType.Text)
        End Sub

        ''' <summary>
        ''' Each ? in the select takes the next of the values.
        ''' </summary>
        Public Sub Open(ByVal source As String, ByVal activeConnection As Connection, ByVal lockType As LockType, ByVal options As CommandType, ByVal ParamArray values() As Object)
            adapter = New SqliteDataAdapter(source, activeConnection.Sqlite)
            For Each value As Object In values
                adapter.SelectCommand.Parameters.Add(New SqliteParameter With {.Value = value})
            Next
            Dim builder As New SqliteCommandBuilder(adapter)
            rows = New DataTable()
            adapter.Fill(rows)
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

        Public Sub Update()
            adapter.Update(rows)
        End Sub

        Public Sub Close()
            adapter.Dispose()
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
