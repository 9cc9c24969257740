' Dialog for adding or editing one row of the vahy table. The constructor picks the mode: with an
' id it loads that row into the controls, and without one it starts a new record. Button1 saves
' through an insert or an update and closes with OK only if the save succeeds, while Button4
' cancels. checkIP looks for another row that already uses a given IP address.
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb
Public Class VahyAdd
    Dim isNew As Boolean = False
    Public Sub New(Optional ByVal idVahy As Integer = -1)
        InitializeComponent()
        ' -1 is the sentinel for a new record, and any other value is treated as the id of an
        ' existing row.
        isNew = (idVahy = -1)
        If Not isNew Then
            Dim conn As New OleDbConnection(database.ConnStr)
            Dim cmd As New OleDbCommand("Select * FROM vahy where id=" & idVahy & "", conn)
            Try
                conn.Open()
                Try
                    Dim reader As OleDbDataReader = cmd.ExecuteReader()
                    ' Columns are read by position: 0 is the id, 1 the description, 2 the COM port
                    ' number and 3 the protocol index into sProto. If no row matches, the controls
                    ' keep their current values.
                    If reader.Read() Then
                        puvID.Text = reader.GetInt32(0).ToString
                        aPopis.Text = reader.GetString(1)
                        comP.Value = reader.GetInt32(2)
                        sProto.SelectedIndex = reader.GetInt32(3)
                    End If
                    reader.Close()
                Catch ex As Exception
                    ' A read error is reported here, and the connection below is still closed.
                    MsgBox(ex.Message & vbCr & vbCr & Environment.StackTrace, MsgBoxStyle.Critical, "Chyba")
                End Try
                conn.Close()
                conn.Dispose()
            Catch e As Exception
                MsgBox(e.Message & vbCr & vbCr & Environment.StackTrace, MsgBoxStyle.Critical, "Chyba")

            End Try
        Else
            ' A new record defaults to the first protocol in the list.
            sProto.SelectedIndex = 0
        End If

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    Private Sub VahyAdd_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim LGBrush As New LinearGradientBrush(Me.ClientRectangle, _
      Color.FromArgb(80, Color.Teal), _
      Color.FromArgb(40, Color.PowderBlue), _
      LinearGradientMode.BackwardDiagonal)
        ' Each Paint call fills the whole client area with the translucent gradient, and the brush
        ' is disposed afterwards.
        e.Graphics.FillRectangle(LGBrush, Me.ClientRectangle)
        LGBrush.Dispose()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim strSQL = ""
        If aPopis.Text.Length <> 0 Then
            If isNew Then
                ' OleDb matches the ? placeholders by position, not by name, so the parameters
                ' must be added in the order popis, comport, typp, and then id for an update.
                strSQL = "insert into vahy (popis, comport, typp) values (?, ?, ?)"
            Else
                strSQL = "update vahy set popis=?,  comport=?, typp=? where id=?"
            End If
            Dim conn As New OleDbConnection(database.ConnStr)
            Try
                Dim com As New OleDbCommand(strSQL, conn)
                com.Parameters.AddWithValue("@popis", aPopis.Text)
                com.Parameters.AddWithValue("@comport", comP.Value)
                com.Parameters.AddWithValue("@typp", sProto.SelectedIndex)
                If Not isNew Then
                    ' The id comes from puvID, which the constructor filled. Non-numeric text
                    ' makes CInt throw, and the Catch below reports it.
                    com.Parameters.AddWithValue("@id", CInt(puvID.Text))
                End If
                conn.Open()
                com.ExecuteNonQuery()
            Catch exp As Exception
                MsgBox(exp.Message & vbCr & vbCr & Environment.StackTrace, MsgBoxStyle.Critical, "Chyba")
                ' Not saved: the dialog stays open.
                Exit Sub
            Finally
                conn.Close()
                conn.Dispose()
            End Try
            ' This line is reached only after ExecuteNonQuery succeeds, because the Catch exits
            ' first. Setting DialogResult closes the modal dialog.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            ' An empty description blocks saving and leaves the dialog open.
            MsgBox("Popis musí být vyplněn", MsgBoxStyle.Information, "Uložení")
        End If
    End Sub
    ''' <summary>
    ''' Returns False and names the matching row's description when any row already has this ipadd.
    ''' If a database error occurs, it is reported and True is still returned.
    ''' </summary>
    Private Function checkIP(ByVal ipa As String)
        Dim ret As Boolean = True
        Dim conn As New OleDbConnection(database.ConnStr)
        Dim cmd As New OleDbCommand("Select * FROM vahy where ipadd=?", conn)
        cmd.Parameters.AddWithValue("@ipadd", ipa)
        Try
            conn.Open()
            Try
                Dim reader As OleDbDataReader = cmd.ExecuteReader()
                If reader.Read() Then
                    ret = False
                    MsgBox("IP adresa " & ipa & " je již použita pro " & reader.GetString(1) & ".", MsgBoxStyle.Critical, "Chyba")
                End If
                reader.Close()
            Catch ex As Exception
                MsgBox(ex.Message & vbCr & vbCr & Environment.StackTrace, MsgBoxStyle.Critical, "Chyba")
            End Try
            conn.Close()
            conn.Dispose()
        Catch e As Exception
            MsgBox(e.Message & vbCr & vbCr & Environment.StackTrace, MsgBoxStyle.Critical, "Chyba")

        End Try
        Return ret
    End Function

    Private Sub Button4_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    Private Sub VahyAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
