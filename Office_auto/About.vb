Public Class About

    Private Sub About_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "درباره " & My.Application.Info.Title
        lbl_product.Text = My.Application.Info.ProductName
        ' The program's version is kept in login's lbl_up (update_soft compares it with tbl_update).
        lbl_version.Text = "نسخه " & login.lbl_up.Text
        lbl_copyright.Text = My.Application.Info.Copyright
        lbl_company.Text = My.Application.Info.CompanyName
        txt_description.Text = My.Application.Info.Description
    End Sub
End Class
