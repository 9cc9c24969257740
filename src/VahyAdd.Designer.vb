<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VahyAdd
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.puvID = New System.Windows.Forms.TextBox()
        Me.aPopis = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button1 = New tools.Button()
        Me.Button4 = New tools.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.comP = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.sProto = New System.Windows.Forms.ComboBox()
        CType(Me.comP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'puvID
        '
        Me.puvID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.puvID.Enabled = False
        Me.puvID.Location = New System.Drawing.Point(164, 38)
        Me.puvID.Name = "puvID"
        Me.puvID.Size = New System.Drawing.Size(46, 20)
        Me.puvID.TabIndex = 25
        Me.puvID.Visible = False
        '
        'aPopis
        '
        Me.aPopis.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.aPopis.Location = New System.Drawing.Point(65, 12)
        Me.aPopis.Name = "aPopis"
        Me.aPopis.Size = New System.Drawing.Size(148, 20)
        Me.aPopis.TabIndex = 23
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(3, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Popis:"
        '
        'Button1
        '
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = My.Resources.Resources.tick_icone_7522_32
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(6, 95)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(84, 40)
        Me.Button1.TabIndex = 27
        Me.Button1.Text = "Ulož"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Image = My.Resources.Resources.door_icone_6183_32
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(130, 97)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(84, 38)
        Me.Button4.TabIndex = 28
        Me.Button4.Text = "Konec"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "ComPort:"
        '
        'comP
        '
        Me.comP.Location = New System.Drawing.Point(65, 41)
        Me.comP.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.comP.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.comP.Name = "comP"
        Me.comP.Size = New System.Drawing.Size(49, 20)
        Me.comP.TabIndex = 30
        Me.comP.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Protokol:"
        '
        'sProto
        '
        Me.sProto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.sProto.FormattingEnabled = True
        Me.sProto.Items.AddRange(New Object() {"Cas", "Continous", "PR2 BW"})
        Me.sProto.Location = New System.Drawing.Point(65, 68)
        Me.sProto.Name = "sProto"
        Me.sProto.Size = New System.Drawing.Size(121, 21)
        Me.sProto.TabIndex = 32
        '
        'VahyAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(222, 145)
        Me.Controls.Add(Me.sProto)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.comP)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.puvID)
        Me.Controls.Add(Me.aPopis)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "VahyAdd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Váhy"
        CType(Me.comP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents puvID As System.Windows.Forms.TextBox
    Friend WithEvents aPopis As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As tools.Button
    Friend WithEvents Button4 As tools.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents comP As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents sProto As System.Windows.Forms.ComboBox
End Class
