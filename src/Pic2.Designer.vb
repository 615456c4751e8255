<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pic2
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

    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Insert As System.Windows.Forms.PictureBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Insert = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.BG = New System.Windows.Forms.PictureBox
        CType(Me.Insert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.BG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Pictures|*.jpg;*.bmp;*.png;*.gif"
        '
        'Insert
        '
        Me.Insert.BackColor = System.Drawing.Color.Transparent
        Me.Insert.BackgroundImage = My.Resources.Resources.Rect1
        Me.Insert.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Insert.Image = My.Resources.Resources.Insert
        Me.Insert.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Insert.Location = New System.Drawing.Point(0, 0)
        Me.Insert.Name = "Insert"
        Me.Insert.Size = New System.Drawing.Size(60, 19)
        Me.Insert.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Insert.TabIndex = 100
        Me.Insert.TabStop = False
        Me.Insert.Tag = ""
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.ClosePic
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox3.Location = New System.Drawing.Point(512, 12)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox3.TabIndex = 101
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Tag = "rtf"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.BG)
        Me.Panel1.Controls.Add(Me.Insert)
        Me.Panel1.Location = New System.Drawing.Point(215, 311)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(120, 19)
        Me.Panel1.TabIndex = 103
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 0
        Me.ToolTip1.AutoPopDelay = 5000
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(213, 173)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(123, 13)
        Me.Label1.TabIndex = 104
        Me.Label1.Text = "Drag to resize/relocate"
        '
        'BG
        '
        Me.BG.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BG.BackColor = System.Drawing.Color.Transparent
        Me.BG.BackgroundImage = My.Resources.Resources.Rect1
        Me.BG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BG.Image = My.Resources.Resources.bg
        Me.BG.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BG.Location = New System.Drawing.Point(60, 0)
        Me.BG.Name = "BG"
        Me.BG.Size = New System.Drawing.Size(60, 19)
        Me.BG.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.BG.TabIndex = 101
        Me.BG.TabStop = False
        Me.BG.Tag = ""
        Me.ToolTip1.SetToolTip(Me.BG, "Use as background")
        '
        'Pic2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(544, 342)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox3)
        Me.DoubleBuffered = True
        Me.Icon = My.Resources.Resources.te7
        Me.KeyPreview = True
        Me.Name = "Pic2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ToolTip1.SetToolTip(Me, "Drag to resize and relocate")
        Me.TopMost = True
        CType(Me.Insert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.BG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BG As System.Windows.Forms.PictureBox
End Class
