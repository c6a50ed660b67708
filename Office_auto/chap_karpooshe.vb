Imports System.Data.SqlClient
Public Class chap_karpooshe

    ''' <summary>
    ''' Only sets the connection string on the shared con field and does not open it, so callers
    ''' must run it before con.Open.
    ''' </summary>
    Private Sub connect() ' اتصال به پایگاه دادده
        con.ConnectionString = con_str
    End Sub

    Dim con As New SqlConnection
    Private Sub chap_karpooshe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon '   آیکون مربوط به برنامه اصلی را در برنامه ها قرار می دهد
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter
            ' The user ID is the text from the login form's user box, sent as the tbl_karbar_id
            ' parameter.
            Dim user_id_ As String = login.txt_user.Text
            connect() 'آماده کردن شی اتصال به بانک

            ds.Clear()
            cmd.Parameters.Clear()


            ' Keeps at most the 400 rows with the highest id for this user, further narrowed by
            ' the condition text in main's lbl_con_str label, which is wrapped in parentheses so
            ' it joins the user test as a single AND term.
            cmd.CommandText = "SELECT TOP 400 * From View_karpooshe where tbl_karbar_id=@tbl_karbar_id AND (" + main.lbl_con_str.Text + ") order by id desc"
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@tbl_karbar_id", SqlDbType.NVarChar).Value = user_id_.ToString()
            cmd.Connection = con
            da.SelectCommand = cmd
            da.SelectCommand.Connection = con

            con.Open()
            da.Fill(ds, "View_karpooshe")
            con.Close()
            ' DataMember must match the table name given to Fill, or the report gets no rows.
            View_karpoosheBindingSource.DataSource = ds
            View_karpoosheBindingSource.DataMember = "View_karpooshe"

        Catch ex As Exception
            ' On failure the report below is still set up, bound to whatever the binding source
            ' already held.
            con.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical)

        End Try
        MySettingsBindingSource.DataSource = My.Settings
        Me.WindowState = FormWindowState.Maximized
        Me.ReportViewer1.LocalReport.DisplayName = Me.Text
        Me.ReportViewer1.RefreshReport()
        Me.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        Me.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.FullPage
    End Sub
End Class
