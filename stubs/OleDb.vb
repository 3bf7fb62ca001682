' Stand-in for System.Data.OleDb, which Mono lacks: the Data Source is an SQLite file, via Mono.Data.Sqlite.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb
    Public Enum OleDbType
        [Integer]
        VarWChar
    End Enum

    Public Class OleDbConnection
        Public Property ConnectionString As String
    End Class

    Public Class OleDbParameterCollection
        Inherits Collections.Generic.List(Of SqliteParameter)

        ''' <summary>
        ''' Name, type and size are dropped and only the source column is kept, unlike
        ''' System.Data.OleDb, whose Add sets all four.
        ''' </summary>
        Public Overloads Sub Add(name As String, type As OleDbType, size As Integer, sourceColumn As String)
            Add(New SqliteParameter With {.SourceColumn = sourceColumn})
        End Sub
    End Class

    Public Class OleDbCommand
        Public ReadOnly Parameters As New OleDbParameterCollection
        Friend ReadOnly Text As String, Connection As OleDbConnection

        Public Sub New(text As String, connection As OleDbConnection)
            Me.Text = text
            Me.Connection = connection
        End Sub

        Friend Function Sqlite(c As SqliteConnection) As SqliteCommand
            Sqlite = New SqliteCommand(Text, c)
            Sqlite.Parameters.AddRange(Parameters.ToArray)
        End Function
    End Class

    Public Class OleDbDataAdapter
        Public SelectCommand, InsertCommand, UpdateCommand, DeleteCommand As OleDbCommand

        ''' <summary>
        ''' Returns nothing, unlike the real Fill, which returns the number of rows added.
        ''' </summary>
        Public Sub Fill(dataSet As DataSet, srcTable As String)
            Sqlite().Fill(dataSet, srcTable)
        End Sub

        Public Sub Update(dataSet As DataSet, srcTable As String)
            Sqlite().Update(dataSet, srcTable)
        End Sub

        ' A new file gets its tables from the schema beside it: same name, .sql.
        Private Function Sqlite() As SqliteDataAdapter
            Dim c As New SqliteConnection(SelectCommand.Connection.ConnectionString)
            c.Open()
            If c.GetSchema("Tables").Rows.Count = 0 Then Call New SqliteCommand(IO.File.ReadAllText(c.DataSource & ".sql"), c).ExecuteNonQuery()
            c.Close()
            Return New SqliteDataAdapter With {.SelectCommand = SelectCommand.Sqlite(c), .InsertCommand = InsertCommand.Sqlite(c),
                .UpdateCommand = UpdateCommand.Sqlite(c), .DeleteCommand = DeleteCommand.Sqlite(c)}
        End Function
    End Class
End Namespace
