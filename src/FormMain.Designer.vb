<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMain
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblType = New System.Windows.Forms.Label
        Me.comType = New System.Windows.Forms.ComboBox
        Me.btnOption = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnOutPut = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.lblSource = New System.Windows.Forms.Label
        Me.txtSource = New System.Windows.Forms.TextBox
        Me.btnSource = New System.Windows.Forms.Button
        Me.lblDest = New System.Windows.Forms.Label
        Me.txtDest = New System.Windows.Forms.TextBox
        Me.btnDest = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.TssLblWelcome = New System.Windows.Forms.ToolStripStatusLabel
        Me.TssProgressBar = New System.Windows.Forms.ToolStripProgressBar
        Me.TssLblChangeInfo = New System.Windows.Forms.ToolStripStatusLabel
        Me.SaveToDialog = New System.Windows.Forms.SaveFileDialog
        Me.OpenPptFile = New System.Windows.Forms.OpenFileDialog
        Me.SaveToFolder = New System.Windows.Forms.FolderBrowserDialog
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnAbout = New System.Windows.Forms.Button
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(5, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(102, 189)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.Location = New System.Drawing.Point(119, 70)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(77, 12)
        Me.lblType.TabIndex = 6
        Me.lblType.Text = "转换类型："
        '
        'comType
        '
        Me.comType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comType.FormattingEnabled = True
        Me.comType.Location = New System.Drawing.Point(202, 67)
        Me.comType.Name = "comType"
        Me.comType.Size = New System.Drawing.Size(225, 20)
        Me.comType.TabIndex = 2
        '
        'btnOption
        '
        Me.btnOption.ImageIndex = 3
        Me.btnOption.ImageList = Me.ImageList1
        Me.btnOption.Location = New System.Drawing.Point(308, 164)
        Me.btnOption.Name = "btnOption"
        Me.btnOption.Size = New System.Drawing.Size(50, 50)
        Me.btnOption.TabIndex = 7
        Me.btnOption.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "271.png")
        Me.ImageList1.Images.SetKeyName(1, "273.png")
        Me.ImageList1.Images.SetKeyName(2, "279.png")
        Me.ImageList1.Images.SetKeyName(3, "281.png")
        Me.ImageList1.Images.SetKeyName(4, "1578.png")
        Me.ImageList1.Images.SetKeyName(5, "1564.png")
        Me.ImageList1.Images.SetKeyName(6, "19250.png")
        '
        'btnOutPut
        '
        Me.btnOutPut.ImageIndex = 4
        Me.btnOutPut.ImageList = Me.ImageList1
        Me.btnOutPut.Location = New System.Drawing.Point(248, 164)
        Me.btnOutPut.Name = "btnOutPut"
        Me.btnOutPut.Size = New System.Drawing.Size(50, 50)
        Me.btnOutPut.TabIndex = 6
        Me.btnOutPut.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.ImageIndex = 0
        Me.btnExit.ImageList = Me.ImageList1
        Me.btnExit.Location = New System.Drawing.Point(428, 164)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(50, 50)
        Me.btnExit.TabIndex = 10
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'lblSource
        '
        Me.lblSource.AutoSize = True
        Me.lblSource.Location = New System.Drawing.Point(125, 25)
        Me.lblSource.Name = "lblSource"
        Me.lblSource.Size = New System.Drawing.Size(71, 12)
        Me.lblSource.TabIndex = 11
        Me.lblSource.Text = "源文件："
        '
        'txtSource
        '
        Me.txtSource.BackColor = System.Drawing.Color.White
        Me.txtSource.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSource.Location = New System.Drawing.Point(202, 22)
        Me.txtSource.Name = "txtSource"
        Me.txtSource.ReadOnly = True
        Me.txtSource.Size = New System.Drawing.Size(225, 21)
        Me.txtSource.TabIndex = 1
        '
        'btnSource
        '
        Me.btnSource.Location = New System.Drawing.Point(444, 20)
        Me.btnSource.Name = "btnSource"
        Me.btnSource.Size = New System.Drawing.Size(36, 23)
        Me.btnSource.TabIndex = 4
        Me.btnSource.Text = "..."
        Me.btnSource.UseVisualStyleBackColor = True
        '
        'lblDest
        '
        Me.lblDest.AutoSize = True
        Me.lblDest.Location = New System.Drawing.Point(125, 115)
        Me.lblDest.Name = "lblDest"
        Me.lblDest.Size = New System.Drawing.Size(71, 12)
        Me.lblDest.TabIndex = 15
        Me.lblDest.Text = "保存路径："
        '
        'txtDest
        '
        Me.txtDest.BackColor = System.Drawing.Color.White
        Me.txtDest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDest.ForeColor = System.Drawing.Color.Red
        Me.txtDest.Location = New System.Drawing.Point(202, 112)
        Me.txtDest.Name = "txtDest"
        Me.txtDest.ReadOnly = True
        Me.txtDest.Size = New System.Drawing.Size(225, 21)
        Me.txtDest.TabIndex = 3
        '
        'btnDest
        '
        Me.btnDest.Enabled = False
        Me.btnDest.Location = New System.Drawing.Point(444, 110)
        Me.btnDest.Name = "btnDest"
        Me.btnDest.Size = New System.Drawing.Size(36, 23)
        Me.btnDest.TabIndex = 5
        Me.btnDest.Text = "..."
        Me.btnDest.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        Me.btnHelp.ImageIndex = 6
        Me.btnHelp.ImageList = Me.ImageList1
        Me.btnHelp.Location = New System.Drawing.Point(121, 160)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(50, 50)
        Me.btnHelp.TabIndex = 9
        Me.btnHelp.UseVisualStyleBackColor = True
        Me.btnHelp.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TssLblWelcome, Me.TssProgressBar, Me.TssLblChangeInfo})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 237)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(503, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 21
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'TssLblWelcome
        '
        Me.TssLblWelcome.AutoSize = False
        Me.TssLblWelcome.ForeColor = System.Drawing.Color.Red
        Me.TssLblWelcome.Name = "TssLblWelcome"
        Me.TssLblWelcome.Size = New System.Drawing.Size(200, 17)
        Me.TssLblWelcome.Text = "Bluefield Utilities """
        '
        'TssProgressBar
        '
        Me.TssProgressBar.Name = "TssProgressBar"
        Me.TssProgressBar.Size = New System.Drawing.Size(100, 16)
        Me.TssProgressBar.Visible = False
        '
        'TssLblChangeInfo
        '
        Me.TssLblChangeInfo.AutoSize = False
        Me.TssLblChangeInfo.Name = "TssLblChangeInfo"
        Me.TssLblChangeInfo.Size = New System.Drawing.Size(150, 17)
        Me.TssLblChangeInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OpenPptFile
        '
        Me.OpenPptFile.Filter = "Power Point 文件|*.ppt;*.pptx"
        '
        'btnAbout
        '
        Me.btnAbout.ImageIndex = 2
        Me.btnAbout.ImageList = Me.ImageList1
        Me.btnAbout.Location = New System.Drawing.Point(368, 164)
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Size = New System.Drawing.Size(50, 50)
        Me.btnAbout.TabIndex = 8
        Me.btnAbout.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(3, 213)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(125, 12)
        Me.LinkLabel1.TabIndex = 22
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "author@converter.example"
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(503, 259)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.btnAbout)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnDest)
        Me.Controls.Add(Me.txtDest)
        Me.Controls.Add(Me.lblDest)
        Me.Controls.Add(Me.btnSource)
        Me.Controls.Add(Me.txtSource)
        Me.Controls.Add(Me.lblSource)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnOption)
        Me.Controls.Add(Me.comType)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnOutPut)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FormMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ppt Converter 2.0"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents comType As System.Windows.Forms.ComboBox
    Friend WithEvents btnOption As System.Windows.Forms.Button
    Friend WithEvents btnOutPut As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents lblSource As System.Windows.Forms.Label
    Friend WithEvents txtSource As System.Windows.Forms.TextBox
    Friend WithEvents btnSource As System.Windows.Forms.Button
    Friend WithEvents lblDest As System.Windows.Forms.Label
    Friend WithEvents txtDest As System.Windows.Forms.TextBox
    Friend WithEvents btnDest As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TssProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents TssLblChangeInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TssLblWelcome As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SaveToDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenPptFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveToFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents btnAbout As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel

End Class
