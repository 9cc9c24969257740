' Loads program settings from Konfigurace into the form's controls when the form opens, and writes
' them back with Konfigurace.setKonf when Button1 is clicked. Flags are stored as "A" or "N", list
' choices as their text or their index, and decimals with a comma separator. Two checkboxes gate
' other controls: sAutoSave enables the tolerance box and QRun enables GroupBox1. The form also
' opens the FastReport designer for two report templates, feeding each a one-row sample from
' vazeni. After a confirmation, it can delete every row of vazeni.
Imports System.IO
Imports System.Data.OleDb


Public Class SetUp

    Private Sub SetUp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        For i As Integer = 0 To cPocet.Items.Count - 1
            ' There is no exit on match, and an unmatched stored port leaves cPocet unselected;
            ' saving then keeps the stored ComPort.
            If cPocet.Items(i).ToString = Konfigurace.getKonf("ComPort").Trim Then
                cPocet.SelectedIndex = i
            End If
        Next

        cFIRMA.Text = Konfigurace.getKonf("firma").Trim
        cADRESA.Text = Konfigurace.getKonf("adresa").Trim

        ' The protocol is stored as its list position, so reordering or inserting sProto items
        ' changes the meaning of saved values. A missing or empty value selects the first
        ' protocol; an out-of-range value (valid range 0 to 11) throws here.
        sProto.SelectedIndex = CInt(Val(Konfigurace.getKonf("sProto")))
        ' Only the exact stored value "A" counts as checked, so "N", an empty value or any other
        ' text leaves the box unchecked.
        sAutoSave.Checked = (Konfigurace.getKonf("AutoSave").Trim = "A")
        expV.Checked = (Konfigurace.getKonf("expV").Trim = "A")

        OnlyStable.Checked = (Konfigurace.getKonf("OnlyStable").Trim = "A")
        AOdchylka.Text = Konfigurace.getKonf("AOdchylka").Trim
        STSec.Text = Konfigurace.getKonf("STSec").Trim
        QRun.Checked = (Konfigurace.getKonf("QRun").Trim = "A")

        ' Unlike cPocet, QPort falls back to its first item, so it always has a selection and
        ' saving always writes a port.
        QPort.SelectedIndex = 0
        For i As Integer = 0 To QPort.Items.Count - 1
            If QPort.Items(i).ToString = Konfigurace.getKonf("QPort").Trim Then
                QPort.SelectedIndex = i
            End If
        Next

        ' QTime is applied only when the stored value is non-empty and numeric; otherwise the
        ' control keeps its designer value. A value outside the control's Minimum to Maximum range
        ' still throws on assignment.
        If Konfigurace.getKonf("QTime").Trim <> "" Then
            If IsNumeric(Konfigurace.getKonf("QTime").Trim) Then
                QTime.Value = CInt(Konfigurace.getKonf("QTime").Trim)
            End If
        End If

        ' This mirrors sAutoSave_CheckedChanged. The stored tolerance is loaded only when
        ' auto-save is on; otherwise the box is forced to "0".
        If sAutoSave.Checked Then
            sATolerance.Enabled = True
            sATolerance.Text = Konfigurace.getKonf("AutoTol").Trim
        Else
            sATolerance.Text = "0"
            sATolerance.Enabled = False
        End If

        ' pOrder is stored as a list index. An empty value selects the first item, but a
        ' non-numeric or out-of-range value throws.
        If Konfigurace.getKonf("pOrder").Trim <> "" Then
            pOrder.SelectedIndex = CInt(Konfigurace.getKonf("pOrder").Trim)
        Else
            pOrder.SelectedIndex = 0
        End If

        ' inds keeps the index of the last installed printer whose name exactly equals the stored
        ' one, and it stays 0 when none match.
        Dim inds As Integer = 0, tmp As String
        tmp = Konfigurace.getKonf("defPrinter")
        For i As Integer = 0 To System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count - 1
            If System.Drawing.Printing.PrinterSettings.InstalledPrinters(i) = tmp Then inds = i
            defPrinter.Items.Add(System.Drawing.Printing.PrinterSettings.InstalledPrinters(i))
        Next
        ' If the stored printer is not installed, the first printer is selected. With no printers
        ' installed, the list stays empty and nothing is selected.
        If defPrinter.Items.Count > 0 Then defPrinter.SelectedIndex = inds
    End Sub

    Private Sub SetUp_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' The brush is rebuilt from the current ClientRectangle on every paint, so the gradient
        ' rescales with the form. It is disposed at the end of each paint.
        Dim myBrush As Drawing2D.LinearGradientBrush
        Dim MyColor1 As Color = Color.FromArgb(80, Color.Teal)
        Dim MyColor2 As Color = Color.FromArgb(40, Color.PowderBlue)
        myBrush = New Drawing2D.LinearGradientBrush(ClientRectangle, MyColor1, _
    MyColor2, Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(myBrush, ClientRectangle)
        myBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Unchecking clears the tolerance to "0", so saving then stores "0". Checking the box again
    ''' does not restore the earlier value.
    ''' </summary>
    Private Sub sAutoSave_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sAutoSave.CheckedChanged
        If sAutoSave.Checked Then
            sATolerance.Enabled = True
        Else
            sATolerance.Text = "0"
            sATolerance.Enabled = False
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SaveConf()
    End Sub

    ''' <summary>
    ''' The three numeric fields are validated after replacing "." with ",", which is the same form
    ''' in which they are stored. For example, "0.5" is checked and saved as "0,5". The first
    ''' failing field shows its message, and nothing is saved.
    ''' </summary>
    Private Sub SaveConf()
        If Not IsNumeric(sATolerance.Text.Replace(".", ",")) Then
            MsgBox("Tolerance musí být číslo", MsgBoxStyle.Critical, "Chyba")
            Exit Sub
        End If
        If Not IsNumeric(AOdchylka.Text.Replace(".", ",")) Then
            MsgBox("Odchylka musí být číslo", MsgBoxStyle.Critical, "Chyba")
            Exit Sub
        End If
        If Not IsNumeric(STSec.Text.Replace(".", ",")) Then
            MsgBox("Prodleva musí být číslo", MsgBoxStyle.Critical, "Chyba")
            Exit Sub
        End If
        ' VB's And does not short-circuit, so every setKonf call runs even after one returns
        ' False. The form closes only if all of them succeed. The pOrder and sProto values are
        ' list indexes and must be read back with SelectedIndex.
        Dim ret As Boolean = Konfigurace.setKonf("ComPort", If(cPocet.SelectedIndex < 0, Konfigurace.getKonf("ComPort"), cPocet.Text)) And _
                            Konfigurace.setKonf("firma", cFIRMA.Text) And _
                            Konfigurace.setKonf("adresa", cADRESA.Text) And _
                            Konfigurace.setKonf("pOrder", pOrder.SelectedIndex) And _
                            Konfigurace.setKonf("OnlyStable", IIf(OnlyStable.Checked, "A", "N")) And _
                            Konfigurace.setKonf("AutoSave", IIf(sAutoSave.Checked, "A", "N")) And _
                            Konfigurace.setKonf("expV", IIf(expV.Checked, "A", "N")) And _
                            Konfigurace.setKonf("AutoTol", sATolerance.Text.Replace(".", ",")) And _
                            Konfigurace.setKonf("AOdchylka", AOdchylka.Text.Replace(".", ",")) And _
                            Konfigurace.setKonf("STSec", STSec.Text.Replace(".", ",")) And _
                            Konfigurace.setKonf("sProto", sProto.SelectedIndex) And _
                            Konfigurace.setKonf("defPrinter", defPrinter.Text) And _
                            Konfigurace.setKonf("QPort", QPort.Text) And _
                            Konfigurace.setKonf("QTime", QTime.Value.ToString) And _
                            Konfigurace.setKonf("QRun", IIf(QRun.Checked, "A", "N"))

        If ret Then
            Me.Close()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If MsgBox("Opravdu chcete smataz data z databáze?" & vbCr & "TATO OPERACE JE NEVRATNÁ!!!!", _
                  MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "Smazat") = MsgBoxResult.Yes Then
            ' This removes every row of vazeni with no filter, once the user answers Yes.
            Dim query As String = "delete from vazeni"
            Dim db_connection As New OleDbConnection(database.ConnStr)
            Try
                Dim db_command = New OleDbCommand(query, db_connection)
                db_connection.Open()
                db_command.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message & vbCr & vbCr & ex.StackTrace, MsgBoxStyle.Critical, "Chyba")
            Finally
                ' The Finally block closes and disposes the connection whether the delete
                ' succeeded or failed.
                db_connection.Close()
                db_connection.Dispose()
            End Try
        End If
    End Sub

    Public Sub edit_report()
        Try
            Dim ObjOleDbConnection As New OleDb.OleDbConnection(database.ConnStr)
            Dim ds As New DataSet
            Dim ObjOleDbDataAdapter As OleDbDataAdapter
            ' One row is enough to give the designer the field schema of vazeni. If the table is
            ' empty, the schema is still filled but there is no sample data.
            Dim sSQL = "select top 1 * from vazeni"

            ObjOleDbDataAdapter = New OleDbDataAdapter(sSQL, ObjOleDbConnection)
            ' Fill opens and closes the connection by itself, so no explicit Open is needed here.
            ObjOleDbDataAdapter.Fill(ds, "protokol")


            Dim frp As New FastReport.Report
            If (File.Exists(Form1.FullPath & "\frx\stitek.frx")) Then
                Try
                    frp.Load(Form1.FullPath & "\frx\stitek.frx")
                Catch ex As Exception
                    ' Shown by the outer handler; the designer is not opened on a report it could not load.
                    Throw
                End Try
            Else
                ' When the template is missing, the report starts empty, and only its FileName is
                ' set to the expected template path.
                frp.FileName = Form1.FullPath & "\frx\stitek.frx"
            End If

            'attach datasource
            frp.RegisterData(ds, "protokol")
            frp.GetDataSource("protokol").Enabled = True
            Try
                ' Prepare runs before Design, so the designer opens with the sample data already
                ' bound. A failure here is reported without reaching the outer handler.
                frp.Prepare(True)
                frp.Design()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Chyba")
            End Try

            ObjOleDbConnection.Close()
            frp.Dispose()
            ds.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Chyba")
        End Try

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        edit_report()
    End Sub

    Public Sub edit_Suma()
        Try
            Dim ObjOleDbConnection As New OleDb.OleDbConnection(database.ConnStr)
            Dim ds As New DataSet
            Dim ObjOleDbDataAdapter As OleDbDataAdapter
            ' PocetVazeni and HmotnostCelkem are not read from vazeni but added as constant zero
            ' columns. This lets the summary template bind to these fields in the designer.
            Dim sSQL = "select top 1 *, 0 as PocetVazeni, 0 as HmotnostCelkem from vazeni"

            ObjOleDbDataAdapter = New OleDbDataAdapter(sSQL, ObjOleDbConnection)
            ObjOleDbDataAdapter.Fill(ds, "protokol")


            Dim frp As New FastReport.Report
            If (File.Exists(Form1.FullPath & "\frx\sumarni.frx")) Then
                Try

                    ' A load failure is rethrown to the outer handler, which shows it; the
                    ' designer is not opened.
                    frp.Load(Form1.FullPath & "\frx\sumarni.frx")
                Catch ex As Exception
                    Throw
                End Try
            Else
                frp.FileName = Form1.FullPath & "\frx\sumarni.frx"
            End If

            'attach datasource
            frp.RegisterData(ds, "protokol")
            frp.GetDataSource("protokol").Enabled = True
            Try
                frp.Prepare(True)
                frp.Design()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Chyba")
            End Try

            ObjOleDbConnection.Close()
            frp.Dispose()
            ds.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Chyba")
        End Try

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        edit_Suma()
    End Sub

    Private Sub QRun_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QRun.CheckedChanged
        ' GroupBox1 follows QRun both on user clicks and when SetUp_Load sets QRun.Checked from
        ' the stored value.
        If QRun.Checked = True Then
            GroupBox1.Enabled = True
        Else
            GroupBox1.Enabled = False
        End If
    End Sub

End Class
