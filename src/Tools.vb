' Supplies a fixed set of code and label pairs, and a button subclass that paints a translucent
' diagonal gradient over the normal button face. The property rebuilds its list on every read and
' returns it typed as Object, so callers must cast it back to an ArrayList whose items are
' two-element ArrayLists.
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports System.Windows.Forms


Class tools
    Public Shared ReadOnly Property EAN_TYP As Object
        Get
            ' Each entry holds the two-digit code at index 0 and, at index 1, a display label that
            ' starts with that same code.
            Dim list As New ArrayList
            Dim tmp As New ArrayList

            tmp.Add("27")
            tmp.Add("27 - PLU/HMOTNOST")
            list.Add(tmp)

            ' A fresh ArrayList is needed for every entry, since reusing one instance would make
            ' all entries share the same items.
            tmp = New ArrayList
            tmp.Add("11")
            tmp.Add("11 - PLU(6)/CENA(4)")
            list.Add(tmp)

            tmp = New ArrayList
            tmp.Add("12")
            tmp.Add("12 - PLU(5)/CENA(5)")
            list.Add(tmp)

            tmp = New ArrayList
            tmp.Add("13")
            tmp.Add("13 - PLU(4)/CENA(6)")
            list.Add(tmp)

            tmp = New ArrayList
            tmp.Add("14")
            tmp.Add("14 - PLU(3)/CENA(7)")
            list.Add(tmp)

            tmp = New ArrayList
            tmp.Add("15")
            tmp.Add("15 - PLU(6)/VAHA(4 X.XXX)")
            list.Add(tmp)

            tmp = New ArrayList
            tmp.Add("16")
            tmp.Add("16 - PLU(6)/VAHA(4 XX.XX)")
            list.Add(tmp)

            tmp = New ArrayList
            tmp.Add("17")
            tmp.Add("17 - PLU(6)/VAHA(5 XX.XXX)")
            list.Add(tmp)

            tmp = New ArrayList
            tmp.Add("18")
            tmp.Add("18 - PLU(6)/VAHA(5 XXXX.X)")
            list.Add(tmp)

            tmp = New ArrayList
            tmp.Add("19")
            tmp.Add("19 - PLU(6)/VAHA(5 XXXXX)")
            list.Add(tmp)


            Return list
        End Get
    End Property

    Public Class Button
        Inherits System.Windows.Forms.Button

        Protected Overrides Sub OnPaint(ByVal pevent As PaintEventArgs)
            ' The base paint runs first so the gradient lies over the standard face. Alphas of 60
            ' and 20 out of 255 keep the text and border visible.
            MyBase.OnPaint(pevent)

            Dim gradientBrush As LinearGradientBrush
            Dim topColor As Color = Color.FromArgb(60, Color.Teal)
            Dim bottomColor As Color = Color.FromArgb(20, Color.PowderBlue)
            gradientBrush = New LinearGradientBrush(Me.ClientRectangle, topColor, bottomColor, LinearGradientMode.BackwardDiagonal)

            pevent.Graphics.FillRectangle(gradientBrush, Me.ClientRectangle)

            ' The brush is created on every paint, so it is disposed here to free its GDI+ handle
            ' each time.
            gradientBrush.Dispose()
        End Sub
    End Class
End Class
