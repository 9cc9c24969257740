''' <summary>
''' Shows the rows of the vahy table in ListView1 and lets the user add, edit or delete them. Adding
''' and editing both open VahyAdd modally, with -1 for adding or with the id read from column 0 of
''' the first selected item. Each then disposes the dialog and calls LoadData. Deleting asks for
''' confirmation, runs a parameterized delete by that id and also reloads. LoadData is the only
''' place the list is filled, so the list shows the table as it was at the last reload.
''' </summary>
Public Class Vahy
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Vahy_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
    End Sub

    ''' <summary>
    ''' Rebuilds the list with one item per row, taking the first four fields as text. Fields 0, 2
    ''' and 3 must be 32-bit integers and field 1 a string, so a null or differently typed value
    ''' throws and stops the fill at that row.
    ''' </summary>
    Private Sub LoadData()
        Dim myConnection As New OleDb.OleDbConnection(database.ConnStr)
        Dim myCommand As New OleDb.OleDbCommand("Select * FROM vahy", myConnection)
        Dim MyDataReader As OleDb.OleDbDataReader
        Try
            myConnection.Open()
            ' EndUpdate in the inner Finally pairs with this call. If Open fails, neither call
            ' runs.
            ListView1.BeginUpdate()
            Try
                MyDataReader = myCommand.ExecuteReader()
                ' Clearing only after the reader opens keeps the old items on screen when the
                ' query itself fails.
                ListView1.Items.Clear()
                Dim t As String()
                Do While MyDataReader.Read = True
                    t = New String(3) {}
                    ' Column 0 holds the id that the edit, double-click and delete handlers read
                    ' back and convert with CInt.
                    t(0) = CStr(MyDataReader.GetInt32(0))
                    t(1) = MyDataReader.GetString(1)
                    t(2) = CStr(MyDataReader.GetInt32(2))
                    t(3) = CStr(MyDataReader.GetInt32(3))
                    ListView1.Items.Add(New ListViewItem(t))
                Loop

                MyDataReader.Close()

            Catch ex As Exception
                MsgBox(ex.Message & vbCr & vbCr & Environment.StackTrace, MsgBoxStyle.Critical, "Chyba")
            Finally
                ' The list is drawn again after a read error too, with the rows read before it.
                ListView1.EndUpdate()
            End Try
            myConnection.Close()
            myConnection.Dispose()
        Catch ex As Exception
            ' Reached when opening the connection fails, since the inner Catch handles every error
            ' after that.
            MsgBox(ex.Message & vbCr & vbCr & Environment.StackTrace, MsgBoxStyle.Critical, "Chyba")

        End Try

    End Sub

    ''' <summary>
    ''' Paints a translucent teal-to-powder-blue gradient (alpha 80 and 40) across the client area,
    ''' from upper right to lower left. A new brush is made and disposed on each paint.
    ''' </summary>
    Private Sub Vahy_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim brush As System.Drawing.Drawing2D.LinearGradientBrush
        Dim colorStart As Color = System.Drawing.Color.FromArgb(80, Color.Teal)
        Dim colorEnd As Color = System.Drawing.Color.FromArgb(40, Color.PowderBlue)

        brush = New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, _
                                                                                colorStart, colorEnd, System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)

        e.Graphics.FillRectangle(brush, Me.ClientRectangle)
        brush.Dispose()
    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim oForm As VahyAdd
        ' -1 takes the place of the row id that the edit handlers pass.
        oForm = New VahyAdd(-1)
        oForm.ShowDialog()
        oForm.Dispose()
        ' The list is reloaded whether the dialog was confirmed or cancelled, because the
        ' ShowDialog result is not checked.
        LoadData()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim oForm As VahyAdd
        If ListView1.SelectedItems.Count > 0 Then


            Dim id As Integer
            ' Only the first selected item counts. When nothing is selected this button does
            ' nothing, unlike the double-click handler.
            id = CInt(ListView1.Items(ListView1.SelectedItems(0).Index).SubItems(0).Text)
            oForm = New VahyAdd(id)
            oForm.ShowDialog()
            oForm.Dispose()
            LoadData()
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If ListView1.SelectedItems.Count > 0 Then
            If MsgBox("Opravdu položku smazat ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Smazat") = MsgBoxResult.Yes Then


                Dim dbid As String
                dbid = ListView1.Items(ListView1.SelectedItems(0).Index).SubItems(0).Text
                Dim SqlCmd As String = ""

                SqlCmd = "delete from vahy where id=?"
                Dim myConnection As New OleDb.OleDbConnection(database.ConnStr)
                Try
                    Dim myCommand As New OleDb.OleDbCommand(SqlCmd, myConnection)
                    ' OleDb matches ? placeholders by position, so this single value fills the id.
                    myCommand.Parameters.AddWithValue("?", CInt(dbid))
                    myConnection.Open()
                    myCommand.ExecuteNonQuery()

                Catch ex As Exception
                    MsgBox(ex.Message & vbCr & vbCr & Environment.StackTrace, MsgBoxStyle.Critical, "Chyba")
                Finally
                    myConnection.Close()
                    myConnection.Dispose()
                End Try

                ' Runs even when the delete failed, so the list still matches the table.
                LoadData()
            End If
        Else
            MsgBox("Vyberte položku ze seznamu", MsgBoxStyle.Information, "Smazat")
        End If
    End Sub
    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Setting DialogResult closes the form when it was opened with ShowDialog.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick

        If ListView1.SelectedItems.Count > 0 Then
            Dim id As Integer
            Dim oForm As VahyAdd

            id = CInt(ListView1.Items(ListView1.SelectedItems(0).Index).SubItems(0).Text)
            oForm = New VahyAdd(id)
            oForm.ShowDialog()
            oForm.Dispose()
            LoadData()


        Else
            MsgBox("Vyberte položku ze seznamu", MsgBoxStyle.Information, "Oprava")

        End If
    End Sub
End Class
