Imports System.IO

Public Class ReportTests

    <Fact>
    Public Sub LabelSavedInTheEditorIsPrintedAfterAWeighing()
        FirstStart()
        Dim columns As String() = Nothing
        Dim designer As Action(Of Form) = Sub(f)
                                              columns = Find(Of ListBox)(f, "lstFields").Items.Cast(Of String).ToArray()
                                              Find(Of TextBox)(f, "txtReport").Text = "Vazeni [protokol.id]: [protokol.hmotnost] kg"
                                              Find(Of Button)(f, "btnSave").PerformClick()
                                              f.Close()
                                          End Sub
        Using d As New Dialogs(designer)
            Dim setup As New ScaleDORLEVIA.SetUp
            setup.Show()
            setup.Button3.PerformClick()
            setup.Close()
            Assert.Empty(d.Messages)
        End Using
        Assert.Equal({"[protokol.id]", "[protokol.dt]", "[protokol.vahy]", "[protokol.hmotnost]", "[protokol.pozn]"}, columns)
        Assert.Equal("Vazeni [protokol.id]: [protokol.hmotnost] kg", File.ReadAllText("frx/stitek.frx"))

        ScaleDORLEVIA.Konfigurace.setKonf("defPrinter", "PDF")
        Dim pdfs As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim before As Integer = If(Directory.Exists(pdfs), Directory.GetFiles(pdfs).Length, 0)
        Weigh("ST 42.5")
        Assert.True(WaitFor(Function() Directory.Exists(pdfs) AndAlso Directory.GetFiles(pdfs).Length > before, 60))
    End Sub

End Class
