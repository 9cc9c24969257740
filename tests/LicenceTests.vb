Imports ScaleDORLEVIA

Public Class LicenceTests

    <Fact>
    Public Sub LicenceShowsTheKeyCopiesItAndRefusesAWrongCode()
        FirstStart()
        Dim mac As String = Konfigurace.FyMacAddr
        Using d As New Dialogs()
            Dim lic As New Licence
            lic.Show()
            ' The key is 20 hex digits in five groups of four, and its digits 9 to 12 are digits 5
            ' to 8 of the MAC address.
            Assert.Matches("^[0-9A-F]{4}(-[0-9A-F]{4}){4}$", lic.lic.Text)
            Assert.Equal(mac.Substring(4, 4), lic.lic.Text.Replace("-", "").Substring(8, 4))
            lic.Button1.PerformClick()
            Assert.Equal(lic.lic.Text, Clipboard.GetText())
            lic.ac.Text = "1234-5678-9A"
            lic.Button2.PerformClick()
            Assert.Equal({"Aktivační klíč není platný."}, d.Messages)
            lic.Button3.PerformClick()
            Assert.Equal(DialogResult.Cancel, lic.DialogResult)
            lic.Close()
        End Using
        ' After the refused code, a newly made Konfigurace still finds a trial licence.
        Dim k As New Konfigurace
        Assert.True(Konfigurace.isTrial)
    End Sub

End Class
