' Stand-in for System.Data.OleDb with the Jet 4.0 provider (Access files), which Mono does not implement.
' It opens the file named by "Data Source=" in the Jet connection string as an SQLite file through
' Mono.Data.Sqlite and translates the Jet SQL the code uses: DELETE * FROM, SELECT TOP n, double-quoted
' literals, positional ? parameters, dates (stored as yyyy-MM-dd HH:mm:ss, so they sort by time, and
' read back as Date). Case-insensitive text comes from COLLATE NOCASE in the schema.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Private ReadOnly file As String
        Friend Sqlite As SqliteConnection
        Friend ReadOnly Readers As New List(Of OleDbDataReader)

        Public Sub New(connectionString As String)
            For Each part As String In connectionString.Split(";"c)
                Dim pos As Integer = part.IndexOf("="c)
                If pos > 0 AndAlso part.Substring(0, pos).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then
                    file = part.Substring(pos + 1).Trim()
                End If
            Next
        End Sub

        Public Sub Open()
            If Sqlite IsNot Nothing Then Throw New InvalidOperationException("The connection is already open.")
            ' The program and the service use the same files at once: WAL lets a reader stay open
            ' while another connection writes, and the busy timeout waits out a concurrent writer.
            ' The mode goes in the connection string because Mono.Data.Sqlite's Open sets it each time.
            Dim con As New SqliteConnection("Data Source=" & file & ";FailIfMissing=True;Journal Mode=WAL")
            con.Open()
            Using cmd As New SqliteCommand("PRAGMA busy_timeout=30000", con)
                cmd.ExecuteNonQuery()
            End Using
            Sqlite = con
        End Sub

        ''' <summary>
        ''' Closes the readers still open on this connection first. Closing a connection that is not
        ''' open does nothing, as in OleDb.
        ''' </summary>
        Public Sub Close()
            For Each r As OleDbDataReader In Readers.ToArray()
                r.Close()
            Next
            If Sqlite IsNot Nothing Then
                Sqlite.Close()
                Sqlite = Nothing
            End If
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Values As New List(Of Object)

        ''' <summary>Jet binds by position: the name is ignored.</summary>
        Public Sub AddWithValue(parameterName As String, value As Object)
            Values.Add(value)
        End Sub
    End Class

    Public Class OleDbCommand
        Private ReadOnly sql As String
        Private ReadOnly connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New(cmdText As String, connection As OleDbConnection)
            sql = cmdText
            Me.connection = connection
        End Sub

        Private Function Prepare() As SqliteCommand
            If connection.Sqlite Is Nothing Then Throw New InvalidOperationException("The connection is not open.")
            Dim cmd As New SqliteCommand(Jet.Translate(sql), connection.Sqlite)
            For Each v As Object In Parameters.Values
                cmd.Parameters.Add(New SqliteParameter With {.Value = Jet.ToSqlite(v)})
            Next
            Return cmd
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = Prepare()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Dim cmd As SqliteCommand = Prepare()
            Return New OleDbDataReader(connection, cmd, cmd.ExecuteReader())
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly connection As OleDbConnection
        Private ReadOnly cmd As SqliteCommand
        Private ReadOnly reader As SqliteDataReader

        Friend Sub New(connection As OleDbConnection, cmd As SqliteCommand, reader As SqliteDataReader)
            Me.connection = connection
            Me.cmd = cmd
            Me.reader = reader
            connection.Readers.Add(Me)
        End Sub

        Public Function Read() As Boolean
            Return reader.Read()
        End Function

        ''' <summary>
        ''' NULL gives DBNull, a date column a Date; whole numbers come as Integer, as Jet's Long.
        ''' </summary>
        Public Function GetValue(ordinal As Integer) As Object
            Dim v As Object = reader.GetValue(ordinal)
            If TypeOf v Is Long AndAlso CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue Then Return CInt(v)
            Return v
        End Function

        Friend Sub Close()
            reader.Close()
            cmd.Dispose()
            connection.Readers.Remove(Me)
        End Sub
    End Class

    ''' <summary>The translation from Jet SQL and values to SQLite.</summary>
    Friend NotInheritable Class Jet
        Private Const DateFormat As String = "yyyy-MM-dd HH:mm:ss"

        ''' <summary>
        ''' Rewrites the text outside literals and [names] (DELETE * FROM, TOP n) and turns every
        ''' literal into a single-quoted one, dates normalised.
        ''' </summary>
        Shared Function Translate(sql As String) As String
            Dim result As New StringBuilder
            Dim plain As New StringBuilder
            Dim top As String = Nothing
            Dim i As Integer = 0
            While i < sql.Length
                Dim c As Char = sql(i)
                If c = """"c OrElse c = "'"c Then
                    Dim literal As New StringBuilder
                    i += 1
                    While i < sql.Length
                        If sql(i) = c Then
                            If i + 1 < sql.Length AndAlso sql(i + 1) = c Then
                                literal.Append(c)
                                i += 1
                            Else
                                Exit While
                            End If
                        Else
                            literal.Append(sql(i))
                        End If
                        i += 1
                    End While
                    result.Append(Plain_Text(plain.ToString(), top))
                    plain.Clear()
                    result.Append("'").Append(CStr(ToSqlite(literal.ToString())).Replace("'", "''")).Append("'")
                ElseIf c = "["c Then
                    Dim close As Integer = sql.IndexOf("]"c, i)
                    If close < 0 Then close = sql.Length - 1
                    plain.Append(sql, i, close - i + 1)
                    i = close
                Else
                    plain.Append(c)
                End If
                i += 1
            End While
            result.Append(Plain_Text(plain.ToString(), top))
            If top IsNot Nothing Then result.Append(" LIMIT ").Append(top)
            Return result.ToString()
        End Function

        Private Shared Function Plain_Text(text As String, ByRef top As String) As String
            text = Regex.Replace(text, "\bDELETE\s+\*\s+FROM\b", "DELETE FROM", RegexOptions.IgnoreCase)
            Dim m As Match = Regex.Match(text, "\bSELECT\s+TOP\s+(\d+)\s", RegexOptions.IgnoreCase)
            If m.Success Then
                top = m.Groups(1).Value
                text = text.Remove(m.Index, m.Length).Insert(m.Index, "SELECT ")
            End If
            Return text
        End Function

        ''' <summary>
        ''' A Date, or a text in the current culture's date format (as CStr(Now) writes it), becomes
        ''' yyyy-MM-dd HH:mm:ss; Nothing becomes NULL.
        ''' </summary>
        Shared Function ToSqlite(value As Object) As Object
            If value Is Nothing Then Return DBNull.Value
            If TypeOf value Is Date Then Return CDate(value).ToString(DateFormat, CultureInfo.InvariantCulture)
            If TypeOf value Is String Then
                Dim culture As DateTimeFormatInfo = DateTimeFormatInfo.CurrentInfo
                Dim patterns As New List(Of String)(culture.GetAllDateTimePatterns("G"))
                patterns.AddRange(culture.GetAllDateTimePatterns("d"))
                Dim d As Date
                If Date.TryParseExact(CStr(value), patterns.ToArray(), culture, DateTimeStyles.AllowWhiteSpaces, d) Then
                    Return d.ToString(DateFormat, CultureInfo.InvariantCulture)
                End If
            End If
            Return value
        End Function
    End Class

End Namespace
