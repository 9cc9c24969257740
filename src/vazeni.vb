Imports System.IO.Ports
Imports System.Data.OleDb
Imports System.Text.RegularExpressions

Public Class vazeni
    Private sPort As SerialPort
    Private comPort As Integer
    Private vaha As Double
    Private stabilni As Boolean
    Private nacteno As Boolean = False

    ' Weighing settings, read when the control is made (Form1 makes a new one after SetUp).
    Private onlyStable As Boolean
    Private autoSave As Boolean
    Private autoTol As Double
    Private odchylka As Double
    Private stSec As Double

    ' Auto-save: the value the weight holds and since when; ulozeno until it falls below autoTol.
    Private drzenaVaha As Double
    Private drzenoOd As Date? = Nothing
    Private ulozeno As Boolean = False

    Public Sub New(ByVal port As Integer)
        InitializeComponent()
        comPort = port
        onlyStable = (Konfigurace.getKonf("OnlyStable").Trim = "A")
        autoSave = (Konfigurace.getKonf("AutoSave").Trim = "A")
        ' SetUp stores decimals with a comma; Val reads them with a dot in any culture.
        autoTol = Val(Konfigurace.getKonf("AutoTol").Replace(",", "."))
        odchylka = Val(Konfigurace.getKonf("AOdchylka").Replace(",", "."))
        stSec = Val(Konfigurace.getKonf("STSec").Replace(",", "."))
        Try
            sPort = New SerialPort("COM" & port, 9600, Parity.None, 8, StopBits.One)
            sPort.ReadTimeout = 400
            sPort.Open()
            Timer1.Start()
        Catch ex As Exception
            sPort = Nothing
            MsgBox("Nepodařilo se otevřít port indikátoru COM" & port & vbCr & ex.Message, MsgBoxStyle.Critical, "Chyba")
        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            sPort.Write(ComVaha.DORLEVIAScale.Commands(ComVaha.DORLEVIAScale.CommandsID.read))
            Zpracuj(sPort.ReadLine(), Now)
        Catch ex As Exception
            lblStav.Text = "Indikátor neodpovídá"
        End Try
    End Sub

    ''' <summary>
    ''' One reply of the indicator: the weight is its first signed decimal number, and it is stable
    ''' when the line starts with "ST". Then the auto-save rule: a weight of at least autoTol that
    ''' stayed stable and within odchylka of one value for stSec seconds is stored once (an unstable
    ''' reading restarts the delay, as a change beyond odchylka does), and the next auto-save waits
    ''' until the weight has fallen below autoTol.
    ''' </summary>
    Friend Sub Zpracuj(ByVal radek As String, ByVal cas As Date)
        Dim m As Match = Regex.Match(radek, "[+-]?\d+(\.\d+)?")
        If Not m.Success Then Exit Sub
        vaha = Val(m.Value)
        stabilni = radek.StartsWith("ST")
        nacteno = True
        lblVaha.Text = vaha.ToString & " kg"
        lblStav.Text = If(stabilni, "Stabilní", "Nestabilní")

        If Not autoSave Then Exit Sub
        If vaha < autoTol Then
            ulozeno = False
            drzenoOd = Nothing
            Exit Sub
        End If
        If Not drzenoOd.HasValue OrElse Not stabilni OrElse Math.Abs(vaha - drzenaVaha) > odchylka Then
            drzenaVaha = vaha
            drzenoOd = cas
        End If
        If Not ulozeno AndAlso (cas - drzenoOd.Value).TotalSeconds >= stSec AndAlso (stabilni OrElse Not onlyStable) Then
            ulozeno = Ulozit()
        End If
        ' The delay starts again at the next stable reading.
        If Not stabilni Then drzenoOd = Nothing
    End Sub

    ''' <summary>
    ''' Stores the reading as a weighing, then prints the label (frx/stitek.frx) on the default
    ''' printer and switches the semaphore on for QTime seconds, when they are set up.
    ''' </summary>
    Private Function Ulozit() As Boolean
        If Not nacteno Then
            MsgBox("Z indikátoru není načtena hmotnost.", MsgBoxStyle.Exclamation, "Uložení")
            Return False
        End If
        If onlyStable AndAlso Not stabilni Then
            MsgBox("Hmotnost není stabilní, vážení nebylo uloženo.", MsgBoxStyle.Exclamation, "Uložení")
            Return False
        End If
        Dim db As New database
        Dim conn As OleDbConnection = db.openDB()
        Dim ds As New DataSet
        Try
            Dim cmd As New OleDbCommand("insert into vazeni (dt, vahy, hmotnost, pozn) values (?, ?, ?, ?)", conn)
            cmd.Parameters.AddWithValue("@dt", Now)
            cmd.Parameters.AddWithValue("@vahy", "COM" & comPort & ": " & vaha.ToString)
            cmd.Parameters.AddWithValue("@hmotnost", vaha)
            cmd.Parameters.AddWithValue("@pozn", "")
            cmd.ExecuteNonQuery()
            Dim da As New OleDbDataAdapter("select top 1 * from vazeni order by id desc", conn)
            da.Fill(ds, "protokol")
        Catch ex As Exception
            MsgBox(ex.Message & vbCr & vbCr & Environment.StackTrace, MsgBoxStyle.Critical, "Chyba")
            Return False
        Finally
            conn.Close()
        End Try

        Try
            If IO.File.Exists(Form1.FullPath & "\frx\stitek.frx") Then
                Dim frp As New FastReport.Report
                frp.Load(Form1.FullPath & "\frx\stitek.frx")
                frp.RegisterData(ds, "protokol")
                frp.GetDataSource("protokol").Enabled = True
                frp.PrintSettings.ShowDialog = False
                frp.PrintSettings.Printer = Konfigurace.getKonf("defPrinter")
                frp.Print()
                frp.Dispose()
            End If
            If Konfigurace.getKonf("QRun").Trim = "A" Then
                Dim semafor As New SerialPort("COM" & Konfigurace.getKonf("QPort").Trim)
                semafor.Open()
                semafor.DtrEnable = True
                Dim vypnout As New Timer With {.Interval = Math.Max(1, CInt(Val(Konfigurace.getKonf("QTime")) * 1000))}
                AddHandler vypnout.Tick, Sub()
                                             vypnout.Dispose()
                                             semafor.DtrEnable = False
                                             semafor.Close()
                                         End Sub
                vypnout.Start()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Chyba")
        End Try
        ds.Dispose()
        Return True
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Ulozit()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim h As New historie
        h.ShowDialog()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim p As New prehled
        p.ShowDialog()
    End Sub

    ''' <summary>Taken out of Form1 (a new control replaces it): frees the port for the new one.</summary>
    Private Sub vazeni_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ParentChanged
        If Parent Is Nothing Then
            Timer1.Stop()
            If sPort IsNot Nothing Then sPort.Close()
        End If
    End Sub
End Class
