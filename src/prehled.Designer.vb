<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class prehled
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
        Me.dOD = New System.Windows.Forms.DateTimePicker
        Me.dDO = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.hOD = New System.Windows.Forms.NumericUpDown
        Me.miOD = New System.Windows.Forms.NumericUpDown
        Me.hDO = New System.Windows.Forms.NumericUpDown
        Me.miDO = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Button6 = New tools.Button
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.Button3 = New tools.Button
        Me.Button2 = New tools.Button
        Me.Button1 = New tools.Button
        CType(Me.hOD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.miOD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hDO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.miDO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dOD
        '
        Me.dOD.Location = New System.Drawing.Point(85, 29)
        Me.dOD.Name = "dOD"
        Me.dOD.Size = New System.Drawing.Size(169, 20)
        Me.dOD.TabIndex = 0
        '
        'dDO
        '
        Me.dDO.Location = New System.Drawing.Point(85, 55)
        Me.dDO.Name = "dDO"
        Me.dDO.Size = New System.Drawing.Size(169, 20)
        Me.dDO.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(12, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Přehled od:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(12, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Přehled do:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(82, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Datum"
        '
        'hOD
        '
        Me.hOD.Location = New System.Drawing.Point(272, 29)
        Me.hOD.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.hOD.Name = "hOD"
        Me.hOD.Size = New System.Drawing.Size(44, 20)
        Me.hOD.TabIndex = 5
        '
        'miOD
        '
        Me.miOD.Location = New System.Drawing.Point(331, 29)
        Me.miOD.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.miOD.Name = "miOD"
        Me.miOD.Size = New System.Drawing.Size(44, 20)
        Me.miOD.TabIndex = 6
        '
        'hDO
        '
        Me.hDO.Location = New System.Drawing.Point(272, 55)
        Me.hDO.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.hDO.Name = "hDO"
        Me.hDO.Size = New System.Drawing.Size(44, 20)
        Me.hDO.TabIndex = 7
        Me.hDO.Value = New Decimal(New Integer() {23, 0, 0, 0})
        '
        'miDO
        '
        Me.miDO.Location = New System.Drawing.Point(331, 55)
        Me.miDO.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.miDO.Name = "miDO"
        Me.miDO.Size = New System.Drawing.Size(44, 20)
        Me.miDO.TabIndex = 8
        Me.miDO.Value = New Decimal(New Integer() {59, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(318, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(10, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = ":"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(318, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(10, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = ":"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(271, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Čas"
        '
        'Button6
        '
        Me.Button6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Image = My.Resources.Resources.tick_icone_7522_32
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button6.Location = New System.Drawing.Point(399, 32)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(112, 40)
        Me.Button6.TabIndex = 53
        Me.Button6.Text = "Vybrat"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RichTextBox1.Font = New System.Drawing.Font("Lucida Console", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBox1.Location = New System.Drawing.Point(16, 82)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(756, 420)
        Me.RichTextBox1.TabIndex = 54
        Me.RichTextBox1.Text = ""
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(531, 510)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(112, 40)
        Me.Button3.TabIndex = 56
        Me.Button3.Text = "Export RTF"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(660, 510)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(112, 40)
        Me.Button2.TabIndex = 55
        Me.Button2.Text = "Export Excel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(399, 510)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(112, 40)
        Me.Button1.TabIndex = 57
        Me.Button1.Text = "Tisk"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'prehled
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.miDO)
        Me.Controls.Add(Me.hDO)
        Me.Controls.Add(Me.miOD)
        Me.Controls.Add(Me.hOD)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dDO)
        Me.Controls.Add(Me.dOD)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "prehled"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Přehled"
        CType(Me.hOD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.miOD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hDO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.miDO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dOD As System.Windows.Forms.DateTimePicker
    Friend WithEvents dDO As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents hOD As System.Windows.Forms.NumericUpDown
    Friend WithEvents miOD As System.Windows.Forms.NumericUpDown
    Friend WithEvents hDO As System.Windows.Forms.NumericUpDown
    Friend WithEvents miDO As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button6 As tools.Button
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Button3 As tools.Button
    Friend WithEvents Button2 As tools.Button
    Friend WithEvents Button1 As tools.Button
End Class
