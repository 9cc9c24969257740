Imports System.IO
Imports System.Reflection
Imports ScaleDORLEVIA

Public Class HistorieTests

    ''' <summary>Weighings on 5 March 2026 at 7:03:59, 7:04:30 and 8:00:00 (ids 1 to 3), and one on the 6th.</summary>
    Friend Shared Sub FourWeighings()
        ' Only ids 2 and 3 fall inside the range that Choose sets: 7:03:59 is before 7:04, 8:00:00
        ' is on the end minute, and the last row is on the 6th.
        Query("insert into vazeni (dt, vahy, hmotnost, pozn) values ('2026-03-05 07:03:59', 'COM3: 1', 1, ''), ('2026-03-05 07:04:30', 'COM3: 2.5', 2.5, 'první'), ('2026-03-05 08:00:00', 'COM3: 3', 3, ''), ('2026-03-06 10:00:00', 'COM3: 4', 4, '')")
    End Sub

    ''' <summary>Sets the range 5 March 2026 7:04 to 8:00 in historie or prehled and presses Vybrat.</summary>
    Friend Shared Sub Choose(ByVal f As Form)
        Find(Of DateTimePicker)(f, "dOD").Value = New Date(2026, 3, 5)
        Find(Of DateTimePicker)(f, "dDO").Value = New Date(2026, 3, 5)
        Find(Of NumericUpDown)(f, "hOD").Value = 7
        Find(Of NumericUpDown)(f, "miOD").Value = 4
        Find(Of NumericUpDown)(f, "hDO").Value = 8
        Find(Of NumericUpDown)(f, "miDO").Value = 0
        ' Both pickers hold the same day, so the spinners alone bound the time of day, and the
        ' click loads the list for that range.
        Find(Of Button)(f, "Button6").PerformClick()
    End Sub

    Private Shared Function Ids(ByVal h As historie) As String()
        ' The item text is the first column, the weighing id, taken in the order shown.
        Return h.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    <Fact>
    Public Sub RangeIsListedInTheOrderOfPOrder()
        FirstStart()
        FourWeighings()
        Dim h As New historie
        h.Show()
        Choose(h)
        Assert.Equal({"3", "2"}, Ids(h))
        ' Item 1 is id 2. The column at index 1 is left out of the comparison, and the rest are
        ' id, vahy, hmotnost and the note.
        Assert.Equal({"2", "COM3: 2.5", "2.5", "první"}, h.ListView1.Items(1).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).Where(Function(t, i) i <> 1).ToArray())
        ' The same form stays open, so the new order must be read at the next Vybrat for the list
        ' to turn oldest first.
        Konfigurace.setKonf("pOrder", "1")
        Choose(h)
        Assert.Equal({"2", "3"}, Ids(h))
        h.Close()
    End Sub

    <Fact>
    Public Sub NoteIsEditedByButtonAndDoubleClickCancelKeepsIt()
        FirstStart()
        FourWeighings()
        Dim h As New historie
        h.Show()
        Choose(h)
        ' The two handlers answer the two poznEdit dialogs in the order they open: the first saves
        ' a new note, and the second changes the text and cancels.
        Using d As New Dialogs(Sub(f)
                                   Dim p = CType(f, poznEdit)
                                   Assert.Equal("první", p.pozn.Text)
                                   p.pozn.Text = "druhá"
                                   p.Button1.PerformClick()
                               End Sub,
                               Sub(f)
                                   Dim p = CType(f, poznEdit)
                                   p.pozn.Text = "zahodit"
                                   p.Button4.PerformClick()
                               End Sub)
            h.ListView1.Items(1).Selected = True
            h.Button1.PerformClick()
            Assert.Equal("druhá", h.ListView1.Items(1).SubItems(4).Text)
            h.ListView1.Items(1).Selected = True
            ' The double-click handler is private, so it is invoked by reflection.
            GetType(historie).GetMethod("ListView1_DoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(h, {h.ListView1, EventArgs.Empty})
        End Using
        Assert.Equal("druhá", h.ListView1.Items(1).SubItems(4).Text)
        ' Cancel changed neither the list nor the stored note.
        Assert.Equal("druhá", Query("select pozn from vazeni where id = 2"))
        h.Close()
    End Sub

    <Fact>
    Public Sub ExportsWriteRtfAndCsvWithTheVahyColumnWhenSet()
        FirstStart()
        FourWeighings()
        Konfigurace.setKonf("expV", "A")
        Dim rtf As String = Path.GetFullPath("historie.rtf")
        Dim csv As String = Path.GetFullPath("historie.csv")
        ' Removing earlier output keeps a file left from a previous run from passing the checks.
        File.Delete(rtf)
        File.Delete(csv)
        Dim h As New historie
        h.Show()
        Choose(h)
        Using d As New Dialogs(Accept(rtf), Accept(csv))
            h.Button3.PerformClick()
            h.Button2.PerformClick()
        End Using
        h.Close()
        Assert.StartsWith("{\rtf", File.ReadAllText(rtf))
        Dim lines As String() = File.ReadAllLines(csv)
        Assert.Equal("Datum;Cas;Celkem;Vahy;Poznamka", lines(0))
        ' The default order puts id 3 first, and every value is quoted, so the empty note gives an
        ' empty quoted field.
        Assert.EndsWith(";""3"";""COM3: 3"";""""", lines(1))
        Assert.EndsWith(";""2.5"";""COM3: 2.5"";""první""", lines(2))
        ' The total row sums 3 + 2.5 = 5.5, right-aligned in eight characters, followed by an
        ' empty quoted field.
        Assert.Equal("Celkem;""     5.5"";""""", lines(3))
    End Sub

End Class
