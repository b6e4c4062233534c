<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class isSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(isSettings))
        Me.MCP = New System.Windows.Forms.Panel()
        Me.CustomButton3 = New CustomTools.CustomButton()
        Me.CustomButton2 = New CustomTools.CustomButton()
        Me.CustomButton1 = New CustomTools.CustomButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.FBRSB = New System.Windows.Forms.PictureBox()
        Me.SDW = New System.Windows.Forms.PictureBox()
        Me.MBCS = New System.Windows.Forms.Panel()
        Me.FormTitle = New System.Windows.Forms.Label()
        Me.FBLS = New System.Windows.Forms.Panel()
        Me.CBS = New System.Windows.Forms.PictureBox()
        Me.Fscbtnc1 = New InSight_for_Windows_.FSCBTNC()
        Me.FBRS = New System.Windows.Forms.Panel()
        Me.FIcon = New System.Windows.Forms.PictureBox()
        Me.SPRS = New System.Windows.Forms.PictureBox()
        Me.MCTB = New System.Windows.Forms.Panel()
        Me.Min1 = New InSight_for_Windows_.MIN()
        Me.Cls1 = New InSight_for_Windows_.CLS()
        Me.MCP.SuspendLayout()
        CType(Me.FBRSB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SDW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MBCS.SuspendLayout()
        Me.FBLS.SuspendLayout()
        CType(Me.CBS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fscbtnc1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FBRS.SuspendLayout()
        CType(Me.FIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPRS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MCTB.SuspendLayout()
        Me.SuspendLayout()
        '
        'MCP
        '
        Me.MCP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.MCP.BackColor = System.Drawing.Color.Transparent
        Me.MCP.BackgroundImage = CType(resources.GetObject("MCP.BackgroundImage"), System.Drawing.Image)
        Me.MCP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.MCP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MCP.Controls.Add(Me.CustomButton3)
        Me.MCP.Controls.Add(Me.CustomButton2)
        Me.MCP.Controls.Add(Me.CustomButton1)
        Me.MCP.Controls.Add(Me.Label1)
        Me.MCP.Controls.Add(Me.ComboBox1)
        Me.MCP.Controls.Add(Me.FBRSB)
        Me.MCP.Controls.Add(Me.SDW)
        Me.MCP.Location = New System.Drawing.Point(80, 21)
        Me.MCP.Name = "MCP"
        Me.MCP.Size = New System.Drawing.Size(233, 99)
        Me.MCP.TabIndex = 3
        '
        'CustomButton3
        '
        Me.CustomButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CustomButton3.BackColor = System.Drawing.Color.Silver
        Me.CustomButton3.BorderColor = System.Drawing.Color.Gray
        Me.CustomButton3.ClickedColor = System.Drawing.Color.Gray
        Me.CustomButton3.ForeColor = System.Drawing.Color.Black
        Me.CustomButton3.IsGlossy = True
        Me.CustomButton3.Location = New System.Drawing.Point(119, 65)
        Me.CustomButton3.Name = "CustomButton3"
        Me.CustomButton3.NormalColor = System.Drawing.Color.Silver
        Me.CustomButton3.OverColor = System.Drawing.Color.White
        Me.CustomButton3.Size = New System.Drawing.Size(42, 22)
        Me.CustomButton3.TabIndex = 6
        Me.CustomButton3.Text = "Apply"
        '
        'CustomButton2
        '
        Me.CustomButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CustomButton2.BackColor = System.Drawing.Color.Silver
        Me.CustomButton2.BorderColor = System.Drawing.Color.Gray
        Me.CustomButton2.ClickedColor = System.Drawing.Color.Gray
        Me.CustomButton2.ForeColor = System.Drawing.Color.Black
        Me.CustomButton2.IsGlossy = True
        Me.CustomButton2.Location = New System.Drawing.Point(167, 65)
        Me.CustomButton2.Name = "CustomButton2"
        Me.CustomButton2.NormalColor = System.Drawing.Color.Silver
        Me.CustomButton2.OverColor = System.Drawing.Color.White
        Me.CustomButton2.Size = New System.Drawing.Size(42, 22)
        Me.CustomButton2.TabIndex = 5
        Me.CustomButton2.Text = "Close"
        '
        'CustomButton1
        '
        Me.CustomButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CustomButton1.BackColor = System.Drawing.Color.Silver
        Me.CustomButton1.BorderColor = System.Drawing.Color.Gray
        Me.CustomButton1.ClickedColor = System.Drawing.Color.Gray
        Me.CustomButton1.ForeColor = System.Drawing.Color.Black
        Me.CustomButton1.IsGlossy = True
        Me.CustomButton1.Location = New System.Drawing.Point(4, 65)
        Me.CustomButton1.Name = "CustomButton1"
        Me.CustomButton1.NormalColor = System.Drawing.Color.Silver
        Me.CustomButton1.OverColor = System.Drawing.Color.White
        Me.CustomButton1.Size = New System.Drawing.Size(42, 22)
        Me.CustomButton1.TabIndex = 4
        Me.CustomButton1.Text = "About"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(3, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Theme:"
        '
        'ComboBox1
        '
        Me.ComboBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Default", "Red", "Blue", "Green", "More themes will be available in the full version."})
        Me.ComboBox1.Location = New System.Drawing.Point(3, 32)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(225, 21)
        Me.ComboBox1.TabIndex = 2
        Me.ComboBox1.Text = "Default"
        '
        'FBRSB
        '
        Me.FBRSB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FBRSB.BackgroundImage = My.Resources.FDRR
        Me.FBRSB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FBRSB.Cursor = System.Windows.Forms.Cursors.SizeNWSE
        Me.FBRSB.Enabled = False
        Me.FBRSB.Location = New System.Drawing.Point(215, 81)
        Me.FBRSB.Name = "FBRSB"
        Me.FBRSB.Size = New System.Drawing.Size(16, 16)
        Me.FBRSB.TabIndex = 1
        Me.FBRSB.TabStop = False
        Me.FBRSB.Visible = False
        '
        'SDW
        '
        Me.SDW.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SDW.BackgroundImage = CType(resources.GetObject("SDW.BackgroundImage"), System.Drawing.Image)
        Me.SDW.Location = New System.Drawing.Point(0, 0)
        Me.SDW.Name = "SDW"
        Me.SDW.Size = New System.Drawing.Size(232, 24)
        Me.SDW.TabIndex = 0
        Me.SDW.TabStop = False
        Me.SDW.Visible = False
        '
        'MBCS
        '
        Me.MBCS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MBCS.BackColor = System.Drawing.Color.Transparent
        Me.MBCS.BackgroundImage = CType(resources.GetObject("MBCS.BackgroundImage"), System.Drawing.Image)
        Me.MBCS.Controls.Add(Me.FormTitle)
        Me.MBCS.Location = New System.Drawing.Point(135, 0)
        Me.MBCS.Name = "MBCS"
        Me.MBCS.Size = New System.Drawing.Size(127, 21)
        Me.MBCS.TabIndex = 1
        '
        'FormTitle
        '
        Me.FormTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.FormTitle.Location = New System.Drawing.Point(6, 5)
        Me.FormTitle.Name = "FormTitle"
        Me.FormTitle.Size = New System.Drawing.Size(115, 12)
        Me.FormTitle.TabIndex = 0
        Me.FormTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FBLS
        '
        Me.FBLS.BackColor = System.Drawing.Color.Transparent
        Me.FBLS.BackgroundImage = CType(resources.GetObject("FBLS.BackgroundImage"), System.Drawing.Image)
        Me.FBLS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FBLS.Controls.Add(Me.CBS)
        Me.FBLS.Controls.Add(Me.Fscbtnc1)
        Me.FBLS.Location = New System.Drawing.Point(80, 0)
        Me.FBLS.Name = "FBLS"
        Me.FBLS.Size = New System.Drawing.Size(55, 21)
        Me.FBLS.TabIndex = 1
        '
        'CBS
        '
        Me.CBS.BackgroundImage = My.Resources.Grip
        Me.CBS.Location = New System.Drawing.Point(5, -2)
        Me.CBS.Name = "CBS"
        Me.CBS.Size = New System.Drawing.Size(24, 24)
        Me.CBS.TabIndex = 1
        Me.CBS.TabStop = False
        '
        'Fscbtnc1
        '
        Me.Fscbtnc1.BackColor = System.Drawing.Color.Transparent
        Me.Fscbtnc1.BackgroundImage = CType(resources.GetObject("Fscbtnc1.BackgroundImage"), System.Drawing.Image)
        Me.Fscbtnc1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Fscbtnc1.Enabled = False
        Me.Fscbtnc1.IsFullscreen = False
        Me.Fscbtnc1.Location = New System.Drawing.Point(33, 3)
        Me.Fscbtnc1.Name = "Fscbtnc1"
        Me.Fscbtnc1.Size = New System.Drawing.Size(16, 16)
        Me.Fscbtnc1.TabIndex = 2
        Me.Fscbtnc1.TabStop = False
        '
        'FBRS
        '
        Me.FBRS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FBRS.BackColor = System.Drawing.Color.Transparent
        Me.FBRS.BackgroundImage = CType(resources.GetObject("FBRS.BackgroundImage"), System.Drawing.Image)
        Me.FBRS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FBRS.Controls.Add(Me.FIcon)
        Me.FBRS.Controls.Add(Me.SPRS)
        Me.FBRS.Location = New System.Drawing.Point(262, 0)
        Me.FBRS.Name = "FBRS"
        Me.FBRS.Size = New System.Drawing.Size(51, 21)
        Me.FBRS.TabIndex = 4
        '
        'FIcon
        '
        Me.FIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FIcon.Location = New System.Drawing.Point(16, 2)
        Me.FIcon.Name = "FIcon"
        Me.FIcon.Size = New System.Drawing.Size(16, 16)
        Me.FIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.FIcon.TabIndex = 1
        Me.FIcon.TabStop = False
        '
        'SPRS
        '
        Me.SPRS.BackgroundImage = CType(resources.GetObject("SPRS.BackgroundImage"), System.Drawing.Image)
        Me.SPRS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SPRS.Location = New System.Drawing.Point(0, 2)
        Me.SPRS.Name = "SPRS"
        Me.SPRS.Size = New System.Drawing.Size(32, 17)
        Me.SPRS.TabIndex = 1
        Me.SPRS.TabStop = False
        '
        'MCTB
        '
        Me.MCTB.BackColor = System.Drawing.Color.Transparent
        Me.MCTB.BackgroundImage = CType(resources.GetObject("MCTB.BackgroundImage"), System.Drawing.Image)
        Me.MCTB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MCTB.Controls.Add(Me.Min1)
        Me.MCTB.Controls.Add(Me.Cls1)
        Me.MCTB.Location = New System.Drawing.Point(80, 0)
        Me.MCTB.Name = "MCTB"
        Me.MCTB.Size = New System.Drawing.Size(80, 21)
        Me.MCTB.TabIndex = 5
        Me.MCTB.Visible = False
        '
        'Min1
        '
        Me.Min1.BackColor = System.Drawing.Color.Transparent
        Me.Min1.BackgroundImage = CType(resources.GetObject("Min1.BackgroundImage"), System.Drawing.Image)
        Me.Min1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Min1.BLabel = ""
        Me.Min1.FlatAppearance.BorderSize = 0
        Me.Min1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Min1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Min1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Min1.ForeColor = System.Drawing.Color.White
        Me.Min1.Location = New System.Drawing.Point(40, -2)
        Me.Min1.Name = "Min1"
        Me.Min1.Size = New System.Drawing.Size(24, 24)
        Me.Min1.TabIndex = 1
        Me.Min1.UseVisualStyleBackColor = False
        '
        'Cls1
        '
        Me.Cls1.BackColor = System.Drawing.Color.Transparent
        Me.Cls1.BackgroundImage = CType(resources.GetObject("Cls1.BackgroundImage"), System.Drawing.Image)
        Me.Cls1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Cls1.BLabel = ""
        Me.Cls1.FlatAppearance.BorderSize = 0
        Me.Cls1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Cls1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Cls1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cls1.ForeColor = System.Drawing.Color.White
        Me.Cls1.Location = New System.Drawing.Point(10, -1)
        Me.Cls1.Name = "Cls1"
        Me.Cls1.Size = New System.Drawing.Size(24, 24)
        Me.Cls1.TabIndex = 0
        Me.Cls1.UseVisualStyleBackColor = False
        '
        'isSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Honeydew
        Me.ClientSize = New System.Drawing.Size(313, 120)
        Me.Controls.Add(Me.MCP)
        Me.Controls.Add(Me.MBCS)
        Me.Controls.Add(Me.FBLS)
        Me.Controls.Add(Me.FBRS)
        Me.Controls.Add(Me.MCTB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(186, 21)
        Me.Name = "isSettings"
        Me.Text = "Settings"
        Me.TransparencyKey = System.Drawing.Color.Honeydew
        Me.MCP.ResumeLayout(False)
        Me.MCP.PerformLayout()
        CType(Me.FBRSB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SDW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MBCS.ResumeLayout(False)
        Me.FBLS.ResumeLayout(False)
        CType(Me.CBS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fscbtnc1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FBRS.ResumeLayout(False)
        CType(Me.FIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPRS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MCTB.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MBCS As System.Windows.Forms.Panel
    Friend WithEvents MCP As System.Windows.Forms.Panel
    Friend WithEvents SDW As System.Windows.Forms.PictureBox
    Friend WithEvents FBLS As System.Windows.Forms.Panel
    Friend WithEvents FBRS As System.Windows.Forms.Panel
    Friend WithEvents SPRS As System.Windows.Forms.PictureBox
    Friend WithEvents FormTitle As System.Windows.Forms.Label
    Friend WithEvents FIcon As System.Windows.Forms.PictureBox
    Friend WithEvents MCTB As System.Windows.Forms.Panel
    Friend WithEvents Cls1 As InSight_for_Windows_.CLS
    Friend WithEvents Min1 As InSight_for_Windows_.MIN
    Friend WithEvents CBS As System.Windows.Forms.PictureBox
    Friend WithEvents FBRSB As System.Windows.Forms.PictureBox
    Friend WithEvents Fscbtnc1 As InSight_for_Windows_.FSCBTNC
    Friend WithEvents CustomButton3 As CustomTools.CustomButton
    Friend WithEvents CustomButton2 As CustomTools.CustomButton
    Friend WithEvents CustomButton1 As CustomTools.CustomButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
End Class
