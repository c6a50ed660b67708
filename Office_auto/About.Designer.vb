<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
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
        Me.lbl_product = New System.Windows.Forms.Label()
        Me.lbl_version = New System.Windows.Forms.Label()
        Me.lbl_copyright = New System.Windows.Forms.Label()
        Me.lbl_company = New System.Windows.Forms.Label()
        Me.txt_description = New System.Windows.Forms.TextBox()
        Me.OKButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_product
        '
        Me.lbl_product.Location = New System.Drawing.Point(12, 12)
        Me.lbl_product.Name = "lbl_product"
        Me.lbl_product.Size = New System.Drawing.Size(360, 22)
        Me.lbl_product.TabIndex = 0
        '
        'lbl_version
        '
        Me.lbl_version.Location = New System.Drawing.Point(12, 40)
        Me.lbl_version.Name = "lbl_version"
        Me.lbl_version.Size = New System.Drawing.Size(360, 22)
        Me.lbl_version.TabIndex = 1
        '
        'lbl_copyright
        '
        Me.lbl_copyright.Location = New System.Drawing.Point(12, 68)
        Me.lbl_copyright.Name = "lbl_copyright"
        Me.lbl_copyright.Size = New System.Drawing.Size(360, 22)
        Me.lbl_copyright.TabIndex = 2
        '
        'lbl_company
        '
        Me.lbl_company.Location = New System.Drawing.Point(12, 96)
        Me.lbl_company.Name = "lbl_company"
        Me.lbl_company.Size = New System.Drawing.Size(360, 22)
        Me.lbl_company.TabIndex = 3
        '
        'txt_description
        '
        Me.txt_description.Location = New System.Drawing.Point(12, 126)
        Me.txt_description.Multiline = True
        Me.txt_description.Name = "txt_description"
        Me.txt_description.ReadOnly = True
        Me.txt_description.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_description.Size = New System.Drawing.Size(360, 80)
        Me.txt_description.TabIndex = 4
        Me.txt_description.TabStop = False
        '
        'OKButton
        '
        Me.OKButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OKButton.Location = New System.Drawing.Point(12, 216)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(90, 30)
        Me.OKButton.TabIndex = 5
        Me.OKButton.Text = "تایید"
        Me.OKButton.UseVisualStyleBackColor = True
        '
        'About
        '
        Me.AcceptButton = Me.OKButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.OKButton
        Me.ClientSize = New System.Drawing.Size(384, 258)
        Me.Controls.Add(Me.OKButton)
        Me.Controls.Add(Me.txt_description)
        Me.Controls.Add(Me.lbl_company)
        Me.Controls.Add(Me.lbl_copyright)
        Me.Controls.Add(Me.lbl_version)
        Me.Controls.Add(Me.lbl_product)
        Me.Font = New System.Drawing.Font("IRANSans", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "About"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "درباره"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_product As System.Windows.Forms.Label
    Friend WithEvents lbl_version As System.Windows.Forms.Label
    Friend WithEvents lbl_copyright As System.Windows.Forms.Label
    Friend WithEvents lbl_company As System.Windows.Forms.Label
    Friend WithEvents txt_description As System.Windows.Forms.TextBox
    Friend WithEvents OKButton As System.Windows.Forms.Button
End Class
