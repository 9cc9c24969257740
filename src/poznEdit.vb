Public Class poznEdit

    ''' <summary>
    ''' The note editor: shows the note; OK returns the edited text through getPoznText, Cancel
    ''' leaves it. historie passes the three further arguments empty.
    ''' </summary>
    Public Sub New(ByVal poznText As String, ByVal arg2 As String, ByVal arg3 As String, ByVal arg4 As String)
        InitializeComponent()
        pozn.Text = poznText
    End Sub

    Public Function getPoznText() As String
        Return pozn.Text
    End Function

    Private Sub poznEdit_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim myBrush As New Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.FromArgb(80, Color.Teal), Color.FromArgb(40, Color.PowderBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(myBrush, Me.ClientRectangle)
        myBrush.Dispose()
    End Sub

End Class
