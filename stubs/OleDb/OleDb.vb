' Stand-in for the OLE DB provider and SQL Server, which cannot be had here: the OleDb types and
' members that the program uses, handing every call on to MySqlConnector over MariaDB. The T-SQL
' forms the program sends that MariaDB spells otherwise are rewritten in TSql.Rewrite, in one place.
Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports MySqlConnector

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Gives the program OleDb-named connection, command, parameter, adapter and reader types whose
    ''' work is done by MySqlConnector: each wraps or builds the matching MySql object and forwards
    ''' calls to it. At each execution a command's text passes through TSql.Rewrite and its
    ''' parameter values are copied by position into a fresh MySqlCommand. Every reader gets its own
    ''' connection, opened from the saved connection string and closed with the reader. Both Open
    ''' and the reader connection add NO_BACKSLASH_ESCAPES to the session sql_mode before any
    ''' command runs.
    ''' </summary>
    Public Enum OleDbType
        BigInt = 20
        [Boolean] = 11
        [Char] = 129
        [Currency] = 6
        [Integer] = 3
        LongVarWChar = 203
        [Numeric] = 131
        VarChar = 200
    End Enum

    Public Class OleDbConnection
        Inherits DbConnection

        Friend ReadOnly Inner As New MySqlConnection()
        Private mConnectionString As String = ""

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return mConnectionString
            End Get
            Set(ByVal value As String)
                mConnectionString = value
                Inner.ConnectionString = value
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return Inner.Database
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return Inner.DataSource
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return Inner.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Overrides Sub Open()
            Inner.Open()
            Prepare(Inner)
        End Sub

        ' SQL Server takes a backslash in a literal as it stands.
        Private Shared Sub Prepare(ByVal conn As MySqlConnection)
            Using cmd As New MySqlCommand("SET SESSION sql_mode = CONCAT(@@sql_mode, ',NO_BACKSLASH_ESCAPES')", conn)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        Public Overrides Sub Close()
            Inner.Close()
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Inner.ChangeDatabase(databaseName)
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            ' BeginTransaction always throws NotSupportedException here, whereas OleDbConnection
            ' starts a provider transaction.
            Throw New NotSupportedException()
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function

        ''' <summary>A connection of its own for one reader, as the provider opens one while another reader is open.</summary>
        Friend Function OpenReaderConnection() As MySqlConnection
            Dim conn As New MySqlConnection(mConnectionString)
            conn.Open()
            Prepare(conn)
            Return conn
        End Function
    End Class

    Public Class OleDbCommand
        Inherits DbCommand

        Private mConnection As OleDbConnection
        Private ReadOnly mParameters As New OleDbParameterCollection()

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            mConnection = connection
        End Sub

        Public Overrides Property CommandText As String
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.None

        Public Shadows Property Connection As OleDbConnection
            Get
                Return mConnection
            End Get
            Set(ByVal value As OleDbConnection)
                mConnection = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return mConnection
            End Get
            Set(ByVal value As DbConnection)
                mConnection = CType(value, OleDbConnection)
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return mParameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return mParameters
            End Get
        End Property

        ''' <summary>
        ''' Cancel and Prepare do nothing in this stub, unlike OleDbCommand, which passes them to
        ''' the provider.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        Private Function Build(ByVal conn As MySqlConnection) As MySqlCommand
            ' The text is rewritten by TSql.Rewrite before it runs, whereas OleDbCommand sends it
            ' to the provider unchanged.
            Dim cmd As New MySqlCommand(TSql.Rewrite(CommandText), conn)
            cmd.CommandTimeout = CommandTimeout
            ' Only each parameter's Value is passed on, by position, with Nothing sent as DBNull.
            ' Name, OleDbType, Size and Direction are ignored, so output parameters get no values
            ' back, unlike OleDb, which binds by type and direction.
            For Each p As OleDbParameter In mParameters
                cmd.Parameters.Add(New MySqlParameter() With {.Value = If(p.Value, DBNull.Value)})
            Next
            Return cmd
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using cmd = Build(mConnection.Inner)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using cmd = Build(mConnection.Inner)
                Return cmd.ExecuteScalar()
            End Using
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return CType(ExecuteDbDataReader(CommandBehavior.Default), OleDbDataReader)
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            ' OleDbCommand reads over its own open connection. This stub opens a second connection
            ' from the saved string, so the command's connection may be closed, and a database
            ' chosen with ChangeDatabase does not carry over to the reader.
            Dim conn = mConnection.OpenReaderConnection()
            Try
                Return New OleDbDataReader(Build(conn).ExecuteReader(behavior Or CommandBehavior.CloseConnection))
            Catch
                conn.Dispose()
                Throw
            End Try
        End Function
    End Class

    Public Class OleDbParameter
        Inherits DbParameter

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer, ByVal srcColumn As String)
            ParameterName = name
            OleDbType = dataType
            Me.Size = size
            SourceColumn = srcColumn
        End Sub

        Public Sub New(ByVal parameterName As String, ByVal dbType As OleDbType, ByVal size As Integer, ByVal direction As ParameterDirection, ByVal isNullable As Boolean, ByVal precision As Byte, ByVal scale As Byte, ByVal srcColumn As String, ByVal srcVersion As DataRowVersion, ByVal value As Object)
            Me.New(parameterName, dbType, size, srcColumn)
            Me.Direction = direction
            Me.IsNullable = isNullable
            Me.Precision = precision
            Me.Scale = scale
            SourceVersion = srcVersion
            Me.Value = value
        End Sub

        Public Property OleDbType As OleDbType
        Public Overrides Property DbType As DbType = DbType.Object
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property ParameterName As String = ""
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String = ""
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value As Object

        Public Overrides Sub ResetDbType()
            DbType = DbType.Object
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly mItems As New List(Of OleDbParameter)

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return mItems.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return mItems
            End Get
        End Property

        Public Overrides Function Add(ByVal value As Object) As Integer
            mItems.Add(CType(value, OleDbParameter))
            Return mItems.Count - 1
        End Function

        Public Overrides Sub AddRange(ByVal values As Array)
            For Each v In values
                Add(v)
            Next
        End Sub

        Public Overrides Sub Clear()
            mItems.Clear()
        End Sub

        Public Overrides Function Contains(ByVal value As Object) As Boolean
            Return mItems.Contains(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            CType(mItems, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return mItems.GetEnumerator()
        End Function

        Public Overrides Function IndexOf(ByVal value As Object) As Integer
            Return mItems.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Return mItems.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            mItems.Insert(index, CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(ByVal value As Object)
            mItems.Remove(CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(ByVal index As Integer)
            mItems.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(ByVal parameterName As String)
            ' An unknown name gives index -1, so List throws ArgumentOutOfRangeException here and
            ' in the by-name GetParameter and SetParameter, where OleDbParameterCollection throws
            ' IndexOutOfRangeException.
            mItems.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return mItems(index)
        End Function

        Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Return mItems(IndexOf(parameterName))
        End Function

        Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            mItems(index) = CType(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            mItems(IndexOf(parameterName)) = CType(value, OleDbParameter)
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Inherits DbDataAdapter

        Public Shadows Property SelectCommand As OleDbCommand
            Get
                Return CType(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        Public Shadows Property InsertCommand As OleDbCommand
            Get
                Return CType(MyBase.InsertCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.InsertCommand = value
            End Set
        End Property

        Public Shadows Property UpdateCommand As OleDbCommand
            Get
                Return CType(MyBase.UpdateCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.UpdateCommand = value
            End Set
        End Property

        Public Shadows Property DeleteCommand As OleDbCommand
            Get
                Return CType(MyBase.DeleteCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.DeleteCommand = value
            End Set
        End Property
    End Class

    Public Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly mInner As MySqlDataReader

        Friend Sub New(ByVal inner As MySqlDataReader)
            mInner = inner
        End Sub

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return mInner.Depth
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return mInner.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return mInner.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return mInner.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return mInner.RecordsAffected
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return mInner.GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return mInner.GetValue(mInner.GetOrdinal(name))
            End Get
        End Property

        Public Overrides Sub Close()
            mInner.Close()
        End Sub

        Public Overrides Function GetSchemaTable() As DataTable
            Return mInner.GetSchemaTable()
        End Function

        Public Overrides Function NextResult() As Boolean
            Return mInner.NextResult()
        End Function

        Public Overrides Function Read() As Boolean
            Return mInner.Read()
        End Function

        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return mInner.GetBoolean(ordinal)
        End Function

        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return mInner.GetByte(ordinal)
        End Function

        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return mInner.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return mInner.GetChar(ordinal)
        End Function

        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return mInner.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return mInner.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As Date
            Return mInner.GetDateTime(ordinal)
        End Function

        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return mInner.GetDecimal(ordinal)
        End Function

        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return mInner.GetDouble(ordinal)
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function

        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Return mInner.GetFieldType(ordinal)
        End Function

        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return mInner.GetFloat(ordinal)
        End Function

        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return mInner.GetGuid(ordinal)
        End Function

        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return mInner.GetInt16(ordinal)
        End Function

        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return mInner.GetInt32(ordinal)
        End Function

        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return mInner.GetInt64(ordinal)
        End Function

        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return mInner.GetName(ordinal)
        End Function

        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            Return mInner.GetOrdinal(name)
        End Function

        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return mInner.GetString(ordinal)
        End Function

        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Return mInner.GetValue(ordinal)
        End Function

        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Return mInner.GetValues(values)
        End Function

        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return mInner.IsDBNull(ordinal)
        End Function
    End Class

    ''' <summary>Rewrites the T-SQL forms that the program sends into MariaDB's spelling.</summary>
    Public Module TSql
        Public Function Rewrite(ByVal sql As String) As String
            If sql Is Nothing Then Return sql
            Dim top = Regex.Match(sql, "^\s*select\s+top\s+(\d+)\s+", RegexOptions.IgnoreCase)
            If top.Success Then sql = "select " & sql.Substring(top.Length) & " limit " & top.Groups(1).Value
            Return RewriteCalls(sql)
        End Function

        ' Walks the text outside string literals and rewrites isnull, convert, cast and datediff,
        ' with their arguments rewritten first, and quotes the reserved word SHOW.
        Private Function RewriteCalls(ByVal sql As String) As String
            Dim sb As New Text.StringBuilder()
            Dim i As Integer = 0
            While i < sql.Length
                Dim c = sql(i)
                If c = "'"c Then
                    Dim j = i + 1
                    While j < sql.Length
                        If sql(j) = "'"c Then
                            If j + 1 < sql.Length AndAlso sql(j + 1) = "'"c Then j += 2 : Continue While
                            Exit While
                        End If
                        j += 1
                    End While
                    sb.Append(sql, i, Math.Min(j + 1, sql.Length) - i)
                    i = j + 1
                    Continue While
                End If
                Dim wordStart = i = 0 OrElse Not (Char.IsLetterOrDigit(sql(i - 1)) OrElse sql(i - 1) = "_"c OrElse sql(i - 1) = "."c)
                ' SHOW, a column of tbsystyp, is a reserved word in MariaDB.
                Dim reserved = Regex.Match(sql.Substring(i), "^show\b", RegexOptions.IgnoreCase)
                If reserved.Success AndAlso wordStart Then
                    sb.Append("`" & reserved.Value & "`")
                    i += reserved.Length
                    Continue While
                End If
                Dim m = Regex.Match(sql.Substring(i), "^(isnull|convert|cast|datediff)\s*\(", RegexOptions.IgnoreCase)
                If m.Success AndAlso wordStart Then
                    Dim close = MatchParen(sql, i + m.Length - 1)
                    Dim args = SplitArgs(RewriteCalls(sql.Substring(i + m.Length, close - i - m.Length)))
                    Select Case m.Groups(1).Value.ToLowerInvariant()
                        Case "isnull"
                            sb.Append("ifnull(" & String.Join(",", args) & ")")
                        Case "convert"
                            ' A third style argument, which SQL Server's CONVERT uses to format
                            ' dates, is dropped.
                            sb.Append("cast(" & args(1) & " as " & SqlType(args(0)) & ")")
                        Case "cast"
                            Dim cm = Regex.Match(args(0), "^(.*)\s+as\s+(\w+)\s*(\(\s*\d+\s*\))?\s*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                            sb.Append(If(cm.Success, "cast(" & cm.Groups(1).Value & " as " & SqlType(cm.Groups(2).Value) & ")", "cast(" & args(0) & ")"))
                        Case Else
                            ' The unit is dropped and MariaDB's DATEDIFF counts days from start to
                            ' end, so datediff(day, a, b) matches SQL Server but other units still
                            ' give days.
                            sb.Append("datediff(" & args(2) & "," & args(1) & ")")
                    End Select
                    i = close + 1
                    Continue While
                End If
                sb.Append(c)
                i += 1
            End While
            Return sb.ToString()
        End Function

        Private Function SqlType(ByVal tsqlType As String) As String
            Select Case tsqlType.Trim().ToLowerInvariant()
                Case "int", "bigint", "smallint" : Return "signed"
                Case "varchar", "nvarchar", "char", "nchar" : Return "char"
                Case "datetime" : Return "datetime"
                Case "money" : Return "decimal(19,4)"
                Case Else : Return tsqlType.Trim()
            End Select
        End Function

        Private Function MatchParen(ByVal sql As String, ByVal open As Integer) As Integer
            Dim depth = 0
            Dim inStr = False
            For k = open To sql.Length - 1
                If sql(k) = "'"c Then inStr = Not inStr
                If inStr Then Continue For
                If sql(k) = "("c Then depth += 1
                If sql(k) = ")"c Then depth -= 1 : If depth = 0 Then Return k
            Next
            Throw New ArgumentException("Unbalanced parentheses: " & sql)
        End Function

        Private Function SplitArgs(ByVal text As String) As List(Of String)
            Dim args As New List(Of String)
            Dim depth = 0, start = 0
            Dim inStr = False
            For k = 0 To text.Length - 1
                If text(k) = "'"c Then inStr = Not inStr
                If inStr Then Continue For
                If text(k) = "("c Then depth += 1
                If text(k) = ")"c Then depth -= 1
                If text(k) = ","c AndAlso depth = 0 Then args.Add(text.Substring(start, k - start).Trim()) : start = k + 1
            Next
            args.Add(text.Substring(start).Trim())
            Return args
        End Function
    End Module

End Namespace
