''' <summary>
''' On load, ends the whole program with a critical message if Data/database.mdb is missing from the
''' working directory.
''' </summary>
Public Class Splash

    Private Sub Splash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not System.IO.File.Exists("Data/database.mdb") Then
            MsgBox("Databáze nebyla nalezena! Kontaktujte servis.", MsgBoxStyle.Critical, "Chyba")
            End
        End If
    End Sub
End Class
