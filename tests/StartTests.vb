Imports System.Text.RegularExpressions

Public Class StartTests

    <Fact>
    Public Sub FirstStartShowsTrialMacAndVersionAndAsksForThePort()
        FirstStart()
        Using d As New Dialogs()
            Dim s As New ScaleDORLEVIA.Splash
            s.Show()
            s.Close()
            Dim f As New ScaleDORLEVIA.Form1
            f.Show()
            Assert.Equal("Trial verze zbývá : 30", f.TSVersion.Text)
            Assert.Matches("^Mac adresa: [0-9A-F]{12}$", f.TSAdapter.Text)
            Assert.Equal("Verze: 1.0.0", f.TSVer.Text)
            Assert.Equal({"Nastavte port indkátoru"}, d.Messages)
            f.Close()
        End Using
    End Sub

End Class
