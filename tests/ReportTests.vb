Imports System.IO
Imports ScaleDORLEVIA

Public Class ReportTests

    ''' <summary>Opens a report editor of SetUp; the designer's fields come back, and text is saved there.</summary>
    Private Shared Function Design(ByVal editor As Func(Of SetUp, Button), ByVal text As String) As String()
        Dim fields As String() = Nothing
        Using d As New Dialogs(Sub(f)
                                   fields = Find(Of ListBox)(f, "lstFields").Items.Cast(Of String).ToArray()
                                   Find(Of TextBox)(f, "txtReport").Text = text
                                   Find(Of Button)(f, "btnSave").PerformClick()
                                   f.Close()
                               End Sub)
            Dim s As New SetUp
            s.Show()
            editor(s).PerformClick()
            s.Close()
            Assert.Empty(d.Messages)
        End Using
        Return fields
    End Function

    <Fact>
    Public Sub SummaryEditorOffersTheSummaryFields()
        FirstStart()
        Dim fields = Design(Function(s) s.Button4, "Celkem [protokol.PocetVazeni] vážení")
        ' The summary source holds the five columns of vazeni and two totals.
        Assert.Equal({"[protokol.id]", "[protokol.dt]", "[protokol.vahy]", "[protokol.hmotnost]", "[protokol.pozn]", "[protokol.PocetVazeni]", "[protokol.HmotnostCelkem]"}, fields)
        ' Save wrote the designer's text to the report file unchanged.
        Assert.Equal("Celkem [protokol.PocetVazeni] vážení", File.ReadAllText("frx/sumarni.frx"))
    End Sub

    <Fact>
    Public Sub LabelFromTheEditorIsPrintedAndTheSemaphorePulsesAfterAWeighing()
        FirstStart()
        Dim fields = Design(Function(s) s.Button3, "Vazeni [protokol.id]: [protokol.hmotnost] kg")
        ' The label source has only the vazeni columns.
        Assert.Equal({"[protokol.id]", "[protokol.dt]", "[protokol.vahy]", "[protokol.hmotnost]", "[protokol.pozn]"}, fields)

        Konfigurace.setKonf("defPrinter", "PDF")
        Konfigurace.setKonf("QRun", "A")
        Konfigurace.setKonf("QPort", "4")
        Konfigurace.setKonf("QTime", "1")
        Dim before As String() = Directory.GetFiles(Pdfs)
        File.WriteAllText("dtr.log", "")
        ' A reply that starts with ST is stable, and on this new database it becomes weighing 1 of
        ' 42.5 kg.
        Weigh("ST 42.5")

        ' [protokol.id] and [protokol.hmotnost], filled from the last inserted row, give this
        ' text.
        Assert.Equal("Vazeni 1: 42.5 kg", Printed(before))

        ' dtr.log lines: "<seconds> <tty> DTR <0|1>", written by the stand-in's serialpty.so.
        Dim semaphore As String = Run("readlink", "-f COM4")
        Assert.True(WaitFor(Function() File.ReadAllText("dtr.log").Contains(" DTR 1" & vbLf) AndAlso File.ReadAllText("dtr.log").TrimEnd().EndsWith(" DTR 0")))
        Dim pulse = File.ReadAllLines("dtr.log").Select(Function(l) l.Split(" "c)).Where(Function(p) p(1) = semaphore).ToArray()
        Dim onAt = Double.Parse(pulse.First(Function(p) p(3) = "1")(0), Globalization.CultureInfo.InvariantCulture)
        Dim offAt = Double.Parse(pulse.Last()(0), Globalization.CultureInfo.InvariantCulture)
        ' QTime 1 makes the off timer fire after 1000 ms, and the upper bound leaves room for
        ' timer and logging delay.
        Assert.InRange(offAt - onAt, 1.0, 3.0)
    End Sub

End Class
