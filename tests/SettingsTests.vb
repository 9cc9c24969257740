Imports ScaleDORLEVIA

Public Class SettingsTests

    <Fact>
    Public Sub SavedSettingsComeBackAndTheWeighingControlMovesToTheNewPort()
        FirstStart()
        ' With no stored sProto row, setKonf must take its insert path to store the setting.
        Query("delete from konfigurace where nazev = 'sProto'")
        Konfigurace.setKonf("ComPort", "3")
        Using d As New Dialogs(Sub(f)
                                   Dim s = CType(f, SetUp)
                                   s.cFIRMA.Text = "Vzorová firma"
                                   s.cADRESA.Text = "Brno"
                                   s.sProto.SelectedIndex = 2
                                   s.sAutoSave.Checked = True
                                   ' A decimal typed with a dot is stored and shown again with a
                                   ' comma, as 1,5.
                                   s.sATolerance.Text = "1.5"
                                   s.pOrder.SelectedIndex = 1
                                   s.expV.Checked = True
                                   s.OnlyStable.Checked = True
                                   s.AOdchylka.Text = "0.2"
                                   s.STSec.Text = "3"
                                   s.QRun.Checked = True
                                   s.QPort.SelectedItem = "4"
                                   s.QTime.Value = 2
                                   s.Button1.PerformClick()
                               End Sub)
            ' Form1 shows a vazeni at start, and its menu item opens the SetUp that the handler
            ' above fills and saves.
            Dim main As New Form1
            main.Show()
            Dim first = CType(main.Panel1.Controls(0), vazeni)
            main.VáhyToolStripMenuItem.PerformClick()
            Dim second = CType(main.Panel1.Controls(0), vazeni)
            ' Saving replaced the weighing control with a new one on the saved port.
            Assert.NotSame(first, second)
            Assert.True(main.Enabled)
            ' The old control's timer stopped when it left the panel.
            Assert.False(first.Timer1.Enabled)
            ' The new control gets a stable reply from the indicator.
            Assert.True(WaitFor(Function() second.lblStav.Text = "Stabilní"))
            main.Close()
            Assert.Empty(d.Messages)
        End Using

        Dim keys As String() = {"ComPort", "firma", "adresa", "sProto", "AutoSave", "AutoTol", "pOrder", "expV", "OnlyStable", "AOdchylka", "STSec", "QRun", "QPort", "QTime", "defPrinter"}
        ' Check boxes are stored as A, choice lists as their index, and decimals with a comma.
        Assert.Equal("3|Vzorová firma|Brno|2|A|1,5|1|A|A|0,2|3|A|4|2|PDF", String.Join("|", keys.Select(Function(k) Konfigurace.getKonf(k))))
        Dim again As New SetUp
        again.Show()
        ' A new SetUp shows the stored values again, with index 2 of sProto shown as Cas Stream
        ' and index 1 of pOrder as Vzestupně.
        Assert.Equal({"3", "Vzorová firma", "Brno", "Cas Stream", "1,5", "Vzestupně", "0,2", "3", "4", "PDF"},
                     {again.cPocet.Text, again.cFIRMA.Text, again.cADRESA.Text, again.sProto.Text, again.sATolerance.Text, again.pOrder.Text, again.AOdchylka.Text, again.STSec.Text, again.QPort.Text, again.defPrinter.Text})
        Assert.True(again.sAutoSave.Checked AndAlso again.expV.Checked AndAlso again.OnlyStable.Checked AndAlso again.QRun.Checked)
        Assert.Equal(2D, again.QTime.Value)
        again.Close()
    End Sub

    <Fact>
    Public Sub NumbersAreCheckedBeforeAnythingIsStored()
        FirstStart()
        Using d As New Dialogs()
            Dim s As New SetUp
            s.Show()
            s.cFIRMA.Text = "Nová"
            s.sAutoSave.Checked = True
            ' Each field is made non-numeric in turn while the others hold 1.
            For Each wrong As TextBox In {s.sATolerance, s.AOdchylka, s.STSec}
                wrong.Text = "x"
                s.Button1.PerformClick()
                wrong.Text = "1"
            Next
            ' There is one message per wrong field, in field order, and the form stays open.
            Assert.Equal({"Tolerance musí být číslo", "Odchylka musí být číslo", "Prodleva musí být číslo"}, d.Messages)
            Assert.False(s.IsDisposed)
            s.Close()
        End Using
        ' The firm name typed before the failed saves was not stored, so the numbers are checked
        ' before any setting is written.
        Assert.Equal("", Konfigurace.getKonf("firma"))
    End Sub

    <Fact>
    Public Sub SmazatDataDeletesEveryWeighingAfterYes()
        FirstStart()
        Query("insert into vazeni (dt, vahy, hmotnost, pozn) values ('2026-03-05 07:04:30', 'COM3: 5', 5, ''), ('2026-03-05 08:00:00', 'COM3: 6', 6, '')")
        Using d As New Dialogs()
            ' The first confirmation is answered No and the second Yes.
            d.Answer("No", "Yes")
            Dim s As New SetUp
            s.Show()
            s.Button2.PerformClick()
            ' After No both weighings remain, and after Yes none does.
            Assert.Equal("2", Query("select count(*) from vazeni"))
            s.Button2.PerformClick()
            Assert.Equal("0", Query("select count(*) from vazeni"))
            s.Close()
        End Using
    End Sub

End Class
