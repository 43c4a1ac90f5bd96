' Stand-in for InTheHand.Data.Adoce (InTheHand's ADOCE data provider), which no registry serves:
' the members MediCalc calls, handing the work to Mono.Data.Sqlite.
Namespace InTheHand.Data.Adoce

    ''' <summary>
    ''' The database file that the data adapters read.
    ''' </summary>
    Public Class AdoceConnection
        Friend ReadOnly Sqlite As SqliteConnection

        Public Sub New(ByVal path As String)
            Sqlite = New SqliteConnection("Data Source=" & path)
            Sqlite.Open()
        End Sub
    End Class

    ''' <summary>
    ''' Fills a DataSet table with the rows that its select statement returns.
    ''' </summary>
    Public Class AdoceDataAdapter
        Private ReadOnly selectText As String
        Private ReadOnly connection As AdoceConnection

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As AdoceConnection)
            selectText = selectCommandText
            connection = selectConnection
        End Sub

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Using adapter As New SqliteDataAdapter(selectText, connection.Sqlite)
                Return adapter.Fill(dataSet, srcTable)
            End Using
        End Function
    End Class

End Namespace
