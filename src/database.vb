Imports System.Data.OleDb

''' <summary>
''' Opens OLE DB connections to the Jet database Data/database.mdb under Form1.FullPath.
''' </summary>
Class database
    Public Shared ConnStr As String = "provider=microsoft.jet.oledb.4.0;data source=" & Form1.FullPath & "/Data/database.mdb"

    Public Function openDB() As OleDbConnection

        Dim conn As New OleDbConnection(ConnStr)
        Try
            conn.Open()

        Catch ex As Exception
            MsgBox("Nepodařilo se otevřít soubor databáze.")
        End Try

        ' Returned even when Open failed, so callers may get a closed connection.
        Return conn

    End Function

End Class
