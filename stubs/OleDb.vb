' Stand-in for System.Data.OleDb, which Mono does not implement. It keeps only the members that
' FormRicette calls and hands the given SQL and its "?" values on to SQLite through Mono.Data.Sqlite.
' Declared here, these classes are taken before System.Data's own.
Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Unlike the real OleDbConnection, which derives from DbConnection and so is IDisposable, this
    ''' class has no Dispose and cannot stand in a Using block.
    ''' </summary>
    Public Class OleDbConnection
        Friend ReadOnly Connection As Mono.Data.Sqlite.SqliteConnection

        ''' <summary>
        ''' The string reaches SQLite unchanged, so it must be in SQLite's form, whereas the real
        ''' OleDbConnection reads an OLE DB string with a Provider key.
        ''' </summary>
        Public Sub New(connectionString As String)
            Connection = New Mono.Data.Sqlite.SqliteConnection(connectionString)
        End Sub

        Public Sub Open()
            Connection.Open()
        End Sub

        Public Sub Close()
            Connection.Close()
        End Sub

        Public Function BeginTransaction() As OleDbTransaction
            Return New OleDbTransaction(Connection.BeginTransaction())
        End Function
    End Class

    ''' <summary>
    ''' Closing the connection before Commit rolls the transaction back.
    ''' </summary>
    Public Class OleDbTransaction
        Friend ReadOnly Transaction As Mono.Data.Sqlite.SqliteTransaction

        Friend Sub New(transaction As Mono.Data.Sqlite.SqliteTransaction)
            Me.Transaction = transaction
        End Sub

        Public Sub Commit()
            Transaction.Commit()
        End Sub
    End Class

    ''' <summary>
    ''' Only ExecuteReader and ExecuteScalar are kept, while the real OleDbCommand also has
    ''' ExecuteNonQuery and constructors without SQL or connection.
    ''' </summary>
    Public Class OleDbCommand
        Private ReadOnly Command As Mono.Data.Sqlite.SqliteCommand
        Public ReadOnly Parameters As OleDbParameterCollection

        Public Sub New(sql As String, connection As OleDbConnection, Optional transaction As OleDbTransaction = Nothing)
            Command = New Mono.Data.Sqlite.SqliteCommand(sql, connection.Connection, transaction?.Transaction)
            Parameters = New OleDbParameterCollection(Command.Parameters)
        End Sub

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Command.ExecuteReader())
        End Function

        Public Function ExecuteScalar() As Object
            Return Command.ExecuteScalar()
        End Function
    End Class

    ''' <summary>
    ''' OleDb binds "?" by position, so each value goes on to SQLite without its name, in the order
    ''' it is added.
    ''' </summary>
    Public Class OleDbParameterCollection
        Private ReadOnly Parameters As Mono.Data.Sqlite.SqliteParameterCollection

        Friend Sub New(parameters As Mono.Data.Sqlite.SqliteParameterCollection)
            Me.Parameters = parameters
        End Sub

        ''' <summary>
        ''' Returns Mono's SqliteParameter where the real method returns an OleDbParameter.
        ''' </summary>
        Public Function AddWithValue(parameterName As String, value As Object) As Mono.Data.Sqlite.SqliteParameter
            Return Parameters.AddWithValue(Nothing, value)
        End Function
    End Class

    ''' <summary>
    ''' Mono's SQLite reader is sealed, so this one hands each call on to it.
    ''' </summary>
    Public Class OleDbDataReader
        Inherits Common.DbDataReader
        Private ReadOnly Reader As Common.DbDataReader

        Friend Sub New(reader As Common.DbDataReader)
            Me.Reader = reader
        End Sub

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return Reader.Depth
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return Reader.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return Reader.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return Reader.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return Reader.RecordsAffected
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return Reader(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(name As String) As Object
            Get
                Return Reader(name)
            End Get
        End Property

        Public Overrides Sub Close()
            Reader.Close()
        End Sub

        Public Overrides Function Read() As Boolean
            Return Reader.Read()
        End Function

        Public Overrides Function NextResult() As Boolean
            Return Reader.NextResult()
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            Return Reader.GetSchemaTable()
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return Reader.GetEnumerator()
        End Function

        Public Overrides Function GetOrdinal(name As String) As Integer
            Return Reader.GetOrdinal(name)
        End Function

        Public Overrides Function GetValues(values() As Object) As Integer
            Return Reader.GetValues(values)
        End Function

        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer() As Byte, bufferOffset As Integer, length As Integer) As Long
            Return Reader.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer() As Char, bufferOffset As Integer, length As Integer) As Long
            Return Reader.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            Return Reader.GetBoolean(ordinal)
        End Function

        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return Reader.GetByte(ordinal)
        End Function

        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return Reader.GetChar(ordinal)
        End Function

        Public Overrides Function GetDateTime(ordinal As Integer) As DateTime
            Return Reader.GetDateTime(ordinal)
        End Function

        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return Reader.GetDecimal(ordinal)
        End Function

        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return Reader.GetDouble(ordinal)
        End Function

        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return Reader.GetFloat(ordinal)
        End Function

        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Return Reader.GetGuid(ordinal)
        End Function

        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return Reader.GetInt16(ordinal)
        End Function

        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            Return Reader.GetInt32(ordinal)
        End Function

        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return Reader.GetInt64(ordinal)
        End Function

        Public Overrides Function GetString(ordinal As Integer) As String
            Return Reader.GetString(ordinal)
        End Function

        Public Overrides Function GetValue(ordinal As Integer) As Object
            Return Reader.GetValue(ordinal)
        End Function

        Public Overrides Function GetName(ordinal As Integer) As String
            Return Reader.GetName(ordinal)
        End Function

        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            Return Reader.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            Return Reader.GetFieldType(ordinal)
        End Function

        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return Reader.IsDBNull(ordinal)
        End Function
    End Class

End Namespace
