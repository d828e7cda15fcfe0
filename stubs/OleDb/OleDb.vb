' Stand-in for the OleDb provider (System.Data.OleDb) on hosts that have none: Mono does not
' implement it and no Jet engine runs on Linux. It holds only the members that CyviMex calls and
' hands the work on to SQLite through Mono.Data.Sqlite: the file that the connection string's
' Data Source names is the SQLite database, and Fill and Update are SqliteDataAdapter's own.
Namespace Global.System.Data.OleDb

    ' Each type stands for the DbType of the same value.
    Public Enum OleDbType
        VarChar = DbType.AnsiString
        [Integer] = DbType.Int32
        [Boolean] = DbType.Boolean
        [Date] = DbType.DateTime
    End Enum

    Public Class OleDbConnection
        Public Property ConnectionString As String
        Private Sqlite As Mono.Data.Sqlite.SqliteConnection

        ' Only the Data Source is handed on; Jet's Provider, User Id and Password mean nothing to SQLite.
        ' Every command of this connection runs on the same SQLite connection, which @@IDENTITY needs.
        Friend Function ToSqlite() As Mono.Data.Sqlite.SqliteConnection
            If Sqlite Is Nothing Then
                Dim jet As New Common.DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
                Sqlite = New Mono.Data.Sqlite.SqliteConnection(New Common.DbConnectionStringBuilder From {{"Data Source", jet("Data Source")}}.ConnectionString)
            End If
            Return Sqlite
        End Function
    End Class

    Public Class OleDbParameterCollection
        Inherits Collections.Generic.List(Of Mono.Data.Sqlite.SqliteParameter)

        ' The name is left out: Jet binds parameters by position, not by name.
        Public Overloads Sub Add(ByVal name As String, ByVal type As OleDbType, ByVal size As Integer, ByVal sourceColumn As String)
            Add(New Mono.Data.Sqlite.SqliteParameter(CType(type, DbType), size, sourceColumn))
        End Sub
    End Class

    Public Class OleDbCommand
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection
        Private ReadOnly Sql As String

        Public Sub New(ByVal sql As String, Optional ByVal connection As OleDbConnection = Nothing)
            Me.Sql = sql
            Me.Connection = connection
        End Sub

        ' Runs on the connection that the adapter has open while it updates.
        Public Function ExecuteScalar() As Object
            Return ToSqlite.ExecuteScalar
        End Function

        ' Jet's @@IDENTITY, the last number given on the connection, is SQLite's last_insert_rowid().
        ' Each @name placeholder becomes SQLite's nameless ?, which takes the parameter of the
        ' same position, as in Jet.
        Friend Function ToSqlite() As Mono.Data.Sqlite.SqliteCommand
            Dim command As New Mono.Data.Sqlite.SqliteCommand(Text.RegularExpressions.Regex.Replace(Sql.Replace("@@IDENTITY", "last_insert_rowid()"), "@\w+", "?"), Connection.ToSqlite)
            command.Parameters.AddRange(Parameters.ToArray)
            Return command
        End Function
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand
        Public Property InsertCommand As OleDbCommand
        Public Property UpdateCommand As OleDbCommand
        Public Property DeleteCommand As OleDbCommand
        Public Property MissingSchemaAction As MissingSchemaAction = MissingSchemaAction.Add
        Public Event RowUpdated(ByVal sender As Object, ByVal e As OleDbRowUpdatedEventArgs)

        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Return Sqlite.Fill(dataSet)
        End Function

        Public Function Update(ByVal dataSet As DataSet) As Integer
            Return Sqlite.Update(dataSet)
        End Function

        Private Function Sqlite() As Mono.Data.Sqlite.SqliteDataAdapter
            Dim adapter As New Mono.Data.Sqlite.SqliteDataAdapter With {.SelectCommand = SelectCommand?.ToSqlite, .InsertCommand = InsertCommand?.ToSqlite,
                .UpdateCommand = UpdateCommand?.ToSqlite, .DeleteCommand = DeleteCommand?.ToSqlite, .MissingSchemaAction = MissingSchemaAction}
            AddHandler adapter.RowUpdated, Sub(sender, e) RaiseEvent RowUpdated(Me, New OleDbRowUpdatedEventArgs(e))
            Return adapter
        End Function
    End Class

    ' The same row, statement and command as SQLite's event, seen through the OleDb type.
    Public Class OleDbRowUpdatedEventArgs
        Inherits Common.RowUpdatedEventArgs

        Friend Sub New(ByVal e As Common.RowUpdatedEventArgs)
            MyBase.New(e.Row, e.Command, e.StatementType, e.TableMapping)
        End Sub
    End Class

End Namespace
