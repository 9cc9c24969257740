' A Windows Forms screen that lists weighing records from the vazeni table between two chosen
' date-times and exports them. loaddata builds the range from the date, hour and minute pickers,
' queries in the order set by the pOrder setting, and fills ListView1 with five columns: id,
' date-time, weights, total and note. The RTF and CSV exports read those ListView columns back
' rather than the database, so they reflect the last load; both add a grand total and include the
' weights column only when expV is "A". Double-click and Button1 both edit the selected row's note
' through poznEdit, store it by id, then reload.
Imports System.Data.OleDb
Public Class historie
    Private MyText As String = ""
    Private MyCsv As String = ""
    Private Sub historie_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' Repaints the whole client area with a translucent teal-to-powder-blue diagonal gradient; the
    ''' brush is created per paint and disposed right after.
    ''' </summary>
    Private Sub historie_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint
        Dim myBrush As Drawing2D.LinearGradientBrush = New Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.FromArgb(80, Color.Teal), Color.FromArgb(40, Color.PowderBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(myBrush, Me.ClientRectangle)
        myBrush.Dispose()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Call loaddata()
    End Sub
    ''' <summary>
    ''' Reloads ListView1 from the database; called by Button6 and after every note edit, so the
    ''' list always reflects the last query rather than local changes.
    ''' </summary>
    Private Sub loaddata()
        Dim conn As OleDbConnection = New OleDbConnection(database.ConnStr)
        ' Parts are joined without zero padding, so hour 7 and minute 5 give "7:5:00"; the start
        ' uses second 00 and the end (below) second 59, making the whole end minute part of the
        ' range.
        Dim odCasti() As String = {CStr(dOD.Value.Year), "-", CStr(dOD.Value.Month), "-", CStr(dOD.Value.Day), " ", CStr(hOD.Value), ":", CStr(miOD.Value), ":00"}
        Dim datumOd As String = ""
        ' The bound 9 must match the 10 parts of odCasti; a part added to the array is dropped
        ' unless the loop grows too.
        For index = 0 To 9
            datumOd = datumOd & odCasti(index)
        Next index

        Dim doCasti() As String = {CStr(dDO.Value.Year), "-", CStr(dDO.Value.Month), "-", CStr(dDO.Value.Day), " ", CStr(hDO.Value), ":", CStr(miDO.Value), ":59"}
        Dim datumDo As String = ""
        For index = 0 To 9
            datumDo = datumDo & doCasti(index)
        Next index

        ' Descending is the default; only a pOrder value of exactly "1" (after trimming) switches
        ' to ascending, and a blank or any other value keeps descending.
        Dim dOrder As String = " desc"
        If Konfigurace.getKonf("pOrder").Trim <> "" Then
            If Konfigurace.getKonf("pOrder").Trim = "1" Then
                dOrder = ""
            End If
        End If
        ' The two range strings are inlined between # delimiters as date literals, and both bounds
        ' are inclusive.
        Dim command As OleDbCommand = New OleDbCommand("Select * FROM vazeni where dt>=#" & datumOd & "# and dt<=#" & datumDo & "# order by dt" & dOrder, conn)
        Try
            conn.Open()
            Try
                Dim dbRst As OleDbDataReader = command.ExecuteReader()
                Dim polozky As New ArrayList()
                Do While dbRst.Read
                    ' Column order is fixed: id as Int32, date-time, weights as a string, total as
                    ' Double, and the note through GetValue so a database null becomes an empty
                    ' string; the exports and the note editors rely on these subitem positions 0
                    ' to 4.
                    polozky.Add(New ListViewItem(New String() {dbRst.GetInt32(0).ToString, dbRst.GetDateTime(1).ToString, dbRst.GetString(2), dbRst.GetDouble(3).ToString, dbRst.GetValue(4).ToString}))
                Loop
                ' Rows are gathered first and added in one AddRange between BeginUpdate and
                ' EndUpdate; because Clear happens only here, a read error leaves the previous
                ' rows on screen.
                With ListView1
                    .Items.Clear()
                    .BeginUpdate()
                    .Items.AddRange(polozky.ToArray(GetType(ListViewItem)))
                    .EndUpdate()
                End With
                dbRst.Close()
            Catch ex As Exception
                MsgBox(ex.Message & vbCr & vbCr & Environment.StackTrace, MsgBoxStyle.Critical, "Chyba")
            End Try
            ' Reached after the inner catch as well, so a failed query still closes the
            ' connection; the outer catch only sees failures of Open itself.
            conn.Close()
            conn.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message & vbCr & vbCr & Environment.StackTrace, MsgBoxStyle.Critical, "Chyba")
        End Try
    End Sub

    ''' <summary>
    ''' Builds a plain-text protocol and saves it as RTF; a cancelled dialog leaves FileName empty
    ''' and nothing is written.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim savedlg = New SaveFileDialog
        With savedlg
            .Filter = "RTF Dokument|*.rtf"
            .Title = "Uložit dokument"
            .ShowDialog()
        End With
        Dim MyText As String = "Protokol vážení" & vbCr & vbCr
        If savedlg.FileName <> "" Then
            MyText = MyText & "Datum a čas".PadRight(20) & " | "
            MyText = MyText & "Celkem".PadRight(8) & " | " & vbCrLf
            If Konfigurace.getKonf("expV").Trim = "A" Then
                MyText = MyText & "Váhy" & vbCr & vbLf
            End If
            ' 33 dashes match the header width: 20 for the date column, 3 for " | ", 8 for the
            ' total and 2 for the trailing " |".
            MyText = MyText & "".PadLeft(33, "-"c) & vbCrLf
            Dim SumItems As Double = 0
            For index = 0 To (ListView1.Items.Count - 1)
                MyText = MyText & ListView1.Items(index).SubItems(1).Text.PadRight(20) & " | "
                MyText = MyText & ListView1.Items(index).SubItems(3).Text.PadLeft(8) & " | " & vbCrLf
                If Konfigurace.getKonf("expV").Trim = "A" Then
                    MyText = MyText & ListView1.Items(index).SubItems(2).Text & vbCrLf
                End If
                If ListView1.Items(index).SubItems(4).Text.Trim <> "" Then
                    MyText = MyText & "Poznámka:" & vbCrLf & ListView1.Items(index).SubItems(4).Text & vbCrLf
                End If
                MyText = MyText & vbCrLf
                MyText = MyText & "".PadLeft(33, "-"c) & vbCrLf

                ' The total is parsed back from the text that loaddata produced with
                ' Double.ToString, so it depends on the current culture for both steps.
                SumItems = SumItems + CDbl(ListView1.Items(index).SubItems(3).Text)
            Next index

            MyText = MyText & "Celkem".PadRight(20) & " | "
            ' "N" adds group separators and two decimals, so 1234.5 prints as "1,234.50" under an
            ' English culture; a wider value simply pushes past the 8-character pad.
            MyText = MyText & SumItems.ToString("N").PadLeft(8) & " | " & vbCrLf & vbCrLf
            MyText = MyText & "Tištěno dne: " & Now.ToString & vbCrLf & vbCrLf

            ' A RichTextBox that is never shown serves only to turn the text into an RTF file
            ' through SaveFile.
            Dim rtfebox As New System.Windows.Forms.RichTextBox
            rtfebox.AppendText(MyText)
            ' A monospaced font keeps the padded columns aligned in the saved document.
            rtfebox.Font = New Font("Lucida Console", 9)
            rtfebox.SaveFile(savedlg.FileName)
            rtfebox.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Writes a semicolon-separated file with each value quoted; the header gains a Vahy column
    ''' only when expV is "A", matching the per-row field.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim savedlg = New SaveFileDialog
        With savedlg
            .Filter = "CSV Dokument|*.csv"
            .Title = "Uložit dokument"
            .ShowDialog()
        End With

        Dim MyCsv As String = ""
        If savedlg.FileName <> "" Then
            MyCsv = MyCsv & "Datum;"
            MyCsv = MyCsv & "Cas;"
            MyCsv = MyCsv & "Celkem;"
            If Konfigurace.getKonf("expV").Trim = "A" Then
                MyCsv = MyCsv & "Vahy;"
            End If
            MyCsv = MyCsv & "Poznamka"
            MyCsv = MyCsv & vbCrLf
            Dim SumItems As Double = 0
            For index = 0 To (ListView1.Items.Count - 1)
                ' The date-time text is split at its first space into date and time, so this
                ' depends on the culture's DateTime.ToString containing a space; without one
                ' IndexOf returns -1 and Substring throws.
                MyCsv = MyCsv & """" & ListView1.Items(index).SubItems(1).Text.Substring(0, ListView1.Items(index).SubItems(1).Text.IndexOf(" ")) & """;"
                MyCsv = MyCsv & """" & ListView1.Items(index).SubItems(1).Text.Substring(ListView1.Items(index).SubItems(1).Text.IndexOf(" ") + 1) & """;"
                MyCsv = MyCsv & """" & ListView1.Items(index).SubItems(3).Text & """;"
                If Konfigurace.getKonf("expV").Trim = "A" Then
                    ' Line breaks become commas (weights) or spaces (note) so each record stays on
                    ' one CSV line; quotes inside a field are doubled.
                    MyCsv = MyCsv & """" & ListView1.Items(index).SubItems(2).Text.Replace(vbCrLf, ",").Replace(vbCr, ",").Replace("""", """""") & """;"
                End If
                ' The note field ends the record, so it has no trailing semicolon.
                MyCsv = MyCsv & """" & ListView1.Items(index).SubItems(4).Text.Replace(vbCrLf, " ").Replace(vbCr, " ").Replace(vbLf, " ").Replace("""", """""") & """"
                MyCsv = MyCsv & vbCrLf
                SumItems = SumItems + CDbl(ListView1.Items(index).SubItems(3).Text)
            Next index

            MyCsv = MyCsv & "Celkem;"
            ' Closes the file with a summary row: the label, the unformatted sum padded to 8, and
            ' an empty quoted field.
            MyCsv = MyCsv & """" & SumItems.ToString.PadLeft(8) & """;""""" & vbCrLf
            Dim objWriter As New System.IO.StreamWriter(savedlg.FileName)
            objWriter.Write(MyCsv)
            objWriter.Close()
        End If

    End Sub

    ''' <summary>
    ''' Lets the user edit the note of the first selected row; any failure, including a non-numeric
    ''' id, ends in the outer message box.
    ''' </summary>
    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        If ListView1.SelectedItems.Count > 0 Then
            Dim odbId As Integer = -1
            Dim poznText As String = ""
            Try
                odbId = CInt(ListView1.SelectedItems(0).SubItems(0).Text)
                poznText = ListView1.SelectedItems(0).SubItems(4).Text
                ' The dialog starts with the row's current note and three empty strings; the new
                ' note is read from getPoznText only after OK.
                Dim poznDlg = New poznEdit(poznText, "", "", "")
                If poznDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                    poznText = poznDlg.getPoznText
                    Dim command As String = "update vazeni set pozn=? where id=?"
                    Dim conn As OleDbConnection = New OleDbConnection(database.ConnStr)
                    Try
                        Dim cmd As OleDbCommand = New OleDbCommand(command, conn)
                        ' OleDb matches ? placeholders by position, not by name, so the note must
                        ' be added before the id; apostrophes are removed from the note before
                        ' saving.
                        cmd.Parameters.AddWithValue("@pozn", poznText.Replace("'", ""))
                        cmd.Parameters.AddWithValue("@id", odbId)
                        conn.Open()
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message & vbCr & vbCr & Environment.StackTrace, MsgBoxStyle.Critical, "Chyba")
                    Finally
                        conn.Close()
                        conn.Dispose()
                    End Try
                    ' Reloads even when the update failed, so the list again shows what the
                    ' database holds.
                    Call loaddata()
                End If
            Catch ex As Exception
                MsgBox(ex.Message & vbCr & vbCr & Environment.StackTrace, MsgBoxStyle.Critical, "Chyba")
            End Try
        End If
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Performs the same note edit as the double-click handler for the first selected row, from a
    ''' button.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ListView1.SelectedItems.Count > 0 Then
            Dim odbId As Integer = -1
            Dim poznText As String = ""
            Try
                odbId = CInt(ListView1.SelectedItems(0).SubItems(0).Text)
                poznText = ListView1.SelectedItems(0).SubItems(4).Text
                Dim poznDlg = New poznEdit(poznText, "", "", "")
                If poznDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                    poznText = poznDlg.getPoznText
                    Dim command As String = "update vazeni set pozn=? where id=?"
                    Dim conn As OleDbConnection = New OleDbConnection(database.ConnStr)
                    Try
                        Dim cmd As OleDbCommand = New OleDbCommand(command, conn)
                        ' Parameters are positional here too, so this order must follow the ?
                        ' placeholders; apostrophes are again removed from the note before saving.
                        cmd.Parameters.AddWithValue("@pozn", poznText.Replace("'", ""))
                        cmd.Parameters.AddWithValue("@id", odbId)
                        conn.Open()
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message & vbCr & vbCr & Environment.StackTrace, MsgBoxStyle.Critical, "Chyba")
                    Finally
                        conn.Close()
                        conn.Dispose()
                    End Try
                    ' As with the double-click edit, the list is refreshed from the database
                    ' whether or not the update succeeded.
                    Call loaddata()
                End If
            Catch ex As Exception
                MsgBox(ex.Message & vbCr & vbCr & Environment.StackTrace, MsgBoxStyle.Critical, "Chyba")
            End Try
        End If
    End Sub
End Class
