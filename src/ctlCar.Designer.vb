<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlCar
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlCar))
        Me.PicBoxCar = New System.Windows.Forms.PictureBox()
        Me.TimerForward = New System.Windows.Forms.Timer(Me.components)
        Me.TimerBackward = New System.Windows.Forms.Timer(Me.components)
        Me.TimerInitialCrash = New System.Windows.Forms.Timer(Me.components)
        Me.TimerApplause = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PicBoxCar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PicBoxCar
        '
        Me.PicBoxCar.Image = CType(resources.GetObject("PicBoxCar.Image"), System.Drawing.Image)
        Me.PicBoxCar.Location = New System.Drawing.Point(0, 0)
        Me.PicBoxCar.Name = "PicBoxCar"
        Me.PicBoxCar.Size = New System.Drawing.Size(124, 40)
        Me.PicBoxCar.TabIndex = 0
        Me.PicBoxCar.TabStop = False
        '
        'TimerForward
        '
        Me.TimerForward.Interval = 50
        '
        'TimerBackward
        '
        Me.TimerBackward.Interval = 50
        '
        'TimerInitialCrash
        '
        Me.TimerInitialCrash.Interval = 50
        '
        'TimerApplause
        '
        Me.TimerApplause.Interval = 50
        '
        'ctlCar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.PicBoxCar)
        Me.Name = "ctlCar"
        Me.Size = New System.Drawing.Size(618, 150)
        CType(Me.PicBoxCar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PicBoxCar As System.Windows.Forms.PictureBox
    Friend WithEvents TimerForward As System.Windows.Forms.Timer
    Friend WithEvents TimerBackward As System.Windows.Forms.Timer
    Friend WithEvents TimerInitialCrash As System.Windows.Forms.Timer
    Friend WithEvents TimerApplause As System.Windows.Forms.Timer

End Class
