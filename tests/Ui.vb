Imports System.IO
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the modal windows that the program opens during a test: a WinForms timer hands each
''' newly shown modal window to the next handler; a message box left without one is closed. The text of
''' every message box is kept in Messages.
''' </summary>
Friend Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly handlers As Queue(Of Action(Of Form))
    Private ReadOnly seen As New HashSet(Of Form)
    Private ReadOnly failures As New List(Of Exception)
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
            If f.Visible AndAlso f.Modal AndAlso seen.Add(f) Then
                Dim text As String = MessageText(f)
                If text IsNot Nothing Then Messages.Add(text)
                Try
                    If handlers.Count > 0 Then
                        handlers.Dequeue()(f)
                    ElseIf text IsNot Nothing Then
                        f.Close()
                    End If
                Catch ex As Exception
                    failures.Add(ex)
                    f.Close()
                End Try
            End If
        Next
    End Sub

    ''' <summary>Queues the handler of a window still to come.</summary>
    Public Sub [Then](ByVal handler As Action(Of Form))
        handlers.Enqueue(handler)
    End Sub

    ''' <summary>Ends the driving; a handler that failed fails the test here.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ticker.Dispose()
        If failures.Count > 0 Then Throw New AggregateException(failures)
    End Sub
End Class

Friend Module Ui
    ''' <summary>The text of a message box (Mono's MessageBoxForm); Nothing for other windows.</summary>
    Public Function MessageText(ByVal f As Form) As String
        Dim field As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(field Is Nothing, Nothing, CStr(field.GetValue(f)))
    End Function

    ''' <summary>A handler that answers a message box with the button of that caption ("Yes", "No").</summary>
    Public Function Reply(ByVal caption As String) As Action(Of Form)
        Return Sub(f)
                   Dim buttons = CType(f.GetType().GetField("buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), Button())
                   buttons.First(Function(b) b IsNot Nothing AndAlso b.Text = caption).PerformClick()
               End Sub
    End Function

    ''' <summary>A handler that accepts a dialog (OK, Save), after typing the file name into a file dialog.</summary>
    Public Function Accept(Optional ByVal fileName As String = Nothing) As Action(Of Form)
        Return Sub(f)
                   If fileName IsNot Nothing Then
                       f.Controls.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                   End If
                   f.AcceptButton.PerformClick()
               End Sub
    End Function

    Private windowingStarted As Boolean = False

    ''' <summary>A fresh database from the shipped schema and no licence: a first start.</summary>
    Public Sub FirstStart()
        ' Mono's WinForms posts the quit of Application.Exit to the thread that started it. Started
        ' on a thread of its own, the exit that a test causes ends no dialog of a later test.
        If Not windowingStarted Then
            Dim starter As New Thread(Sub()
                                          Dim f As New Form
                                          f.CreateControl()
                                      End Sub)
            starter.Start()
            starter.Join()
            windowingStarted = True
        End If
        Directory.SetCurrentDirectory(AppDomain.CurrentDomain.BaseDirectory)
        File.Delete("Data/database.mdb")
        File.Delete("licence.cry")
        Directory.CreateDirectory("frx")
        For Each frx As String In Directory.GetFiles("frx")
            File.Delete(frx)
        Next
        Dim sqlite As New ProcessStartInfo("sqlite3", "Data/database.mdb") With {.UseShellExecute = False, .RedirectStandardInput = True}
        Using p As Process = Process.Start(sqlite)
            p.StandardInput.Write(File.ReadAllText("Data/database.sql"))
            p.StandardInput.Close()
            p.WaitForExit()
        End Using
    End Sub

    ''' <summary>Runs SQL on the test's database file; rows come back as "a|b" lines.</summary>
    Public Function Query(ByVal statement As String) As String
        Dim sqlite As New ProcessStartInfo("sqlite3", "Data/database.mdb """ & statement & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p As Process = Process.Start(sqlite)
            Dim rows As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return rows.TrimEnd()
        End Using
    End Function

    ''' <summary>A control of a window by its name.</summary>
    Public Function Find(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True).First(), T)
    End Function

    ''' <summary>Stores a weighing of the given indicator reading through the weighing control.</summary>
    Public Sub Weigh(ByVal reading As String)
        File.WriteAllText("indicator.txt", reading & vbLf)
        Dim v As New ScaleDORLEVIA.vazeni(3)
        Dim f As New Form
        f.Controls.Add(v)
        f.Show()
        Assert.True(WaitFor(Function() v.lblVaha.Text <> "---"))
        v.Button1.PerformClick()
        f.Close()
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
