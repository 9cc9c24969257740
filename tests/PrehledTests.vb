Imports System.IO
Imports ScaleDORLEVIA

Public Class PrehledTests

    <Fact>
    Public Sub OverviewOfARangeIsExportedAndPrinted()
        FirstStart()
        HistorieTests.FourWeighings()
        Dim csv As String = Path.GetFullPath("prehled.csv")
        File.Delete(csv)
        Dim before As String() = Directory.GetFiles(Pdfs)
        Dim p As New prehled
        p.Show()
        HistorieTests.Choose(p)
        ' Splitting on CR and LF separately leaves empty entries at CRLF line ends, which the
        ' filters below skip.
        Dim lines As String() = p.RichTextBox1.Text.Split({vbCr, vbLf}, StringSplitOptions.None)
        Assert.Equal("Protokol vážení", lines(0))
        ' In each row that starts with a digit, the text after the first 23 characters is the
        ' weight, right-aligned in eight, newest first.
        Assert.Equal({"       3 | ", "     2.5 | "}, lines.Where(Function(l) l.Contains(" | ") AndAlso Char.IsDigit(l(0))).Select(Function(l) l.Substring(23)).ToArray())
        Assert.Contains(lines, Function(l) l.StartsWith("Celkem") AndAlso l.Contains("5.50 |"))
        ' Accept(csv) answers the export of Button2, and Accept() answers the print of Button1.
        Using d As New Dialogs(Accept(csv), Accept())
            p.Button2.PerformClick()
            p.Button1.PerformClick()
        End Using
        p.Close()
        Assert.Equal(4, File.ReadAllLines(csv).Length)
        Assert.StartsWith("Protokol vážení", Printed(before))
    End Sub

End Class
