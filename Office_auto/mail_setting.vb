' A form that loads mail settings (address, password, SMTP host, port) from tbl_mail_setting into
' text boxes when it opens, and saves edits back when Button1 is clicked. Loading and saving share
' the one form-level connection, and each calls connect() before Open so the connection string is
' set. Typing an address that contains yahoo.com or gmail.com fills in the SMTP host. On any
' error, the connection is closed and the error text is shown.
Imports System.Data.SqlClient
Public Class mail_setting
    Dim con As New SqlConnection
    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub
    Public Sub load_data()
        Try
            Dim cmd As New SqlCommand
            Dim ds As New DataSet
            Dim adp As New SqlDataAdapter

            connect()
            ds.Clear()
            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT * From tbl_mail_setting"
            cmd.Parameters.Clear()
            cmd.Connection = con
            adp.SelectCommand = cmd
            adp.SelectCommand.Connection = con

            con.Open()
            adp.Fill(ds, "tbl_mail_setting")
            con.Close()
            ' Columns are read by position. Index 0 is skipped, and indexes 1 to 4 feed mail,
            ' pass, smtp and port. An empty table makes Rows(0) throw, which lands in the Catch.
            txt_mail.Text = Convert.ToString(ds.Tables(0).Rows(0).Item(1))
            txt_pass.Text = Convert.ToString(ds.Tables(0).Rows(0).Item(2))
            txt_smtp.Text = Convert.ToString(ds.Tables(0).Rows(0).Item(3))
            txt_port.Text = Convert.ToString(ds.Tables(0).Rows(0).Item(4))
        Catch ex As Exception
            ' Closing here keeps the shared connection reusable on the next load or save.
            con.Close()
            MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
        End Try
    End Sub
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles txt_mail.TextChanged
        ' With * on both ends, Like matches anywhere in the text. The gmail test runs second, so
        ' it wins if both names appear.
        If txt_mail.Text Like "*yahoo.com*" Then
            txt_smtp.Text = "smtp.yahoo.com"
        End If
        If txt_mail.Text Like "*gmail.com*" Then
            txt_smtp.Text = "smtp.gmail.com"
        End If
    End Sub


    Private Sub mail_setting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = main.Icon
        Call load_data()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Dim cmd As New SqlCommand
            Dim ds As New DataSet
            Dim adp As New SqlDataAdapter
            ' There is no WHERE clause, so every row receives these values. The port is stored as
            ' text.
            cmd.CommandText = "update tbl_mail_setting set  mail=@mail, pass=@pass, smtp=@smtp, port=@port"
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@mail", SqlDbType.NVarChar).Value = txt_mail.Text
            cmd.Parameters.Add("@pass", SqlDbType.NVarChar).Value = txt_pass.Text
            cmd.Parameters.Add("@smtp", SqlDbType.NVarChar).Value = txt_smtp.Text
            cmd.Parameters.Add("@port", SqlDbType.NVarChar).Value = txt_port.Text
            connect()
            cmd.Connection = con
            con.Open()
            cmd.ExecuteNonQuery()
            con.Close()
            MessageBox.Show(msg_str.save_msg, msg_str.title_msg_info)

        Catch ex As Exception
            con.Close()
            MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)

        End Try
    End Sub
End Class
