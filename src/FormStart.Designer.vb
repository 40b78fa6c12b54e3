<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormStart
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormStart))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblStartInfo = New System.Windows.Forms.Label()
        Me.PicPptIcon = New System.Windows.Forms.PictureBox()
        Me.PicWordIcon = New System.Windows.Forms.PictureBox()
        Me.lblPptInfo = New System.Windows.Forms.Label()
        Me.lblWordInfo = New System.Windows.Forms.Label()
        Me.lblPptTitle = New System.Windows.Forms.Label()
        Me.lblWordTitle = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnContinue = New System.Windows.Forms.Button()
        Me.txtStartInfo = New System.Windows.Forms.TextBox()
        Me.PicNoPpt = New System.Windows.Forms.PictureBox()
        Me.PicNoWord = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPptIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicWordIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicNoPpt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicNoWord, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(5, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(102, 189)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'lblStartInfo
        '
        Me.lblStartInfo.Location = New System.Drawing.Point(122, 42)
        Me.lblStartInfo.Name = "lblStartInfo"
        Me.lblStartInfo.Size = New System.Drawing.Size(194, 20)
        Me.lblStartInfo.TabIndex = 1
        Me.lblStartInfo.Text = "Hurtig Start til Installerede Programmer"
        Me.lblStartInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PicPptIcon
        '
        Me.PicPptIcon.Image = CType(resources.GetObject("PicPptIcon.Image"), System.Drawing.Image)
        Me.PicPptIcon.Location = New System.Drawing.Point(123, 61)
        Me.PicPptIcon.Name = "PicPptIcon"
        Me.PicPptIcon.Size = New System.Drawing.Size(35, 35)
        Me.PicPptIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPptIcon.TabIndex = 2
        Me.PicPptIcon.TabStop = False
        Me.PicPptIcon.Visible = False
        '
        'PicWordIcon
        '
        Me.PicWordIcon.Image = CType(resources.GetObject("PicWordIcon.Image"), System.Drawing.Image)
        Me.PicWordIcon.Location = New System.Drawing.Point(123, 103)
        Me.PicWordIcon.Name = "PicWordIcon"
        Me.PicWordIcon.Size = New System.Drawing.Size(35, 35)
        Me.PicWordIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicWordIcon.TabIndex = 3
        Me.PicWordIcon.TabStop = False
        Me.PicWordIcon.Visible = False
        '
        'lblPptInfo
        '
        Me.lblPptInfo.Location = New System.Drawing.Point(183, 78)
        Me.lblPptInfo.Name = "lblPptInfo"
        Me.lblPptInfo.Size = New System.Drawing.Size(209, 18)
        Me.lblPptInfo.TabIndex = 4
        Me.lblPptInfo.Text = "Installeret"
        Me.lblPptInfo.Visible = False
        '
        'lblWordInfo
        '
        Me.lblWordInfo.Location = New System.Drawing.Point(183, 122)
        Me.lblWordInfo.Name = "lblWordInfo"
        Me.lblWordInfo.Size = New System.Drawing.Size(209, 16)
        Me.lblWordInfo.TabIndex = 5
        Me.lblWordInfo.Text = "Installeret"
        Me.lblWordInfo.Visible = False
        '
        'lblPptTitle
        '
        Me.lblPptTitle.AutoSize = True
        Me.lblPptTitle.Location = New System.Drawing.Point(183, 61)
        Me.lblPptTitle.Name = "lblPptTitle"
        Me.lblPptTitle.Size = New System.Drawing.Size(65, 12)
        Me.lblPptTitle.TabIndex = 7
        Me.lblPptTitle.Text = "PowerPoint"
        Me.lblPptTitle.Visible = False
        '
        'lblWordTitle
        '
        Me.lblWordTitle.AutoSize = True
        Me.lblWordTitle.Location = New System.Drawing.Point(183, 105)
        Me.lblWordTitle.Name = "lblWordTitle"
        Me.lblWordTitle.Size = New System.Drawing.Size(29, 12)
        Me.lblWordTitle.TabIndex = 8
        Me.lblWordTitle.Text = "Word"
        Me.lblWordTitle.Visible = False
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(317, 218)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 28)
        Me.btnExit.TabIndex = 9
        Me.btnExit.Text = "Afslut"
        Me.btnExit.UseVisualStyleBackColor = True
        Me.btnExit.Visible = False
        '
        'btnContinue
        '
        Me.btnContinue.Location = New System.Drawing.Point(224, 218)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(75, 28)
        Me.btnContinue.TabIndex = 10
        Me.btnContinue.Text = "Fortsæt"
        Me.btnContinue.UseVisualStyleBackColor = True
        Me.btnContinue.Visible = False
        '
        'txtStartInfo
        '
        Me.txtStartInfo.Location = New System.Drawing.Point(123, 144)
        Me.txtStartInfo.Multiline = True
        Me.txtStartInfo.Name = "txtStartInfo"
        Me.txtStartInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtStartInfo.Size = New System.Drawing.Size(269, 57)
        Me.txtStartInfo.TabIndex = 11
        Me.txtStartInfo.Visible = False
        '
        'PicNoPpt
        '
        Me.PicNoPpt.Image = CType(resources.GetObject("PicNoPpt.Image"), System.Drawing.Image)
        Me.PicNoPpt.Location = New System.Drawing.Point(344, 61)
        Me.PicNoPpt.Name = "PicNoPpt"
        Me.PicNoPpt.Size = New System.Drawing.Size(35, 35)
        Me.PicNoPpt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicNoPpt.TabIndex = 12
        Me.PicNoPpt.TabStop = False
        Me.PicNoPpt.Visible = False
        '
        'PicNoWord
        '
        Me.PicNoWord.Image = CType(resources.GetObject("PicNoWord.Image"), System.Drawing.Image)
        Me.PicNoWord.Location = New System.Drawing.Point(344, 99)
        Me.PicNoWord.Name = "PicNoWord"
        Me.PicNoWord.Size = New System.Drawing.Size(35, 35)
        Me.PicNoWord.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicNoWord.TabIndex = 13
        Me.PicNoWord.TabStop = False
        Me.PicNoWord.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(124, 4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(87, 38)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 14
        Me.PictureBox2.TabStop = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(3, 226)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(125, 12)
        Me.LinkLabel1.TabIndex = 15
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.officekit.example"
        '
        'FormStart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(404, 258)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PicNoWord)
        Me.Controls.Add(Me.PicNoPpt)
        Me.Controls.Add(Me.txtStartInfo)
        Me.Controls.Add(Me.btnContinue)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.lblWordTitle)
        Me.Controls.Add(Me.lblPptTitle)
        Me.Controls.Add(Me.lblWordInfo)
        Me.Controls.Add(Me.lblPptInfo)
        Me.Controls.Add(Me.PicWordIcon)
        Me.Controls.Add(Me.PicPptIcon)
        Me.Controls.Add(Me.lblStartInfo)
        Me.Controls.Add(Me.PictureBox1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormStart"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PowerPoint - Word Templates"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPptIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicWordIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicNoPpt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicNoWord, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblStartInfo As System.Windows.Forms.Label
    Friend WithEvents PicPptIcon As System.Windows.Forms.PictureBox
    Friend WithEvents PicWordIcon As System.Windows.Forms.PictureBox
    Friend WithEvents lblPptInfo As System.Windows.Forms.Label
    Friend WithEvents lblWordInfo As System.Windows.Forms.Label
    Friend WithEvents lblPptTitle As System.Windows.Forms.Label
    Friend WithEvents lblWordTitle As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnContinue As System.Windows.Forms.Button
    Friend WithEvents txtStartInfo As System.Windows.Forms.TextBox
    Friend WithEvents PicNoPpt As System.Windows.Forms.PictureBox
    Friend WithEvents PicNoWord As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
End Class
