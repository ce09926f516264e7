' Stand-in for System.Data.OracleClient. Oracle, its server and its client library can't be had
' here, so each call is handed to MariaDB through MySqlConnector, in a session that runs with
' sql_mode=ORACLE so that NVL, DUAL, SYSDATE, TO_CHAR, NUMBER and VARCHAR2 work as written.
' Only the members that ST0301 calls are here.
Imports System.Data.Common
Imports System.Text
Imports MySqlConnector

Namespace System.Data.OracleClient

    Public NotInheritable Class OracleConnection
        Friend ReadOnly mcnn As New MySqlConnection()

        ''' <summary>
        ''' Oracle's form: "Data Source=host[:port]/service;User ID=...;Password=...". The service is
        ''' the MariaDB database of the same name.
        ''' </summary>
        Public Property ConnectionString As String = ""

        Public ReadOnly Property State As ConnectionState
            Get
                Return mcnn.State
            End Get
        End Property

        Public Sub Open()
            ' Unlike the library, which hands the string to the Oracle client, this stub parses it
            ' itself. It needs "Data Source" and "User ID" keys and takes the text after the last
            ' slash as the database.
            Dim oracle As New DbConnectionStringBuilder() With {.ConnectionString = ConnectionString}
            Dim mysql As New MySqlConnectionStringBuilder()
            Dim source As String() = CStr(oracle("Data Source")).Split("/"c)
            Dim host As String() = source(0).Split(":"c)
            mysql.Server = host(0)
            ' An explicit port is kept. Otherwise the MySqlConnector default port is used, not
            ' Oracle's.
            If host.Length > 1 Then mysql.Port = CUInt(host(1))
            mysql.Database = source(source.Length - 1)
            mysql.UserID = CStr(oracle("User ID"))
            If oracle.ContainsKey("Password") Then mysql.Password = CStr(oracle("Password"))
            mcnn.ConnectionString = mysql.ConnectionString
            mcnn.Open()
            Using cmd As New MySqlCommand("SET SESSION sql_mode = 'ORACLE'", mcnn)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        Public Sub Close()
            mcnn.Close()
        End Sub
    End Class

    Public NotInheritable Class OracleCommand
        Private ReadOnly mcmd As New MySqlCommand()

        Public Sub New()
        End Sub

        Public Sub New(ByVal commandText As String, ByVal connection As OracleConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        ''' <summary>SQL with Oracle's :name markers.</summary>
        Public Property CommandText As String = ""
        Public Property Connection As OracleConnection

        ''' <summary>
        ''' This gives MySqlConnector's collection, not an OracleParameterCollection, so only its
        ''' members, such as AddWithValue, are there.
        ''' </summary>
        Public ReadOnly Property Parameters As MySqlParameterCollection
            Get
                Return mcmd.Parameters
            End Get
        End Property

        Public Function ExecuteReader() As OracleDataReader
            mcmd.Connection = Connection.mcnn
            mcmd.CommandText = fncMarkers(CommandText)
            Return New OracleDataReader(mcmd.ExecuteReader())
        End Function

        ' Turns each :name outside quotes into MySqlConnector's @name.
        Private Shared Function fncMarkers(ByVal strSQL As String) As String
            Dim sb As New StringBuilder(strSQL)
            Dim blnQuote As Boolean = False
            For i As Integer = 0 To sb.Length - 2
                If sb(i) = "'"c Then
                    blnQuote = Not blnQuote
                ElseIf sb(i) = ":"c AndAlso Not blnQuote AndAlso Char.IsLetter(sb(i + 1)) Then
                    sb(i) = "@"c
                End If
            Next
            Return sb.ToString()
        End Function
    End Class

    Public NotInheritable Class OracleDataReader
        Inherits DbDataReader
        Private ReadOnly mrd As MySqlDataReader

        Friend Sub New(ByVal rd As MySqlDataReader)
            mrd = rd
        End Sub

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return mrd.Depth
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return mrd.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return mrd.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return mrd.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return mrd.RecordsAffected
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return mrd(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return mrd(name)
            End Get
        End Property

        Public Overrides Sub Close()
            mrd.Close()
        End Sub

        Public Overrides Function GetSchemaTable() As DataTable
            Return mrd.GetSchemaTable()
        End Function

        Public Overrides Function NextResult() As Boolean
            Return mrd.NextResult()
        End Function

        Public Overrides Function Read() As Boolean
            Return mrd.Read()
        End Function

        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return mrd.GetBoolean(ordinal)
        End Function

        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return mrd.GetByte(ordinal)
        End Function

        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return mrd.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return mrd.GetChar(ordinal)
        End Function

        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return mrd.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return mrd.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As Date
            Return mrd.GetDateTime(ordinal)
        End Function

        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return mrd.GetDecimal(ordinal)
        End Function

        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return mrd.GetDouble(ordinal)
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return mrd.GetEnumerator()
        End Function

        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Return mrd.GetFieldType(ordinal)
        End Function

        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return mrd.GetFloat(ordinal)
        End Function

        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return mrd.GetGuid(ordinal)
        End Function

        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return mrd.GetInt16(ordinal)
        End Function

        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return mrd.GetInt32(ordinal)
        End Function

        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return mrd.GetInt64(ordinal)
        End Function

        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return mrd.GetName(ordinal)
        End Function

        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            Return mrd.GetOrdinal(name)
        End Function

        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return mrd.GetString(ordinal)
        End Function

        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Return mrd.GetValue(ordinal)
        End Function

        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Return mrd.GetValues(values)
        End Function

        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return mrd.IsDBNull(ordinal)
        End Function
    End Class

End Namespace
