' Stand-in for System.Data.OleDb with the Jet provider, which is a Windows DLL and can't run here.
' It holds only the members that the program calls and hands the work on to SQLite through
' Mono.Data.Sqlite: the database is an SQLite file made by src/schema.sql. The program's Access SQL
' runs as written, but for Mid(), which becomes substr(), and #MM/dd/yyyy# date literals, which become
' the text that a Date parameter is stored as. As Jet's through OleDb, numbers come back as Decimal.
Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Friend Sqlite As Global.Mono.Data.Sqlite.SqliteConnection

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Takes the Data Source out of an Access connection string; its backslashes are path separators.
        ''' </summary>
        Public Sub New(ByVal connectionString As String)
            Dim file As String = Text.RegularExpressions.Regex.Match(connectionString, "Data Source='?([^';]*)").Groups(1).Value
            Sqlite = New Global.Mono.Data.Sqlite.SqliteConnection("Data Source=" & file.Replace("\", "/") & ";FailIfMissing=True")
        End Sub

        Public Sub Open()
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Sqlite.Dispose()
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Friend Sqlite As Global.Mono.Data.Sqlite.SqliteCommand

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            cmdText = Text.RegularExpressions.Regex.Replace(cmdText, "\bMid\(", "substr(", Text.RegularExpressions.RegexOptions.IgnoreCase)
            cmdText = Text.RegularExpressions.Regex.Replace(cmdText, "#(\d\d)/(\d\d)/(\d{4})#", "'$3-$1-$2 00:00:00'")
            Sqlite = New Global.Mono.Data.Sqlite.SqliteCommand(cmdText, connection.Sqlite)
        End Sub

        Public ReadOnly Property Parameters As New OleDbParameterCollection With {.Command = Me}

        Public Function ExecuteNonQuery() As Integer
            Return Sqlite.ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object
            Return Sqlite.ExecuteScalar()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Sqlite.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' As OleDb's, the parameters take the ? placeholders in the order they are added; names are not used.
    ''' </summary>
    Public Class OleDbParameterCollection
        Friend Command As OleDbCommand

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Command.Sqlite.Parameters.Add(New Global.Mono.Data.Sqlite.SqliteParameter With {.Value = value})
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable

        Private ReadOnly command As OleDbCommand

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            Me.New(New OleDbCommand(selectCommandText, selectConnection))
        End Sub

        Public Sub New(ByVal selectCommand As OleDbCommand)
            command = selectCommand
        End Sub

        ''' <summary>
        ''' Adds the rows read to the table srcTable of dataSet, which is made when it isn't there, with
        ''' its numeric columns typed Decimal.
        ''' </summary>
        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Dim read As New DataTable
            Using da As New Global.Mono.Data.Sqlite.SqliteDataAdapter(command.Sqlite)
                da.Fill(read)
            End Using
            If Not dataSet.Tables.Contains(srcTable) Then
                Dim table As DataTable = dataSet.Tables.Add(srcTable)
                For Each col As DataColumn In read.Columns
                    Dim numeric As Boolean = {GetType(Double), GetType(Single), GetType(Long), GetType(Integer), GetType(Short)}.Contains(col.DataType)
                    table.Columns.Add(col.ColumnName, If(numeric, GetType(Decimal), col.DataType))
                Next
            End If
            For Each row As DataRow In read.Rows
                dataSet.Tables(srcTable).LoadDataRow(row.ItemArray, True)
            Next
            Return read.Rows.Count
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            command.Dispose()
        End Sub
    End Class

End Namespace
