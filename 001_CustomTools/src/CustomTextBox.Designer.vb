<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomTextBox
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CustomTextBox))
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.CustomPictureButton1 = New CustomTools.CustomPictureButton()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(15, 7)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(312, 19)
        Me.TextBox1.TabIndex = 0
        '
        'CustomPictureButton1
        '
        Me.CustomPictureButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CustomPictureButton1.Clicked = CType(resources.GetObject("CustomPictureButton1.Clicked"), System.Drawing.Image)
        Me.CustomPictureButton1.Hover = CType(resources.GetObject("CustomPictureButton1.Hover"), System.Drawing.Image)
        Me.CustomPictureButton1.Location = New System.Drawing.Point(333, 9)
        Me.CustomPictureButton1.Name = "CustomPictureButton1"
        Me.CustomPictureButton1.Normal = CType(resources.GetObject("CustomPictureButton1.Normal"), System.Drawing.Image)
        Me.CustomPictureButton1.Size = New System.Drawing.Size(14, 14)
        Me.CustomPictureButton1.TabIndex = 1
        Me.CustomPictureButton1.Visible = False
        '
        'CustomTextBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.CustomPictureButton1)
        Me.Controls.Add(Me.TextBox1)
        Me.DoubleBuffered = True
        Me.MaximumSize = New System.Drawing.Size(10000, 32)
        Me.MinimumSize = New System.Drawing.Size(128, 32)
        Me.Name = "CustomTextBox"
        Me.Size = New System.Drawing.Size(360, 32)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents CustomPictureButton1 As CustomTools.CustomPictureButton

End Class
