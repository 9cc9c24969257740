''' <summary>
''' Builds a weighing report for a chosen date and time range from the vazeni table, showing it as
''' fixed-width text in RichTextBox1 and keeping a parallel semicolon-separated copy in MyCsv.
''' Button6 runs the query and fills MyText and MyCsv, Button3 saves the box as RTF, Button2 writes
''' MyCsv to a file, and Button1 prints the box text. Printing depends on BeginPrint creating a
''' fresh StringReader over the box text before PrintPage runs, so each page continues reading where
''' the previous page stopped. The exports have nothing to write until Button6 has filled the box
''' and MyCsv.
''' </summary>
Public Class prehled


    Private Sub prehled_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub prehled_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' A new brush is made on every paint and disposed afterwards, filling the client area with
        ' a diagonal gradient from semi-transparent teal to powder blue.
        Dim linearBrush As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, _
            Color.FromArgb(80, Color.Teal), _
            Color.FromArgb(40, Color.PowderBlue), _
Drawing2D.LinearGradientMode.BackwardDiagonal)
        'Fill the rectangle in the form
        e.Graphics.FillRectangle(linearBrush, Me.ClientRectangle)
        linearBrush.Dispose()
    End Sub


    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim Conn As New OleDb.OleDbConnection(database.ConnStr)
        Dim SqlText As String
        Dim od As String
        Dim dodo As String
        ' The bounds are built without zero padding, so minute 4 appears as 4, not 04. The end
        ' bound gets 59 seconds so that the whole last chosen minute is included.
        od = dOD.Value.Year & "-" & dOD.Value.Month & "-" & dOD.Value.Day & " " & _
            hOD.Value & ":" & miOD.Value & ":00"
        dodo = dDO.Value.Year & "-" & dDO.Value.Month & "-" & dDO.Value.Day & " " & _
            hDO.Value & ":" & miDO.Value & ":59"

        Dim cSoucet As Double
        Dim Rd As OleDb.OleDbDataReader
        ' Rows are newest first by default. Only a pOrder setting of "1" switches to ascending
        ' order; a blank or any other value keeps descending order.
        Dim p As String = " desc"
        If Not (Konfigurace.getKonf("pOrder").Trim = "") Then
            If (Konfigurace.getKonf("pOrder").Trim = "1") = True Then
                p = ""
            End If
        End If

        ' The # delimiters make the bounds date literals in the OLE DB query, and both ends of the
        ' range are inclusive.
        SqlText = "Select * FROM vazeni where dt>=#" & od & "#" & _
         " and dt<=#" & dodo & "#" & " order by dt" & p
        Dim Cmd As New OleDb.OleDbCommand(SqlText, Conn)

        Try
            Conn.Open()

            Try
                Rd = Cmd.ExecuteReader
                'zpracuj data
                MyText = "Protokol vážení" & vbCr & vbCr
                MyText &= "Datum a čas".PadRight(20) & " | "
                MyText &= "Hmotnost".PadRight(8) & " | " & vbCrLf
                If (Konfigurace.getKonf("expV").Trim = "A") Then
                    MyText &= "Váhy" & vbCrLf
                End If
                MyText &= "".PadLeft(33, "-"c) & vbCrLf

                ' Export to csv file 

                MyCsv = "Datum;"
                MyCsv &= "Cas;"
                MyCsv &= "Hmotnost;"
                If (Konfigurace.getKonf("expV").Trim = "A") Then
                    MyCsv &= "Vahy"
                End If
                MyCsv &= vbCrLf

                cSoucet = 0
                Do While Rd.Read()
                    ' Columns are read by position: column 1 is the timestamp, column 2 is text
                    ' and column 3 is the weight, so the table's column order must match this.
                    MyText &= Rd.GetDateTime(1).ToString.PadRight(20) & " | "
                    MyText &= Rd.GetDouble(3).ToString.PadLeft(8) & " | " & vbCrLf
                    If (Konfigurace.getKonf("expV").Trim = "A") Then
                        MyText &= Rd.GetString(2) & vbCrLf
                    End If

                    'CSV
                    MyCsv &= """" & Rd.GetDateTime(1).ToShortDateString & """;"
                    MyCsv &= """" & Rd.GetDateTime(1).ToLongTimeString & """;"
                    MyCsv &= """" & Rd.GetDouble(3).ToString & """;"
                    If (Konfigurace.getKonf("expV").Trim = "A") Then
                        ' Line breaks in the note become commas so each weighing stays on one CSV
                        ' line; quotes inside it are doubled.
                        MyCsv &= """" & Rd.GetString(2).Replace(vbCrLf, ",").Replace(vbCr, ",").Replace("""", """""") & """"
                    End If
                    MyCsv &= vbCrLf
                    ' With no rows, cSoucet stays 0, and the report still shows the headers and a
                    ' zero total.
                    cSoucet += Rd.GetDouble(3)
                Loop
                MyText &= "Celkem".PadRight(20) & " | "
                ' The text total uses the "N" format, with group separators and two decimals,
                ' while the CSV total uses plain ToString.
                MyText &= cSoucet.ToString("N").PadLeft(8) & " | " & vbCrLf & vbCrLf
                MyText &= "Tištěno dne: " & Now.ToString & vbCrLf & vbCrLf
                'CSV
                MyCsv &= """Celkem"";"
                MyCsv &= """" & cSoucet.ToString & """;" & vbCrLf
                Rd.Close()
                RichTextBox1.Text = MyText
            Catch ex As Exception
                ' Environment.StackTrace shows the current call stack, not the exception's own
                ' trace.
                MsgBox(ex.Message & vbCr & vbCr & System.Environment.StackTrace, MsgBoxStyle.Critical, "Chyba")
            End Try

            Conn.Close()
            Conn.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message & vbCr & vbCr & System.Environment.StackTrace, MsgBoxStyle.Critical, "Chyba")
        End Try

    End Sub
    Private MyText As String = ""
    Private MyCsv As String = ""
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If RichTextBox1.Text.Length = 0 Then
            MsgBox("Nejsou data pro export", MsgBoxStyle.Information, "Info")
            Exit Sub
        End If
        Dim saveFileDialog1 As New SaveFileDialog()
        saveFileDialog1.Filter = "RTF Dokument|*.rtf"
        saveFileDialog1.Title = "Uložit dokument"
        ' The dialog result is not checked. Cancelling leaves FileName empty, and the test below
        ' then skips the save.
        saveFileDialog1.ShowDialog()
        If Not saveFileDialog1.FileName = "" Then
            ' When SaveFile is given only a path, it writes the box contents as RTF.
            RichTextBox1.SaveFile(saveFileDialog1.FileName)
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'export to excel
        If MyCsv.Length = 0 Then
            MsgBox("Nejsou data pro export", MsgBoxStyle.Information, "Info")
            Exit Sub
        End If
        Dim saveFileDialog1 As New SaveFileDialog()
        saveFileDialog1.Filter = "CSV Dokument|*.csv"
        saveFileDialog1.Title = "Uložit dokument"
        saveFileDialog1.ShowDialog()
        If Not saveFileDialog1.FileName = "" Then
            ' The writer creates the file or overwrites an existing one, using the StreamWriter
            ' default encoding.
            Dim objWriter As New System.IO.StreamWriter(saveFileDialog1.FileName)
            objWriter.Write(MyCsv)
            objWriter.Close()
        End If

    End Sub
    Private myReader As IO.StringReader
    Private PrintUcet As New Printing.PrintDocument
    Private PrintDialogU As New PrintDialog()
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'tisk
        Dim strContentToPrint As String = RichTextBox1.Text

        ' Each click creates a new PrintDocument, so the two handlers are attached to it only once
        ' instead of piling up on a reused object.
        Me.PrintUcet = New Drawing.Printing.PrintDocument


        AddHandler Me.PrintUcet.PrintPage, AddressOf Me.PrintPage

        AddHandler Me.PrintUcet.BeginPrint, AddressOf Me.BeginPrint


        Me.PrintDialogU.Document = PrintUcet

        If Me.PrintDialogU.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.PrintUcet.Print()
        End If

    End Sub
    Private Sub BeginPrint(ByVal sender As Object, ByVal e As Printing.PrintEventArgs)

        ' Resetting the reader here makes every print job start again at the first line of the
        ' current box text.
        Me.myReader = New IO.StringReader(RichTextBox1.Text)
    End Sub

    ' prints the contents of the RichTextBox

    Private Sub PrintPage(ByVal sender As Object, _
                ByVal ev As Printing.PrintPageEventArgs)

        Dim ySpacing As Single = 0
        Dim xPos As Single = ev.MarginBounds.Left
        Dim yPos As Single = ev.MarginBounds.Top

        ' A fixed-width font keeps the columns made by PadRight and PadLeft aligned.
        Dim myFont As New Font("Courier New", 8, System.Drawing.FontStyle.Bold)

        Dim heightUsed As Integer = 0
        ' Drawing starts at the page corner, not the margin origin read just above.
        xPos = 0
        yPos = 0
        Dim myLine As String = Nothing
        Dim lineCounter As Integer = 0

        Do While True
            myLine = myReader.ReadLine
            If myLine Is Nothing Then
                Exit Do
            End If
            ' Each line's y position is its index on the page times the font height, so the third
            ' line is drawn at two line heights.
            ySpacing = yPos + (lineCounter * myFont.GetHeight(ev.Graphics))

            ev.Graphics.DrawString(myLine, myFont, Brushes.Black, _
             xPos, ySpacing, New StringFormat)

            heightUsed = CInt(heightUsed + myFont.GetHeight(ev.Graphics))
            lineCounter = lineCounter + 1
            ' Stop the page when one more line would pass the margin height. heightUsed adds each
            ' line's height rounded to a whole number.
            If ev.MarginBounds.Height < (heightUsed + myFont.GetHeight(ev.Graphics)) Then
                Exit Do
            End If
        Loop


        ' If more lines exist, print another page. 

        If Not myLine Is Nothing Then
            ev.HasMorePages = True
        Else
            ev.HasMorePages = False
        End If
        ' The font is disposed on every page because a new one is created each time PrintPage
        ' runs.
        myFont.Dispose()

    End Sub
End Class
