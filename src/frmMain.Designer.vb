<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripRegister = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContactSupportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtlClosButton1 = New TellTheTime.ctlClosButton()
        Me.CtlTimeInput1 = New TellTheTime.ctlTimeInput()
        Me.CtlClock1 = New TellTheTime.ctlClock()
        Me.CtlCar1 = New TellTheTime.ctlCar()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 294)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(648, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripRegister})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(648, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripRegister
        '
        Me.ToolStripRegister.Image = CType(resources.GetObject("ToolStripRegister.Image"), System.Drawing.Image)
        Me.ToolStripRegister.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripRegister.Name = "ToolStripRegister"
        Me.ToolStripRegister.Size = New System.Drawing.Size(69, 22)
        Me.ToolStripRegister.Text = "Register"
        Me.ToolStripRegister.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(648, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.UsingToolStripMenuItem, Me.ContactSupportToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = CType(resources.GetObject("AboutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'UsingToolStripMenuItem
        '
        Me.UsingToolStripMenuItem.Image = CType(resources.GetObject("UsingToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UsingToolStripMenuItem.Name = "UsingToolStripMenuItem"
        Me.UsingToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.UsingToolStripMenuItem.Text = "Using"
        '
        'ContactSupportToolStripMenuItem
        '
        Me.ContactSupportToolStripMenuItem.Image = CType(resources.GetObject("ContactSupportToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ContactSupportToolStripMenuItem.Name = "ContactSupportToolStripMenuItem"
        Me.ContactSupportToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.ContactSupportToolStripMenuItem.Text = "Contact Support"
        '
        'CtlClosButton1
        '
        Me.CtlClosButton1.BackColor = System.Drawing.Color.White
        Me.CtlClosButton1.Dock = System.Windows.Forms.DockStyle.Right
        Me.CtlClosButton1.Location = New System.Drawing.Point(608, 49)
        Me.CtlClosButton1.Name = "CtlClosButton1"
        Me.CtlClosButton1.Size = New System.Drawing.Size(40, 39)
        Me.CtlClosButton1.TabIndex = 3
        Me.CtlClosButton1.Visible = False
        '
        'CtlTimeInput1
        '
        Me.CtlTimeInput1.Location = New System.Drawing.Point(42, 195)
        Me.CtlTimeInput1.Name = "CtlTimeInput1"
        Me.CtlTimeInput1.Size = New System.Drawing.Size(421, 37)
        Me.CtlTimeInput1.TabIndex = 6
        '
        'CtlClock1
        '
        Me.CtlClock1.BackColor = System.Drawing.Color.White
        Me.CtlClock1.BigHandNum = 0
        Me.CtlClock1.LittleHandNum = 0
        Me.CtlClock1.Location = New System.Drawing.Point(125, 65)
        Me.CtlClock1.Name = "CtlClock1"
        Me.CtlClock1.Size = New System.Drawing.Size(307, 122)
        Me.CtlClock1.TabIndex = 5
        '
        'CtlCar1
        '
        Me.CtlCar1.BackColor = System.Drawing.Color.White
        Me.CtlCar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CtlCar1.Location = New System.Drawing.Point(0, 254)
        Me.CtlCar1.Name = "CtlCar1"
        Me.CtlCar1.RequiredScore = 10
        Me.CtlCar1.Size = New System.Drawing.Size(648, 40)
        Me.CtlCar1.TabIndex = 4
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(41, 109)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(648, 316)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.CtlClosButton1)
        Me.Controls.Add(Me.CtlTimeInput1)
        Me.Controls.Add(Me.CtlClock1)
        Me.Controls.Add(Me.CtlCar1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(400, 350)
        Me.Name = "frmMain"
        Me.Text = "frmMain"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UsingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripRegister As System.Windows.Forms.ToolStripButton
    Friend WithEvents ContactSupportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtlClosButton1 As TellTheTime.ctlClosButton
    Friend WithEvents CtlCar1 As TellTheTime.ctlCar
    Friend WithEvents CtlClock1 As TellTheTime.ctlClock
    Friend WithEvents CtlTimeInput1 As TellTheTime.ctlTimeInput
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

End Class
