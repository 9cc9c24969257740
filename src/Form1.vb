''' <summary>
''' Main window: on load it checks the trial state held in Konfigurace, fills the status labels and,
''' if ComVaha is set, puts one vazeni control built from it into Panel1. The menu handlers open
''' modal dialogs. After the setup dialog closes, Panel1 is emptied and rebuilt from the possibly
''' changed ComVaha. nacistvahy is a separate path that reads ids from the vahy table and places one
''' vazeni per id side by side. Paint draws a gradient background, and Resize repaints the panel.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Cleared only when the load handler finds the trial expired, just before it disposes the
    ''' form.
    ''' </summary>
    Public CloseDialog As Boolean = True
    ''' <summary>
    ''' Shared, so other code can read it without a form instance. It is set once, when the class is
    ''' first used.
    ''' </summary>
    Public Shared FullPath As String = Application.StartupPath

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim ak As New Konfigurace
        If Konfigurace.isTrial = True Then
            ' Remaining days are TrialPeriod minus TrialDays. For example, 30 − 30 = 0 is below 1
            ' and counts as expired, while 30 − 29 = 1 still runs.
            If (Konfigurace.TrialPeriod - Konfigurace.TrialDays < 1) Then
                TSVersion.Text = "Trial verze vypršela."
                MsgBox(TSVersion.Text, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "TRIAL")
                Me.CloseDialog = False
                Me.Dispose()
            End If

        Else
            If Konfigurace.FyMacAddr = Konfigurace.MacAddr Then


            End If

        End If
        If Konfigurace.isTrial = True Then

            ' Because & binds more loosely than −, the subtraction happens first. For example, 30
            ' and 12 show "18".
            TSVersion.Text = "Trial verze zbývá : " & Konfigurace.TrialPeriod - Konfigurace.TrialDays
        Else

            TSVersion.Text = "Plná verze"
            ' Activation is only offered while in trial mode.
            AktivaceToolStripMenuItem.Enabled() = False
        End If
        TSAdapter.Text = "Mac adresa: " & Konfigurace.FyMacAddr


        TSVer.Text = "Verze: " & Application.ProductVersion

        ' A ComVaha of 0 means no port is configured, so the user is warned and Panel1 stays
        ' empty.
        If Konfigurace.ComVaha = 0 Then
            MsgBox("Nastavte port indkátoru", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Chyba")
        Else
            Dim ctlVaha As ScaleDORLEVIA.vazeni = New vazeni(Konfigurace.ComVaha)
            ctlVaha.Top = 0
            ctlVaha.Left = 0
            ctlVaha.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
            ' Dock Fill sizes the control to the whole panel, so it follows the window as it
            ' resizes.
            ctlVaha.Dock = DockStyle.Fill
            Me.Panel1.Controls.Add(ctlVaha)
        End If
    End Sub

    ''' <summary>
    ''' Each non-null id gets a control whose Left is its width times the number already placed, so
    ''' the third sits at twice the width. alVahy serves only as that counter.
    ''' </summary>
    Private Sub nacistvahy()



        Dim alVahy As New ArrayList()



        Dim AccessConnection As New OleDb.OleDbConnection(database.ConnStr)

        Dim AccessCommand As New OleDb.OleDbCommand("Select id FROM vahy", AccessConnection)
        Dim AccessDataReader As OleDb.OleDbDataReader

        Try

            AccessConnection.Open()
            Try



                AccessDataReader = AccessCommand.ExecuteReader()
                While AccessDataReader.Read()
                    ' Null ids are skipped without being counted, so they leave no gap in the row.
                    If Not AccessDataReader.IsDBNull(0) Then


                        Dim ctlVaha As ScaleDORLEVIA.vazeni = New vazeni(AccessDataReader.GetInt32(0))
                        ctlVaha.Top = 0
                        ctlVaha.Left = ctlVaha.Width * (alVahy.Count)
                        alVahy.Add(AccessDataReader.GetInt32(0))
                        Me.Panel1.Controls.Add(ctlVaha)


                    End If
                End While
                AccessDataReader.Close()
            Catch Ex As Exception
                ' Reader errors land here, and the connection is still closed below. The text
                ' shows the current call stack, not the exception's own trace.
                MsgBox(Ex.Message + vbCr + vbCr + System.Environment.StackTrace, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Chyba")

            End Try

            AccessConnection.Close()
            AccessConnection.Dispose()
        Catch ex2 As Exception
            MsgBox(ex2.Message + vbCr + vbCr + System.Environment.StackTrace, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Chyba")

        End Try

    End Sub

    Private Sub Form1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim myBackgroundColorBrush As Drawing2D.LinearGradientBrush
        ' Alpha values of 80 and 40 out of 255 make both gradient ends translucent over the form
        ' colour.
        Dim c1 As Color = Color.FromArgb(80, Color.Teal)
        Dim c2 As Color = Color.FromArgb(40, Color.PowderBlue)
        myBackgroundColorBrush = New Drawing2D.LinearGradientBrush(ClientRectangle, c1, c2, Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(myBackgroundColorBrush, ClientRectangle)
        myBackgroundColorBrush.Dispose()
    End Sub

    Private Sub VáhyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VáhyToolStripMenuItem.Click
        ' ShowDialog blocks, so ComVaha is read only after the setup dialog has closed.
        Dim setupForm As New SetUp
        setupForm.ShowDialog()
        If Konfigurace.ComVaha = 0 Then
            MsgBox("Nastavte port indkátoru", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Chyba")
        Else

            If Me.Panel1.Controls.Count > 0 Then
                ' Runs backwards because disposing a control removes it from the collection and
                ' shifts later indices; a forward loop would skip every other control.
                For i As Integer = Panel1.Controls.Count - 1 To 0 Step -1

                    Me.Panel1.Controls(i).Dispose()
                Next
            End If


            Dim ctlVaha As ScaleDORLEVIA.vazeni = New vazeni(Konfigurace.ComVaha)
            ctlVaha.Top = 0
            ctlVaha.Left = 0
            ctlVaha.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
            ctlVaha.Dock = DockStyle.Fill
            Me.Panel1.Controls.Add(ctlVaha)


        End If

    End Sub

    Private Sub SeznamVahToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeznamVahToolStripMenuItem.Click
        Dim vahyForm As New Vahy
        vahyForm.ShowDialog()
    End Sub

    Private Sub OAplikaciToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OAplikaciToolStripMenuItem.Click
        Dim AB As New AboutBox1
        AB.ShowDialog()
    End Sub

    Private Sub KonecToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KonecToolStripMenuItem.Click
        If MsgBox("Opravdu ukončit aplikaci ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            Me.Dispose()
            Application.Exit()
        End If
    End Sub

    Private Sub AktivaceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AktivaceToolStripMenuItem.Click
        Dim lic As New Licence
        lic.ShowDialog()
    End Sub

    Private Sub Form1_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        ' Forces the panel and its docked control to repaint at the new size.
        Panel1.Refresh()
    End Sub

End Class
