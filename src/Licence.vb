''' <summary>
''' Shows a machine-specific licence key and checks a typed activation code against one derived from
''' it. On load the form interleaves the first eight characters of the key file with the first
''' twelve characters of Konfigurace.FyMacAddr to build the key. It then XORs part of that key
''' against the rest to get the expected code, kept in act. The activate button compares the entry
''' with act, writes a full licence for this MAC address through Simplecrypto and restarts the
''' application.
''' </summary>
Public Class Licence
    Dim key As String = ""
    Dim act As String = ""

    Private Sub Licence_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ce As New Simplecrypto

        ' Pieces alternate key-file and MAC characters, 2+4+2+4+2+4+2 giving 20 characters, so the
        ' trimmed key file needs at least 8 characters and the MAC string at least 12 or Substring
        ' throws.
        Dim keyType() As String = {ce.GetKeyFile().Trim.Substring(0, 2), _
                                   Konfigurace.FyMacAddr.ToString.Substring(0, 4), _
                                   ce.GetKeyFile().Trim.Substring(2, 2),
                                   Konfigurace.FyMacAddr.ToString.Substring(4, 4),
                                   ce.GetKeyFile().Trim.Substring(4, 2),
                                   Konfigurace.FyMacAddr.ToString.Substring(8, 4),
                                   ce.GetKeyFile().Trim.Substring(6, 2)}

        Dim result11 As String = String.Concat(keyType)


        Me.key = result11.Substring(0, 4) + "-" + result11.Substring(4, 4) + "-" + result11.Substring(8, 4) + "-" + result11.Substring(12, 4) + "-" + result11.Substring(16)
        lic.Text = key

        '==============================
        '    vypocet aktivacniho kodu
        '==============================

        Dim keyhash, tablekey, acthash As String

        ' Without dashes, keyhash holds key-file chars 0-1, MAC 0-3 and key-file 2-3, and tablekey
        ' holds MAC 4-7, key-file 4-5, MAC 8-11 and key-file 6-7; all must be hex digits or
        ' Convert.ToByte throws.
        keyhash = (key.Replace("-", "").Substring(0, 8))
        tablekey = (key.Replace("-", "").Substring(8, 12))

        Dim nahodne As Double = (tablekey.Length / 2)

        Dim x As New ArrayList
        For index = 0 To (tablekey.Length - 2) Step 2
            x.Add(Convert.ToByte(tablekey.Substring(index, 2), 16))
        Next

        Dim y As New ArrayList
        For index = 0 To (keyhash.Length - 1)
            y.Add(Convert.ToByte(keyhash.Substring(index, 1), 16))
        Next


        acthash = ""
        ' x has six bytes and y eight nibbles, so only the first six nibbles are used; each XOR is
        ' written in hex without a leading zero, e.g. 0x3A Xor 5 gives "3f".
        For q = 0 To (x.Count - 1)


            acthash += Convert.ToString((x(q) Xor y(q)), 16)
        Next q

        Me.act = (acthash.Substring(0, 4) + "-" + acthash.Substring(4, 4) + "-" + acthash.Substring(8)).ToUpper
        Label3.Text = Me.act

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Clipboard.SetText(lic.Text)

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        DialogResult = DialogResult.Cancel
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' act is upper case and the comparison is case-sensitive, so the code must be typed in
        ' capitals.
        If Me.ac.Text.Trim = Me.act Then
            Dim ce As New Simplecrypto
            ce.EncrytpLic("full" + ":" + Konfigurace.FyMacAddr.ToString)
            MsgBox("Program byl aktivován a je potřeba jej znovu spustit", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Licence")

            Application.Restart()

        Else
            MsgBox("Aktivační klíč není platný.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Licence")


        End If
    End Sub
End Class
