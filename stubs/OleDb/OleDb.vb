' STAND-IN for the Jet OLE DB engine (System.Data.OleDb with microsoft.jet.oledb.4.0), which Mono
' does not implement. Compiled into the program on builds outside Windows only. It hands the work
' to SQLite through Mono.Data.Sqlite: the "data source" of the connection string is the SQLite
' file. It takes the Access SQL that the program holds: "?" placeholders bound by position,
' #...# date literals and "select top N".
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Friend Sqlite As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            Dim file As String = Regex.Match(connectionString, "data source=([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value
            ' Like Jet, a missing database file is an error, not a new empty database.
            Sqlite = New SqliteConnection("Data Source=" & file & ";Version=3;FailIfMissing=True")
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

        ''' <summary>
        ''' Access SQL into SQLite's: #date# literals become ISO text, as dates are stored, and
        ''' "select top N ..." becomes "select ... limit N".
        ''' </summary>
        Friend Shared Function ToSqlite(ByVal sql As String) As String
            sql = Regex.Replace(sql, "#([^#]+)#", Function(m) "'" & ToText(Date.Parse(m.Groups(1).Value, Globalization.CultureInfo.InvariantCulture)) & "'")
            Dim top As Match = Regex.Match(sql, "^\s*select\s+top\s+(\d+)\s+", RegexOptions.IgnoreCase)
            If top.Success Then sql = "select " & sql.Substring(top.Length) & " limit " & top.Groups(1).Value
            Return sql
        End Function

        Friend Shared Function ToText(ByVal d As Date) As String
            Return d.ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
        End Function
    End Class

    Public Class OleDbParameterCollection
        Friend Values As New List(Of Object)

        ''' <summary>The name is not used: OLE DB binds "?" placeholders by position.</summary>
        Public Sub AddWithValue(ByVal name As String, ByVal value As Object)
            Values.Add(value)
        End Sub
    End Class

    Public Class OleDbCommand
        Private ReadOnly cmd As SqliteCommand
        Public ReadOnly Parameters As New OleDbParameterCollection

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            cmd = New SqliteCommand(OleDbConnection.ToSqlite(sql), connection.Sqlite)
        End Sub

        Private Sub Bind()
            cmd.Parameters.Clear()
            For Each v As Object In Parameters.Values
                If TypeOf v Is Date Then v = OleDbConnection.ToText(CDate(v))
                cmd.Parameters.Add(New SqliteParameter With {.Value = v})
            Next
        End Sub

        Public Function ExecuteReader() As OleDbDataReader
            Bind()
            Return New OleDbDataReader(cmd.ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Bind()
            Return cmd.ExecuteNonQuery()
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly rd As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            rd = reader
        End Sub

        Public Function Read() As Boolean
            Return rd.Read()
        End Function

        Public Function IsDBNull(ByVal i As Integer) As Boolean
            Return rd.IsDBNull(i)
        End Function

        Public Function GetInt32(ByVal i As Integer) As Integer
            Return rd.GetInt32(i)
        End Function

        Public Function GetString(ByVal i As Integer) As String
            Return rd.GetString(i)
        End Function

        Public Function GetDouble(ByVal i As Integer) As Double
            Return rd.GetDouble(i)
        End Function

        Public Function GetDateTime(ByVal i As Integer) As Date
            Return rd.GetDateTime(i)
        End Function

        Public Function GetValue(ByVal i As Integer) As Object
            Return rd.GetValue(i)
        End Function

        Public Sub Close()
            rd.Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly adapter As SqliteDataAdapter

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            adapter = New SqliteDataAdapter(OleDbConnection.ToSqlite(sql), connection.Sqlite)
        End Sub

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return adapter.Fill(dataSet, srcTable)
        End Function
    End Class

End Namespace
