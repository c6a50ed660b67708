Imports System.Data.SqlClient
''' <summary>
''' Shows a full-page, print-layout report of users by loading ID, name, family, semat and pass from
''' tbl_users into tbl_usersBindingSource when the form loads, then refreshing ReportViewer1. The
''' query runs once, with no Try block, so a database error escapes the Load handler.
''' </summary>
Public Class users_print
    Dim con As New SqlConnection
    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub
    Private Sub users_print_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon

        Dim data As New DataSet
        Dim cmd As New SqlCommand
        Dim adptr As New SqlDataAdapter
        connect()
        data.Clear()
        cmd.CommandText = "SELECT   ID, name, family, semat, pass from tbl_users"
        cmd.Parameters.Clear()
        cmd.Connection = con
        adptr.SelectCommand = cmd
        adptr.SelectCommand.Connection = con
        con.Open()
        adptr.Fill(data, "tbl_users")
        con.Close()
        tbl_usersBindingSource.DataSource = data
        tbl_usersBindingSource.DataMember = "tbl_users"
        Me.WindowState = FormWindowState.Maximized
        ' The report's display name follows the form caption.
        Me.ReportViewer1.LocalReport.DisplayName = Me.Text
        Me.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        Me.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.FullPage
        Me.ReportViewer1.RefreshReport()
    End Sub
End Class
