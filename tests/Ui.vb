Imports System.IO
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the modal windows that the program opens during a test: a WinForms timer hands each
''' newly shown window to the next handler, and answers each message box with the next of the
''' queued answers, or closes it. The text of every message box is kept in Messages.
''' </summary>
Friend Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly handlers As Queue(Of Action(Of Form))
    Private ReadOnly answers As New Queue(Of String)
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
                Dim field As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                If field IsNot Nothing Then
                    ' Mono's MessageBoxForm: its text and buttons are private.
                    Messages.Add(CStr(field.GetValue(f)))
                    If answers.Count = 0 Then
                        f.Close()
                    Else
                        Dim caption As String = answers.Dequeue()
                        Dim buttons = CType(f.GetType().GetField("buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), Button())
                        buttons.First(Function(b) b IsNot Nothing AndAlso b.Text = caption).PerformClick()
                    End If
                ElseIf handlers.Count > 0 Then
                    ' Run after the tick, so that the handler may open further modal windows.
                    Dim handler As Action(Of Form) = handlers.Dequeue()
                    f.BeginInvoke(New Action(Sub() Handle(handler, f)))
                End If
            End If
        Next
    End Sub

    Private Sub Handle(ByVal handler As Action(Of Form), ByVal f As Form)
        Try
            handler(f)
        Catch ex As Exception
            failures.Add(ex)
            f.Close()
        End Try
    End Sub

    ''' <summary>Queues the answers ("Yes", "No": the button captions) of message boxes still to come.</summary>
    Public Sub Answer(ByVal ParamArray captions() As String)
        For Each caption As String In captions
            answers.Enqueue(caption)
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
    ''' <summary>A handler that accepts a dialog (OK, Save), after typing the file name into a file dialog.</summary>
    Public Function Accept(Optional ByVal fileName As String = Nothing) As Action(Of Form)
        Return Sub(f)
                   If fileName IsNot Nothing Then
                       f.Controls.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                   End If
                   f.AcceptButton.PerformClick()
               End Sub
    End Function

    ''' <summary>A fresh database from the shipped schema and no licence: a first start.</summary>
    Public Sub FirstStart()
        Directory.SetCurrentDirectory(AppDomain.CurrentDomain.BaseDirectory)
        File.Delete("Data/database.mdb")
        File.Delete("licence.cry")
        File.WriteAllText("indicator.txt", "ST 0" & vbLf)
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
        Return Run("sqlite3", "Data/database.mdb """ & statement & """")
    End Function

    ''' <summary>Runs a program and gives back what it printed.</summary>
    Public Function Run(ByVal program As String, ByVal arguments As String) As String
        Using p As Process = Process.Start(New ProcessStartInfo(program, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
            Dim output As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output.Trim()
        End Using
    End Function

    ''' <summary>The text of the next PDF that the printer stand-in writes to ~/PDF after the files before.</summary>
    Public Function Printed(ByVal before As String()) As String
        Dim text As String = ""
        WaitFor(Function()
                    Dim pdf As String = Directory.GetFiles(Pdfs).Except(before).FirstOrDefault()
                    If pdf IsNot Nothing Then text = Run("pdftotext", """" & pdf & """ -")
                    Return text <> ""
                End Function, 60)
        Return text
    End Function

    Public ReadOnly Property Pdfs As String
        Get
            Dim folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
            Directory.CreateDirectory(folder)
            Return folder
        End Get
    End Property

    ''' <summary>A control of a window by its name.</summary>
    Public Function Find(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True).First(), T)
    End Function

    ''' <summary>
    ''' Stores a weighing of the given indicator reading ("ST 12.5") through the weighing control on
    ''' COM3, once the reading is shown; shown, when given, looks at the control first.
    ''' </summary>
    Public Sub Weigh(ByVal reading As String, Optional ByVal shown As Action(Of ScaleDORLEVIA.vazeni) = Nothing)
        File.WriteAllText("indicator.txt", reading & vbLf)
        Dim v As New ScaleDORLEVIA.vazeni(3)
        Dim f As New Form
        f.Controls.Add(v)
        f.Show()
        Assert.True(WaitFor(Function() v.lblVaha.Text <> "---"))
        If shown IsNot Nothing Then shown(v)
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
