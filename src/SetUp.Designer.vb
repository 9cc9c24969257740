<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetUp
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
        Me.cPocet = New System.Windows.Forms.ComboBox()
        Me.cADRESA = New System.Windows.Forms.TextBox()
        Me.cFIRMA = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New tools.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.sProto = New System.Windows.Forms.ComboBox()
        Me.sAutoSave = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.sATolerance = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.pOrder = New System.Windows.Forms.ComboBox()
        Me.expV = New System.Windows.Forms.CheckBox()
        Me.Button2 = New tools.Button()
        Me.OnlyStable = New System.Windows.Forms.CheckBox()
        Me.AOdchylka = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.STSec = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button3 = New tools.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.defPrinter = New System.Windows.Forms.ComboBox()
        Me.Button4 = New tools.Button()
        Me.QRun = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.QTime = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.QPort = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.QTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cPocet
        '
        Me.cPocet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cPocet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cPocet.FormattingEnabled = True
        Me.cPocet.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cPocet.Location = New System.Drawing.Point(74, 63)
        Me.cPocet.Name = "cPocet"
        Me.cPocet.Size = New System.Drawing.Size(54, 21)
        Me.cPocet.TabIndex = 36
        '
        'cADRESA
        '
        Me.cADRESA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cADRESA.Location = New System.Drawing.Point(64, 31)
        Me.cADRESA.Name = "cADRESA"
        Me.cADRESA.Size = New System.Drawing.Size(400, 20)
        Me.cADRESA.TabIndex = 35
        '
        'cFIRMA
        '
        Me.cFIRMA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cFIRMA.Location = New System.Drawing.Point(64, 6)
        Me.cFIRMA.Name = "cFIRMA"
        Me.cFIRMA.Size = New System.Drawing.Size(400, 20)
        Me.cFIRMA.TabIndex = 34
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(12, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "COM Port:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(12, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Adresa:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Firma:"
        '
        'Button1
        '
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = My.Resources.Resources.tick_icone_7522_32
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(380, 366)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(84, 40)
        Me.Button1.TabIndex = 37
        Me.Button1.Text = "Ulož"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(152, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 38
        Me.Label4.Text = "Protokol:"
        '
        'sProto
        '
        Me.sProto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.sProto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.sProto.FormattingEnabled = True
        Me.sProto.Items.AddRange(New Object() {"Dini Argeo", "Cas", "Cas Stream", "Dini Argeo Print", "Sensocar PrintSingle", "Sensocar", "Gran", "A12", "ASK", "ASK bez CR+LF", "DINI ONDE", "T8"})
        Me.sProto.Location = New System.Drawing.Point(207, 63)
        Me.sProto.Name = "sProto"
        Me.sProto.Size = New System.Drawing.Size(160, 21)
        Me.sProto.TabIndex = 39
        '
        'sAutoSave
        '
        Me.sAutoSave.AutoSize = True
        Me.sAutoSave.BackColor = System.Drawing.Color.Transparent
        Me.sAutoSave.Location = New System.Drawing.Point(15, 102)
        Me.sAutoSave.Name = "sAutoSave"
        Me.sAutoSave.Size = New System.Drawing.Size(130, 17)
        Me.sAutoSave.TabIndex = 40
        Me.sAutoSave.Text = "Automatické ukládání"
        Me.sAutoSave.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(168, 103)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(142, 13)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "Tolerance pro auto.ukládání"
        '
        'sATolerance
        '
        Me.sATolerance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sATolerance.Location = New System.Drawing.Point(397, 96)
        Me.sATolerance.Name = "sATolerance"
        Me.sATolerance.Size = New System.Drawing.Size(67, 20)
        Me.sATolerance.TabIndex = 42
        Me.sATolerance.Text = "0"
        Me.sATolerance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(12, 178)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 13)
        Me.Label6.TabIndex = 43
        Me.Label6.Text = "Řažení přehledu:"
        '
        'pOrder
        '
        Me.pOrder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pOrder.FormattingEnabled = True
        Me.pOrder.Items.AddRange(New Object() {"Sestupně", "Vzestupně"})
        Me.pOrder.Location = New System.Drawing.Point(108, 175)
        Me.pOrder.Name = "pOrder"
        Me.pOrder.Size = New System.Drawing.Size(121, 21)
        Me.pOrder.TabIndex = 44
        '
        'expV
        '
        Me.expV.AutoSize = True
        Me.expV.BackColor = System.Drawing.Color.Transparent
        Me.expV.Location = New System.Drawing.Point(310, 174)
        Me.expV.Name = "expV"
        Me.expV.Size = New System.Drawing.Size(154, 17)
        Me.expV.TabIndex = 45
        Me.expV.Text = "Exportovat sloupec ""Váhy"""
        Me.expV.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Crimson
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Image = My.Resources.Resources.cross_icone_5804_32
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(15, 366)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(113, 40)
        Me.Button2.TabIndex = 46
        Me.Button2.Text = "Smazat data"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = False
        '
        'OnlyStable
        '
        Me.OnlyStable.AutoSize = True
        Me.OnlyStable.BackColor = System.Drawing.Color.Transparent
        Me.OnlyStable.Location = New System.Drawing.Point(15, 122)
        Me.OnlyStable.Name = "OnlyStable"
        Me.OnlyStable.Size = New System.Drawing.Size(139, 17)
        Me.OnlyStable.TabIndex = 47
        Me.OnlyStable.Text = "Ukládat pouze STABLE"
        Me.OnlyStable.UseVisualStyleBackColor = False
        '
        'AOdchylka
        '
        Me.AOdchylka.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AOdchylka.Location = New System.Drawing.Point(397, 121)
        Me.AOdchylka.Name = "AOdchylka"
        Me.AOdchylka.Size = New System.Drawing.Size(67, 20)
        Me.AOdchylka.TabIndex = 49
        Me.AOdchylka.Text = "0"
        Me.AOdchylka.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(168, 123)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(178, 13)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "Odchylka která se má ignorovat (kg)"
        '
        'STSec
        '
        Me.STSec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.STSec.Location = New System.Drawing.Point(397, 144)
        Me.STSec.Name = "STSec"
        Me.STSec.Size = New System.Drawing.Size(67, 20)
        Me.STSec.TabIndex = 51
        Me.STSec.Text = "0"
        Me.STSec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(168, 146)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(221, 13)
        Me.Label8.TabIndex = 50
        Me.Label8.Text = "Prodleva ST před uložením v sec (1min = 60)"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Image = My.Resources.Resources.printer_icone_7966_32
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(134, 366)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(113, 40)
        Me.Button3.TabIndex = 52
        Me.Button3.Text = "Editor reportu"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label9.Location = New System.Drawing.Point(12, 211)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(89, 13)
        Me.Label9.TabIndex = 54
        Me.Label9.Text = "Výchozí tiskárna:"
        '
        'defPrinter
        '
        Me.defPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.defPrinter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.defPrinter.FormattingEnabled = True
        Me.defPrinter.Location = New System.Drawing.Point(108, 208)
        Me.defPrinter.Name = "defPrinter"
        Me.defPrinter.Size = New System.Drawing.Size(356, 21)
        Me.defPrinter.TabIndex = 53
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Image = My.Resources.Resources.printer_icone_7966_32
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(253, 366)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(113, 40)
        Me.Button4.TabIndex = 55
        Me.Button4.Text = "Editor sumáře"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.UseVisualStyleBackColor = False
        '
        'QRun
        '
        Me.QRun.AutoSize = True
        Me.QRun.BackColor = System.Drawing.Color.Transparent
        Me.QRun.Location = New System.Drawing.Point(15, 243)
        Me.QRun.Name = "QRun"
        Me.QRun.Size = New System.Drawing.Size(106, 17)
        Me.QRun.TabIndex = 56
        Me.QRun.Text = "Zapnout semafor"
        Me.QRun.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.QTime)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.QPort)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 261)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(451, 59)
        Me.GroupBox1.TabIndex = 57
        Me.GroupBox1.TabStop = False
        '
        'QTime
        '
        Me.QTime.Location = New System.Drawing.Point(373, 23)
        Me.QTime.Name = "QTime"
        Me.QTime.Size = New System.Drawing.Size(67, 20)
        Me.QTime.TabIndex = 59
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(151, 26)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(216, 13)
        Me.Label11.TabIndex = 58
        Me.Label11.Text = "Časová prodleva sepnutí semaforu (v sec.) :"
        '
        'QPort
        '
        Me.QPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.QPort.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.QPort.FormattingEnabled = True
        Me.QPort.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.QPort.Location = New System.Drawing.Point(68, 23)
        Me.QPort.Name = "QPort"
        Me.QPort.Size = New System.Drawing.Size(54, 21)
        Me.QPort.TabIndex = 38
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(6, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 13)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = "COM Port:"
        '
        'SetUp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(476, 418)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.QRun)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.defPrinter)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.STSec)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.AOdchylka)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.OnlyStable)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.expV)
        Me.Controls.Add(Me.pOrder)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.sATolerance)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.sAutoSave)
        Me.Controls.Add(Me.sProto)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cPocet)
        Me.Controls.Add(Me.cADRESA)
        Me.Controls.Add(Me.cFIRMA)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "SetUp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Nastavení"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.QTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As tools.Button
    Friend WithEvents cPocet As System.Windows.Forms.ComboBox
    Friend WithEvents cADRESA As System.Windows.Forms.TextBox
    Friend WithEvents cFIRMA As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents sProto As System.Windows.Forms.ComboBox
    Friend WithEvents sAutoSave As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents sATolerance As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents pOrder As System.Windows.Forms.ComboBox
    Friend WithEvents expV As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As tools.Button
    Friend WithEvents OnlyStable As System.Windows.Forms.CheckBox
    Friend WithEvents AOdchylka As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents STSec As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button3 As tools.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents defPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents Button4 As tools.Button
    Friend WithEvents QRun As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents QTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents QPort As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
