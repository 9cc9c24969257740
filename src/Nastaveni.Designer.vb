<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Nastaveni
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cFIRMA = New System.Windows.Forms.TextBox()
        Me.cADRESA = New System.Windows.Forms.TextBox()
        Me.cPocet = New System.Windows.Forms.ComboBox()
        Me.Button1 = New tools.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Firma:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Adresa:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(115, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Počet tlačítek na váze"
        '
        'cFIRMA
        '
        Me.cFIRMA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cFIRMA.Location = New System.Drawing.Point(63, 28)
        Me.cFIRMA.Name = "cFIRMA"
        Me.cFIRMA.Size = New System.Drawing.Size(349, 20)
        Me.cFIRMA.TabIndex = 3
        '
        'cADRESA
        '
        Me.cADRESA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cADRESA.Location = New System.Drawing.Point(63, 53)
        Me.cADRESA.Name = "cADRESA"
        Me.cADRESA.Size = New System.Drawing.Size(349, 20)
        Me.cADRESA.TabIndex = 4
        '
        'cPocet
        '
        Me.cPocet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cPocet.FormattingEnabled = True
        Me.cPocet.Items.AddRange(New Object() {"0", "84", "168", "224"})
        Me.cPocet.Location = New System.Drawing.Point(132, 88)
        Me.cPocet.Name = "cPocet"
        Me.cPocet.Size = New System.Drawing.Size(54, 21)
        Me.cPocet.TabIndex = 5
        Me.cPocet.Text = "0"
        '
        'Button1
        '
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = My.Resources.Resources.tick_icone_7522_32
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(328, 124)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(84, 40)
        Me.Button1.TabIndex = 30
        Me.Button1.Text = "Ulož"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.PowderBlue
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.cPocet)
        Me.GroupBox1.Controls.Add(Me.cADRESA)
        Me.GroupBox1.Controls.Add(Me.cFIRMA)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(106, 78)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(440, 189)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Nastavení aplikace"
        '
        'Nastaveni
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Nastaveni"
        Me.Size = New System.Drawing.Size(623, 391)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cFIRMA As System.Windows.Forms.TextBox
    Friend WithEvents cADRESA As System.Windows.Forms.TextBox
    Friend WithEvents cPocet As System.Windows.Forms.ComboBox
    Friend Button1 As tools.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

End Class
