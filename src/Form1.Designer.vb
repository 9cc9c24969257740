<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TSVersion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSAdapter = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSVer = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.AplikaceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OAplikaciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.KonecToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NastaveníToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VáhyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeznamVahToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.AktivaceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSVersion, Me.ToolStripStatusLabel1, Me.TSAdapter, Me.ToolStripStatusLabel2, Me.TSVer})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 540)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(784, 22)
        Me.StatusStrip1.TabIndex = 4
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'TSVersion
        '
        Me.TSVersion.Name = "TSVersion"
        Me.TSVersion.Size = New System.Drawing.Size(38, 17)
        Me.TSVersion.Text = "Verze:"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(11, 17)
        Me.ToolStripStatusLabel1.Text = "|"
        '
        'TSAdapter
        '
        Me.TSAdapter.Name = "TSAdapter"
        Me.TSAdapter.Size = New System.Drawing.Size(33, 17)
        Me.TSAdapter.Text = "MAC:"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(11, 17)
        Me.ToolStripStatusLabel2.Text = "|"
        '
        'TSVer
        '
        Me.TSVer.Name = "TSVer"
        Me.TSVer.Size = New System.Drawing.Size(23, 17)
        Me.TSVer.Text = "Lic:"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AplikaceToolStripMenuItem, Me.NastaveníToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(784, 24)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'AplikaceToolStripMenuItem
        '
        Me.AplikaceToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OAplikaciToolStripMenuItem, Me.ToolStripMenuItem1, Me.KonecToolStripMenuItem})
        Me.AplikaceToolStripMenuItem.Name = "AplikaceToolStripMenuItem"
        Me.AplikaceToolStripMenuItem.Size = New System.Drawing.Size(58, 20)
        Me.AplikaceToolStripMenuItem.Text = "Aplikace"
        '
        'OAplikaciToolStripMenuItem
        '
        Me.OAplikaciToolStripMenuItem.Name = "OAplikaciToolStripMenuItem"
        Me.OAplikaciToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.OAplikaciToolStripMenuItem.Text = "O aplikaci"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(116, 6)
        '
        'KonecToolStripMenuItem
        '
        Me.KonecToolStripMenuItem.Name = "KonecToolStripMenuItem"
        Me.KonecToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.KonecToolStripMenuItem.Text = "Konec"
        '
        'NastaveníToolStripMenuItem
        '
        Me.NastaveníToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VáhyToolStripMenuItem, Me.SeznamVahToolStripMenuItem, Me.ToolStripMenuItem3, Me.AktivaceToolStripMenuItem})
        Me.NastaveníToolStripMenuItem.Name = "NastaveníToolStripMenuItem"
        Me.NastaveníToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.NastaveníToolStripMenuItem.Text = "Nastavení"
        '
        'VáhyToolStripMenuItem
        '
        Me.VáhyToolStripMenuItem.Name = "VáhyToolStripMenuItem"
        Me.VáhyToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.VáhyToolStripMenuItem.Text = "Aplikace"
        '
        'SeznamVahToolStripMenuItem
        '
        Me.SeznamVahToolStripMenuItem.Name = "SeznamVahToolStripMenuItem"
        Me.SeznamVahToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SeznamVahToolStripMenuItem.Text = "Váhy"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(149, 6)
        '
        'AktivaceToolStripMenuItem
        '
        Me.AktivaceToolStripMenuItem.Name = "AktivaceToolStripMenuItem"
        Me.AktivaceToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AktivaceToolStripMenuItem.Text = "Aktivace"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel1.Location = New System.Drawing.Point(0, 27)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(784, 510)
        Me.Panel1.TabIndex = 6
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "Weighing Database - Vzorová firma s.r.o."
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TSVersion As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSAdapter As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSVer As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents AplikaceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OAplikaciToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents KonecToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NastaveníToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VáhyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeznamVahToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AktivaceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
