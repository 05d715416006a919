<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectImg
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelectImg))
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdAddFromFile = New System.Windows.Forms.Button()
        Me.cmdPaste = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOpenFolder = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ListView1
        '
        Me.ListView1.Location = New System.Drawing.Point(9, 14)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(416, 206)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Tile
        '
        'cmdOK
        '
        Me.cmdOK.Enabled = False
        Me.cmdOK.Image = CType(resources.GetObject("cmdOK.Image"), System.Drawing.Image)
        Me.cmdOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOK.Location = New System.Drawing.Point(9, 226)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(50, 28)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "OK"
        Me.cmdOK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdAddFromFile
        '
        Me.cmdAddFromFile.Enabled = False
        Me.cmdAddFromFile.Image = CType(resources.GetObject("cmdAddFromFile.Image"), System.Drawing.Image)
        Me.cmdAddFromFile.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAddFromFile.Location = New System.Drawing.Point(68, 226)
        Me.cmdAddFromFile.Name = "cmdAddFromFile"
        Me.cmdAddFromFile.Size = New System.Drawing.Size(130, 28)
        Me.cmdAddFromFile.TabIndex = 2
        Me.cmdAddFromFile.Text = "Add Image From File"
        Me.cmdAddFromFile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAddFromFile.UseVisualStyleBackColor = True
        '
        'cmdPaste
        '
        Me.cmdPaste.Enabled = False
        Me.cmdPaste.Image = CType(resources.GetObject("cmdPaste.Image"), System.Drawing.Image)
        Me.cmdPaste.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdPaste.Location = New System.Drawing.Point(204, 226)
        Me.cmdPaste.Name = "cmdPaste"
        Me.cmdPaste.Size = New System.Drawing.Size(92, 28)
        Me.cmdPaste.TabIndex = 3
        Me.cmdPaste.Text = "Paste Image"
        Me.cmdPaste.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdPaste.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(374, 192)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 28)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOpenFolder
        '
        Me.cmdOpenFolder.Enabled = False
        Me.cmdOpenFolder.Image = CType(resources.GetObject("cmdOpenFolder.Image"), System.Drawing.Image)
        Me.cmdOpenFolder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOpenFolder.Location = New System.Drawing.Point(303, 226)
        Me.cmdOpenFolder.Name = "cmdOpenFolder"
        Me.cmdOpenFolder.Size = New System.Drawing.Size(125, 28)
        Me.cmdOpenFolder.TabIndex = 5
        Me.cmdOpenFolder.Text = "Open Image Folder"
        Me.cmdOpenFolder.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdOpenFolder.UseVisualStyleBackColor = True
        '
        'frmSelectImg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(430, 266)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdOpenFolder)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdPaste)
        Me.Controls.Add(Me.cmdAddFromFile)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.ListView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmSelectImg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmSelectImg"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdAddFromFile As System.Windows.Forms.Button
    Friend WithEvents cmdPaste As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOpenFolder As System.Windows.Forms.Button
End Class
