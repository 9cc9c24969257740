Imports System.IO
Imports ScaleDORLEVIA

''' <summary>
''' Every test begins with FirstStart and runs alone, because the assembly turns off parallel tests,
''' so the database, licence and indicator files are never shared with another test.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub FirstStartShowsTrialMacAndVersionAndAsksForThePort()
        FirstStart()
        ' With no handlers and no queued answers, Dialogs closes each message box that appears and
        ' records its text.
        Using d As New Dialogs()
            Dim s As New Splash
            s.Show()
            s.Close()
            Dim f As New Form1
            f.Show()
            ' FirstStart removed the licence file, so the full 30 days of the trial are left.
            Assert.Equal("Trial verze zbývá : 30", f.TSVersion.Text)
            ' The adapter address must be exactly twelve uppercase hexadecimal digits, with no
            ' separators.
            Assert.Matches("^Mac adresa: [0-9A-F]{12}$", f.TSAdapter.Text)
            Assert.Equal("Verze: 1.0.0", f.TSVer.Text)
            Assert.True(f.AktivaceToolStripMenuItem.Enabled)
            ' Showing the main window raises exactly one message box, the port prompt, because
            ' FirstStart left the indicator port unset.
            Assert.Equal({"Nastavte port indkátoru"}, d.Messages)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub WithoutDatabaseTheSplashTellsAndTheProgramEnds()
        FirstStart()
        ' Deleting the database after FirstStart makes the splash find none.
        File.Delete("Data/database.mdb")
        ' The program ends its process: it runs as a process of its own, its message box closed by xdotool.
        Using program As Process = Process.Start(New ProcessStartInfo("mono", "ScaleDORLEVIA.exe") With {.UseShellExecute = False})
            ' timeout limits the wait for a visible window titled "Chyba" to 60 seconds; empty
            ' output means no such window appeared.
            Assert.NotEqual("", Run("timeout", "60 xdotool search --sync --onlyvisible --name ^Chyba$"))
            ' Return is pressed up to 20 times, with a one-second exit wait after each, so the
            ' program gets about 20 seconds to end.
            For attempt As Integer = 1 To 20
                Run("xdotool", "key Return")
                If program.WaitForExit(1000) Then Exit For
            Next
            Assert.True(program.HasExited)
        End Using
    End Sub

    <Fact>
    Public Sub ExpiredTrialClosesAndFullLicenceIsShown()
        FirstStart()
        Dim ce As New Simplecrypto
        ' The start time is 30 days ago, in Unix seconds, which puts the trial at its limit.
        Dim started As Double = (DateTime.UtcNow.AddDays(-30) - New DateTime(1970, 1, 1)).TotalSeconds
        ce.EncrytpLic("trial:" & started)
        Using d As New Dialogs()
            Dim f As New Form1
            f.Show()
            Assert.Equal("Trial verze vypršela.", d.Messages.First())
            ' A disposed form means it closed itself while being shown.
            Assert.True(f.IsDisposed)
        End Using

        ' A full licence is tied to this machine's address from Konfigurace.FyMacAddr.
        ce.EncrytpLic("full:" & Konfigurace.FyMacAddr)
        Using d As New Dialogs()
            Dim f As New Form1
            f.Show()
            Assert.Equal("Plná verze", f.TSVersion.Text)
            Assert.False(f.AktivaceToolStripMenuItem.Enabled)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub KonecAsksAndYesEnds()
        FirstStart()
        Using d As New Dialogs()
            Dim f As New Form1
            f.Show()
            ' The answer is queued before the click, because the box is answered by the ticker
            ' during the modal loop the click starts.
            d.Answer("No")
            f.KonecToolStripMenuItem.PerformClick()
            Assert.False(f.IsDisposed)
            d.Answer("Yes")
            f.KonecToolStripMenuItem.PerformClick()
            Assert.True(f.IsDisposed)
            ' Both clicks asked the same question, so the last recorded message is that question.
            Assert.Equal("Opravdu ukončit aplikaci ?", d.Messages.Last())
        End Using
        ' Application.Exit left a quit in this thread's queue: it would end the dialogs of later tests.
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub AboutShowsTheAssemblyInformation()
        FirstStart()
        Dim shown As String() = Nothing
        ' The handler copies the texts into shown before pressing OK, so they can be checked after
        ' the window is gone.
        Using d As New Dialogs(Sub(f)
                                   Dim a = CType(f, AboutBox1)
                                   shown = {a.Text, a.LabelProductName.Text, a.LabelVersion.Text, a.LabelCompanyName.Text}
                                   a.OKButton.PerformClick()
                               End Sub)
            Dim about As New AboutBox1
            ' ShowDialog returns OK only because the handler pressed OK.
            Assert.Equal(DialogResult.OK, about.ShowDialog())
        End Using
        Assert.Equal({"O aplikaci ScaleDORLEVIA", "ScaleDORLEVIA", "Verze 1.0.0.0", ""}, shown)
    End Sub

End Class
