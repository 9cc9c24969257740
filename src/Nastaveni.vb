' Declares the Nastaveni class, with handlers attached to the GroupBox1 Enter event and its own
' Load event; neither handler contains statements.
Imports System.Drawing.Imaging
Imports System.Drawing.Image

Public Class Nastaveni

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub Nastaveni_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
