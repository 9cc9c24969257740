' STAND-IN for the FastReport report engine and its designer (not served by any registry here).
' Only the members the program calls. A report file is plain text: the report's text with the
' fields written as [source.column], e.g. [protokol.hmotnost]. Prepare fills the fields from the
' first row of the registered, enabled data; Print prints that text through System.Drawing.Printing.
Imports System.Collections.Generic
Imports System.Drawing.Printing
Imports System.IO
Imports System.Text.RegularExpressions

Public Class DataSourceBase
    Public Enabled As Boolean
    Friend Table As DataTable
End Class

Public Class PrintSettings
    Public Printer As String = ""
    Public ShowDialog As Boolean = True
End Class

Public Class Report
    Inherits System.ComponentModel.Component
    Public FileName As String = ""
    Public ReadOnly PrintSettings As New PrintSettings
    Private ReadOnly sources As New Dictionary(Of String, DataSourceBase)(StringComparer.OrdinalIgnoreCase)
    Private text As String = ""
    Private prepared As String = ""

    Public Sub Load(ByVal path As String)
        text = File.ReadAllText(path)
        FileName = path
    End Sub

    Public Sub RegisterData(ByVal data As DataSet, ByVal name As String)
        ' Only one table is kept: the one with that name, or else the first one. FastReport
        ' registers every table of the DataSet.
        Dim table As DataTable = If(data.Tables.Contains(name), data.Tables(name), data.Tables(0))
        sources(name) = New DataSourceBase With {.Table = table}
    End Sub

    Public Function GetDataSource(ByVal name As String) As DataSourceBase
        ' A name that was never registered throws KeyNotFoundException here, where FastReport
        ' returns null.
        Return sources(name)
    End Function

    Public Function Prepare(ByVal append As Boolean) As Boolean
        prepared = Regex.Replace(text, "\[(\w+)\.(\w+)\]", AddressOf FieldValue)
        Return True
    End Function

    Private Function FieldValue(ByVal m As Match) As String
        Dim source As DataSourceBase = Nothing
        If Not sources.TryGetValue(m.Groups(1).Value, source) OrElse Not source.Enabled _
            OrElse Not source.Table.Columns.Contains(m.Groups(2).Value) Then Return m.Value
        If source.Table.Rows.Count = 0 Then Return ""
        Return source.Table.Rows(0)(m.Groups(2).Value).ToString
    End Function

    Public Sub Print()
        Prepare(False)
        Dim doc As New PrintDocument
        If PrintSettings.Printer <> "" Then doc.PrinterSettings.PrinterName = PrintSettings.Printer
        If PrintSettings.ShowDialog Then
            Dim dlg As New PrintDialog With {.Document = doc}
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        End If
        AddHandler doc.PrintPage, Sub(sender, e)
                                      ' The whole prepared text goes on one page in Courier New,
                                      ' where FastReport lays out the report's pages from its
                                      ' bands.
                                      e.Graphics.DrawString(prepared, New Font("Courier New", 10), Brushes.Black, e.MarginBounds.Location)
                                  End Sub
        doc.Print()
    End Sub

    ''' <summary>A plain designer: the data fields listed, the report text edited, Save writes the file.</summary>
    Public Sub Design()
        Dim frm As New Form With {.Text = "Report designer - " & FileName, .Size = New Size(640, 480)}
        Dim fields As New ListBox With {.Name = "lstFields", .Dock = DockStyle.Left, .Width = 200}
        For Each src As KeyValuePair(Of String, DataSourceBase) In sources
            For Each col As DataColumn In src.Value.Table.Columns
                fields.Items.Add("[" & src.Key & "." & col.ColumnName & "]")
            Next
        Next
        Dim editor As New TextBox With {.Name = "txtReport", .Multiline = True, .Dock = DockStyle.Fill, .ScrollBars = ScrollBars.Both, .Text = text}
        Dim save As New Button With {.Name = "btnSave", .Text = "Save", .Dock = DockStyle.Bottom}
        AddHandler save.Click, Sub()
                                   text = editor.Text
                                   File.WriteAllText(FileName, text)
                               End Sub
        Dim close As New Button With {.Name = "btnClose", .Text = "Close", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.Cancel}
        frm.CancelButton = close
        frm.Controls.AddRange(New Control() {editor, fields, save, close})
        frm.ShowDialog()
        frm.Dispose()
    End Sub
End Class
