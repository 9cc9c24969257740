Imports System.IO
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the modal windows that the program opens during a test: a WinForms timer hands each
''' newly shown window to the next handler; a message box left without one is closed. The text of
''' every message box is kept in Messages.
''' </summary>
Friend Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly handlers As Queue(Of Action(Of Form))
    Private ReadOnly seen As New HashSet(Of Form)
    Private WithEvents ticker As New System.Windows.Forms.Timer With {.Interval = 100}

    Public Sub New(ByVal ParamArray handlers() As Action(Of Form))
        Me.handlers = New Queue(Of Action(Of Form))(handlers)
        For Each f As Form In Application.OpenForms
            seen.Add(f)
        Next
        ticker.Start()
    End Sub

    Private Sub ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles ticker.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If f.Visible AndAlso seen.Add(f) Then
                Dim text As String = MessageText(f)
                If text IsNot Nothing Then Messages.Add(text)
                If handlers.Count > 0 Then
                    handlers.Dequeue()(f)
                ElseIf text IsNot Nothing Then
                    f.Close()
                End If
            End If
        Next
    End Sub

    ''' <summary>The text of a message box (Mono's MessageBoxForm); Nothing for other windows.</summary>
    Public Shared Function MessageText(ByVal f As Form) As String
        Dim field As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(field Is Nothing, Nothing, CStr(field.GetValue(f)))
    End Function

    ''' <summary>A handler that answers a message box with the button of that result.</summary>
    Public Shared Function Reply(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(f)
                   Dim buttons = CType(f.GetType().GetField("buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), Button())
                   buttons.First(Function(b) b IsNot Nothing AndAlso b.DialogResult = result).PerformClick()
               End Sub
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ticker.Dispose()
    End Sub
End Class

Friend Module Ui
    ''' <summary>A fresh database from the shipped schema and no licence: a first start.</summary>
    Public Sub FirstStart()
        Directory.SetCurrentDirectory(AppDomain.CurrentDomain.BaseDirectory)
        File.Delete("Data/database.mdb")
        File.Delete("licence.cry")
        Dim sqlite As New ProcessStartInfo("sqlite3", "Data/database.mdb") With {.UseShellExecute = False, .RedirectStandardInput = True}
        Using p As Process = Process.Start(sqlite)
            p.StandardInput.Write(File.ReadAllText("Data/database.sql"))
            p.StandardInput.Close()
            p.WaitForExit()
        End Using
    End Sub

    ''' <summary>Lets the windows work until the condition holds, at most the given seconds.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 10) As Boolean
        Dim until As Date = Now.AddSeconds(seconds)
        Do Until condition()
            If Now > until Then Return False
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Return True
    End Function
End Module
