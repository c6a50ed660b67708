<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class user_erja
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_karbar_id = New System.Windows.Forms.Label
        Me.lbl_karbar_name = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Label2 = New System.Windows.Forms.Label
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(638, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "کاربر:"
        '
        'lbl_karbar_id
        '
        Me.lbl_karbar_id.Location = New System.Drawing.Point(600, 21)
        Me.lbl_karbar_id.Name = "lbl_karbar_id"
        Me.lbl_karbar_id.Size = New System.Drawing.Size(39, 24)
        Me.lbl_karbar_id.TabIndex = 1
        Me.lbl_karbar_id.Text = "0"
        '
        'lbl_karbar_name
        '
        Me.lbl_karbar_name.Location = New System.Drawing.Point(4, 21)
        Me.lbl_karbar_name.Name = "lbl_karbar_name"
        Me.lbl_karbar_name.Size = New System.Drawing.Size(580, 24)
        Me.lbl_karbar_name.TabIndex = 2
        Me.lbl_karbar_name.Text = "0"
        '
        'Button1
        '
        Me.Button1.BackgroundImage = My.Resources.Resources.btn_1
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(509, 56)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(165, 36)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "افزودن ارجاعات مجاز"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.GridColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.DataGridView1.Location = New System.Drawing.Point(3, 125)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(684, 296)
        Me.DataGridView1.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("IRANSans", 8.0!)
        Me.Label2.Location = New System.Drawing.Point(214, 103)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(470, 18)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "لسیت ارجاعات مجاز کاربر(به منظور حذف یک مورد ، کافیست بر روی آن کلیک مض" & _
            "اعف نمایید)"
        '
        'user_erja
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(689, 423)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lbl_karbar_name)
        Me.Controls.Add(Me.lbl_karbar_id)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximumSize = New System.Drawing.Size(705, 462)
        Me.MinimumSize = New System.Drawing.Size(705, 462)
        Me.Name = "user_erja"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ارجاعات مجاز کاربر"
        Me.TopMost = True
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_karbar_id As System.Windows.Forms.Label
    Friend WithEvents lbl_karbar_name As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
