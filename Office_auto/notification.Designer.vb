<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class notification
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
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.btn_color = New System.Windows.Forms.Button()
        Me.btn_font = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.btn_right = New System.Windows.Forms.Button()
        Me.btn_center = New System.Windows.Forms.Button()
        Me.btn_left = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'FontDialog1
        '
        Me.FontDialog1.Color = System.Drawing.SystemColors.ControlText
        '
        'btn_color
        '
        Me.btn_color.Location = New System.Drawing.Point(82, 8)
        Me.btn_color.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn_color.Name = "btn_color"
        Me.btn_color.Size = New System.Drawing.Size(71, 28)
        Me.btn_color.TabIndex = 0
        Me.btn_color.TabStop = False
        Me.btn_color.Text = "تغییر رنگ"
        Me.btn_color.UseVisualStyleBackColor = True
        Me.btn_color.Visible = False
        '
        'btn_font
        '
        Me.btn_font.Location = New System.Drawing.Point(12, 8)
        Me.btn_font.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn_font.Name = "btn_font"
        Me.btn_font.Size = New System.Drawing.Size(69, 28)
        Me.btn_font.TabIndex = 1
        Me.btn_font.TabStop = False
        Me.btn_font.Text = "تغییر قلم"
        Me.btn_font.UseVisualStyleBackColor = True
        Me.btn_font.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(145, 451)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(139, 22)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Text = "تابلو اعلانات فعال باشد"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(5, 43)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(991, 400)
        Me.RichTextBox1.TabIndex = 3
        Me.RichTextBox1.Text = ""
        '
        'btn_right
        '
        Me.btn_right.BackgroundImage = My.Resources.Resources.right
        Me.btn_right.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_right.Location = New System.Drawing.Point(220, 8)
        Me.btn_right.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn_right.Name = "btn_right"
        Me.btn_right.Size = New System.Drawing.Size(30, 28)
        Me.btn_right.TabIndex = 6
        Me.btn_right.TabStop = False
        Me.btn_right.UseVisualStyleBackColor = True
        Me.btn_right.Visible = False
        '
        'btn_center
        '
        Me.btn_center.BackgroundImage = My.Resources.Resources.center
        Me.btn_center.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_center.Location = New System.Drawing.Point(188, 8)
        Me.btn_center.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn_center.Name = "btn_center"
        Me.btn_center.Size = New System.Drawing.Size(30, 28)
        Me.btn_center.TabIndex = 5
        Me.btn_center.TabStop = False
        Me.btn_center.UseVisualStyleBackColor = True
        Me.btn_center.Visible = False
        '
        'btn_left
        '
        Me.btn_left.BackgroundImage = My.Resources.Resources.left
        Me.btn_left.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_left.Location = New System.Drawing.Point(156, 8)
        Me.btn_left.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn_left.Name = "btn_left"
        Me.btn_left.Size = New System.Drawing.Size(30, 28)
        Me.btn_left.TabIndex = 4
        Me.btn_left.TabStop = False
        Me.btn_left.UseVisualStyleBackColor = True
        Me.btn_left.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(6, 446)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(133, 31)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "ذخیره و انتشار"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'notification
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1001, 482)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btn_right)
        Me.Controls.Add(Me.btn_center)
        Me.Controls.Add(Me.btn_left)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.btn_font)
        Me.Controls.Add(Me.btn_color)
        Me.Font = New System.Drawing.Font("IRANSans", 8.0!)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "notification"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تابلوی اعلانات"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout

End Sub
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents btn_color As System.Windows.Forms.Button
    Friend WithEvents btn_font As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents btn_left As System.Windows.Forms.Button
    Friend WithEvents btn_center As System.Windows.Forms.Button
    Friend WithEvents btn_right As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
