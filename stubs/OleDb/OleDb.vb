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

        ' Only the Data Source is handed on; Jet's Provider, User Id and Password mean nothing to SQLite.
        Friend Function ToSqlite() As Mono.Data.Sqlite.SqliteConnection
            Dim jet As New Common.DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
            Return New Mono.Data.Sqlite.SqliteConnection(New Common.DbConnectionStringBuilder From {{"Data Source", jet("Data Source")}}.ConnectionString)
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

        Public Sub New(ByVal sql As String)
            Me.Sql = sql
        End Sub

        ' Each @name placeholder becomes SQLite's nameless ?, which takes the parameter of the
        ' same position, as in Jet.
        Friend Function ToSqlite() As Mono.Data.Sqlite.SqliteCommand
            Dim command As New Mono.Data.Sqlite.SqliteCommand(Text.RegularExpressions.Regex.Replace(Sql, "@\w+", "?"), Connection.ToSqlite)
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

        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Return Sqlite.Fill(dataSet)
        End Function

        Public Function Update(ByVal dataSet As DataSet) As Integer
            Return Sqlite.Update(dataSet)
        End Function

        Private Function Sqlite() As Mono.Data.Sqlite.SqliteDataAdapter
            Return New Mono.Data.Sqlite.SqliteDataAdapter With {.SelectCommand = SelectCommand?.ToSqlite, .InsertCommand = InsertCommand?.ToSqlite,
                .UpdateCommand = UpdateCommand?.ToSqlite, .DeleteCommand = DeleteCommand?.ToSqlite, .MissingSchemaAction = MissingSchemaAction}
        End Function
    End Class

End Namespace
