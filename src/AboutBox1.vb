''' <summary>
''' The about dialog fills its caption and labels from the assembly information when it loads, and
''' on each Paint covers its client area with a diagonal teal to powder-blue gradient.
''' </summary>
Public NotInheritable Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Everything shown comes from the assembly information; what the project does not state
        ' stays empty.
        Me.Text = "O aplikaci " & My.Application.Info.Title
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = "Verze " & My.Application.Info.Version.ToString
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        Me.TextBoxDescription.Text = My.Application.Info.Description
    End Sub

    Private Sub AboutBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Alpha 80 and 40 of 255 keep both colours faint, and a new brush sized to the current
        ' ClientRectangle is made for every paint, then disposed after the fill.
        Dim myBrush As New Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.FromArgb(80, Color.Teal), Color.FromArgb(40, Color.PowderBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(myBrush, Me.ClientRectangle)
        myBrush.Dispose()
    End Sub

End Class
