<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PicPreview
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PicPreview))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Drawpanel = New System.Windows.Forms.Button()
        Me.BG = New System.Windows.Forms.PictureBox()
        Me.Insert = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.BG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Insert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Pictures|*.jpg;*.bmp;*.png;*.gif"
        '
        'Drawpanel
        '
        Me.Drawpanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Drawpanel.BackColor = System.Drawing.Color.White
        Me.Drawpanel.BackgroundImage = CType(resources.GetObject("Drawpanel.BackgroundImage"), System.Drawing.Image)
        Me.Drawpanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Drawpanel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Drawpanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Drawpanel.ForeColor = System.Drawing.Color.White
        Me.Drawpanel.Location = New System.Drawing.Point(24, 300)
        Me.Drawpanel.Name = "Drawpanel"
        Me.Drawpanel.Size = New System.Drawing.Size(45, 30)
        Me.Drawpanel.TabIndex = 5
        Me.Drawpanel.Text = "Pen"
        Me.Drawpanel.UseVisualStyleBackColor = False
        Me.Drawpanel.Visible = False
        '
        'BG
        '
        Me.BG.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BG.BackColor = System.Drawing.Color.Transparent
        Me.BG.BackgroundImage = My.Resources.Resources.bg
        Me.BG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BG.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BG.Location = New System.Drawing.Point(79, -1)
        Me.BG.Name = "BG"
        Me.BG.Size = New System.Drawing.Size(40, 20)
        Me.BG.TabIndex = 99
        Me.BG.TabStop = False
        Me.BG.Tag = ""
        Me.ToolTip1.SetToolTip(Me.BG, "Use as background")
        '
        'Insert
        '
        Me.Insert.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Insert.BackColor = System.Drawing.Color.Transparent
        Me.Insert.BackgroundImage = My.Resources.Resources.Insert
        Me.Insert.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Insert.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Insert.Location = New System.Drawing.Point(39, 0)
        Me.Insert.Name = "Insert"
        Me.Insert.Size = New System.Drawing.Size(40, 20)
        Me.Insert.TabIndex = 100
        Me.Insert.TabStop = False
        Me.Insert.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Insert, "Insert into documents")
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(155, 162)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(229, 13)
        Me.Label1.TabIndex = 102
        Me.Label1.Text = "Left / Right to switch photos - Drag to start"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImage = My.Resources.Resources.menu1
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Insert)
        Me.Panel1.Controls.Add(Me.BG)
        Me.Panel1.Location = New System.Drawing.Point(203, 311)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(119, 19)
        Me.Panel1.TabIndex = 103
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.embed
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 20)
        Me.PictureBox1.TabIndex = 101
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Tag = ""
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "Embed into background")
        '
        'PictureBox16
        '
        Me.PictureBox16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox16.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox16.BackgroundImage = My.Resources.Resources.SwitchForms
        Me.PictureBox16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox16.Location = New System.Drawing.Point(504, 300)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(28, 28)
        Me.PictureBox16.TabIndex = 115
        Me.PictureBox16.TabStop = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 0
        Me.ToolTip1.AutoPopDelay = 5000
        '
        'PicPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(544, 342)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox16)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Drawpanel)
        Me.DoubleBuffered = True
        Me.Icon = My.Resources.Resources.te7
        Me.KeyPreview = True
        Me.Name = "PicPreview"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ToolTip1.SetToolTip(Me, "Left / Right to switch photos")
        Me.TopMost = True
        CType(Me.BG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Insert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Drawpanel As System.Windows.Forms.Button
    Friend WithEvents BG As System.Windows.Forms.PictureBox
    Friend WithEvents Insert As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
