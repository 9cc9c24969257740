Imports ScaleDORLEVIA

Public Class VahyTests

    ''' <summary>A handler that fills VahyAdd and saves it.</summary>
    Private Shared Function Fill(ByVal popis As String, ByVal port As Integer, ByVal proto As Integer) As Action(Of Form)
        Return Sub(f)
                   Dim a = CType(f, VahyAdd)
                   a.aPopis.Text = popis
                   a.comP.Value = port
                   a.sProto.SelectedIndex = proto
                   a.Button1.PerformClick()
               End Sub
    End Function

    Private Shared Function Rows(ByVal v As Vahy) As String()
        ' Skip(1) drops the first column. The remaining subitems are joined with "|", so
        ' Fill("Váha 1", 3, 1) gives "Váha 1|3|1".
        Return v.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).Skip(1))).ToArray()
    End Function

    <Fact>
    Public Sub ScalesAreAddedEditedAndDeletedAndNeedAPopis()
        FirstStart()
        Dim opened As Boolean = False
        Using d As New Dialogs()
            Dim main As New Form1
            main.Show()
            ' The list of scales opens modally from the menu. This handler only records its type
            ' and closes it, so PerformClick returns.
            d.Then(Sub(f)
                       opened = TypeOf f Is Vahy
                       f.Close()
                   End Sub)
            main.SeznamVahToolStripMenuItem.PerformClick()
            main.Close()
        End Using
        Assert.True(opened)

        Dim v As New Vahy
        v.Show()
        ' The two handlers are used in order, one for each Button2 click: the first window, then
        ' the second.
        Using d As New Dialogs(Sub(f)
                                   Dim a = CType(f, VahyAdd)
                                   ' An empty popis is refused with a message box, and the window
                                   ' stays open.
                                   a.aPopis.Text = ""
                                   a.Button1.PerformClick()
                                   Assert.False(a.IsDisposed)
                                   ' After the refusal, the same window is filled in and saved.
                                   Fill("Váha 1", 3, 1)(f)
                               End Sub,
                               Fill("Váha 2", 5, 0))
            v.Button2.PerformClick()
            v.Button2.PerformClick()
            Assert.Equal({"Váha 1|3|1", "Váha 2|5|0"}, Rows(v))
            ' Only the refused save showed a message.
            Assert.Equal({"Popis musí být vyplněn"}, d.Messages)

            d.Then(Fill("Můstek", 7, 2))
            ' Editing acts on the selected row and replaces it in place, so the order of the rows
            ' stays the same.
            v.ListView1.Items(0).Selected = True
            v.Button1.PerformClick()
            Assert.Equal({"Můstek|7|2", "Váha 2|5|0"}, Rows(v))

            ' Deleting asks for confirmation, which is answered Yes.
            d.Answer("Yes")
            v.ListView1.Items(1).Selected = True
            v.Button3.PerformClick()
            Assert.Equal({"Můstek|7|2"}, Rows(v))

            ' After a row that cannot be read, the rows read before it are still drawn.
            Query("insert into vahy (popis, comport, typp) values (NULL, 1, 0)")
            ' The add window is closed unsaved; the click is used only to reload the list with the
            ' unreadable row present.
            d.Then(Sub(f) f.Close())
            v.Button2.PerformClick()
            ' A nonzero height shows that the first row is still laid out and drawn.
            Assert.NotEqual(0, v.ListView1.Items(0).Bounds.Height)
        End Using
        v.Close()
    End Sub

End Class
