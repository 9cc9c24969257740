Imports System.IO

Public Class VazeniTests

    Private Shared Sub Indicator(ByVal reading As String)
        File.WriteAllText("indicator.txt", reading & vbLf)
    End Sub

    <Fact>
    Public Sub ReadingIsShownAndSaveStoresIt()
        FirstStart()
        Indicator("ST 12.5")
        Using d As New Dialogs()
            Dim v As New ScaleDORLEVIA.vazeni(3)
            Dim f As New Form
            f.Controls.Add(v)
            f.Show()
            Assert.True(WaitFor(Function() v.lblVaha.Text.StartsWith("12")), v.lblVaha.Text & " " & v.lblStav.Text)
            Assert.Equal("Stabilní", v.lblStav.Text)
            v.Button1.PerformClick()
            f.Close()
            Assert.Empty(d.Messages)
        End Using
        Assert.Equal("COM3: 12.5|12.5", Query("select vahy, hmotnost from vazeni"))
    End Sub

End Class
