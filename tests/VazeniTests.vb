Imports ScaleDORLEVIA

Public Class VazeniTests

    <Fact>
    Public Sub ReadingIsShownAndUlozitStoresIt()
        FirstStart()
        Using d As New Dialogs()
            ' Weigh writes "ST 12.5" to the indicator file. It checks the labels once the reading
            ' replaces "---", then presses store.
            Weigh("ST 12.5", Sub(v)
                                 Assert.Equal("12.5 kg", v.lblVaha.Text)
                                 Assert.Equal("Stabilní", v.lblStav.Text)
                             End Sub)
            ' A stable reading is stored without any message box.
            Assert.Empty(d.Messages)
        End Using
        ' The trailing "|" is the empty pozn column.
        Assert.Equal("COM3: 12.5|12.5|", Query("select vahy, hmotnost, pozn from vazeni"))
        Dim h As New historie
        h.Show()
        h.Button6.PerformClick()
        ' The history list fills on Button6; subitem 3 holds the weight.
        Assert.Equal({"12.5"}, h.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(3).Text))
        h.Close()
    End Sub

    <Fact>
    Public Sub OnlyStableRefusesAnUnstableReading()
        FirstStart()
        Konfigurace.setKonf("OnlyStable", "A")
        Using d As New Dialogs()
            ' The "US" prefix makes the reading unstable.
            Weigh("US 7", Sub(v) Assert.Equal("Nestabilní", v.lblStav.Text))
            Assert.Equal({"Hmotnost není stabilní, vážení nebylo uloženo."}, d.Messages)
        End Using
        Assert.Equal("0", Query("select count(*) from vazeni"))
    End Sub

    <Fact>
    Public Sub AutoSaveStoresAHeldWeightOnceUntilItFallsBelowTheTolerance()
        FirstStart()
        Konfigurace.setKonf("AutoSave", "A")
        Konfigurace.setKonf("AutoTol", "10")
        Konfigurace.setKonf("AOdchylka", "0,5")
        Konfigurace.setKonf("STSec", "2")
        ' The control is used without a window. Zpracuj takes explicit times, so the delays depend
        ' on the given seconds, not on the clock.
        Dim v As New vazeni(3)
        Dim t0 As New Date(2026, 3, 5, 7, 4, 0)
        Dim stored = Function(weight As Double, seconds As Integer) As String
                         ' Invariant formatting gives, for example, 20.4 as "ST,GS,+0020.40,kg".
                         v.Zpracuj("ST,GS," & weight.ToString("+0000.00", Globalization.CultureInfo.InvariantCulture) & ",kg", t0.AddSeconds(seconds))
                         Return Query("select count(*) from vazeni")
                     End Function
        Assert.Equal("0", stored(20, 0))
        Assert.Equal("0", stored(20.3, 1))  ' a change within the deviation keeps the delay
        ' 20.4 differs from 20 by only 0.4, under the 0.5 deviation. The weight has been held
        ' since second 0, so 2 seconds reach STSec.
        Assert.Equal("1", stored(20.4, 2))
        Assert.Equal("1", stored(20.4, 5))
        ' 25 is still above the tolerance of 10, so it is the same load.
        Assert.Equal("1", stored(25, 9))    ' not again while the weight stays on
        Assert.Equal("1", stored(3, 10))    ' below the tolerance: the next one may come
        Assert.Equal("1", stored(20, 11))
        ' 21 differs from 20 by 1, more than 0.5, so the delay restarts at 12 and is reached at
        ' 14.
        Assert.Equal("1", stored(21, 12))   ' a larger change starts the delay again
        Assert.Equal("1", stored(21, 13))
        Assert.Equal("2", stored(21, 14))
        ' unstable readings do not count toward the delay: it starts at the next stable one
        Assert.Equal("2", stored(3, 15))
        v.Zpracuj("US,GS,+0030.00,kg", t0.AddSeconds(16))
        v.Zpracuj("US,GS,+0030.00,kg", t0.AddSeconds(19))
        Assert.Equal("2", stored(30, 20))
        Assert.Equal("2", stored(30, 21))
        ' The unstable reading at 22 breaks the delay started at 20. It starts again at 23, so the
        ' store comes at 25.
        v.Zpracuj("US,GS,+0030.10,kg", t0.AddSeconds(22))
        Assert.Equal("2", stored(30, 23))
        Assert.Equal("2", stored(30, 24))
        Assert.Equal("3", stored(30, 25))
        ' Dispose ends the control, which was never placed in a form.
        v.Dispose()
    End Sub

End Class
