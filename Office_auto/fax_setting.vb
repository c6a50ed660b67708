Imports System.Data.SqlClient
Public Class fax_setting
    ''' <summary>
    ''' load_data and Button1_Click share this one connection. Each resets its string through
    ''' connect, which SqlConnection allows only while closed, so every path closes it before
    ''' returning.
    ''' </summary>
    Dim con As New SqlConnection
    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub
    ''' <summary>
    ''' Fills the fields from the one row of tbl_fax_setting by position, in the order FAX.vb reads
    ''' them: 1 fax number, 2 phone, 3 phone2, 4 cover page, 5 kind, 6 fax server, 7 address.
    ''' ToString turns the NULLs of the seed row into empty fields.
    ''' </summary>
    Public Sub load_data()
        Try
            Dim cmd As New SqlCommand
            Dim ds As New DataSet
            Dim adp As New SqlDataAdapter

            connect()
            ds.Clear()
            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT * From tbl_fax_setting"
            cmd.Connection = con
            adp.SelectCommand = cmd
            adp.SelectCommand.Connection = con

            con.Open()
            ' Fill opens a closed connection and closes it again afterwards. Here the connection
            ' is already open, so Fill leaves it open for the Close below.
            adp.Fill(ds, "tbl_fax_setting")
            con.Close()
            ' Column 0 is skipped. If the table has no row, Rows(0) throws, the handler shows the
            ' error, and the boxes keep whatever they held before.
            txt_sh_fax_sherkat.Text = ds.Tables(0).Rows(0).Item(1).ToString
            txt_phone.Text = ds.Tables(0).Rows(0).Item(2).ToString
            txt_phone2.Text = ds.Tables(0).Rows(0).Item(3).ToString
            txt_kaver.Text = ds.Tables(0).Rows(0).Item(4).ToString
            txt_noe.Text = ds.Tables(0).Rows(0).Item(5).ToString
            txt_ip_fax_server.Text = ds.Tables(0).Rows(0).Item(6).ToString
            txt_address.Text = ds.Tables(0).Rows(0).Item(7).ToString
        Catch ex As Exception
            con.Close()
            MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
        End Try
    End Sub

    Private Sub fax_setting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = main.Icon
        Call load_data()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Dim cmd As New SqlCommand
            ' The table holds one row, so there is no WHERE.
            cmd.CommandText = "update tbl_fax_setting set sh_fax_sherkat=@sh_fax_sherkat, phone=@phone, phone2=@phone2, kaver=@kaver, noe=@noe, ip_fax_server=@ip_fax_server, address=@address"
            cmd.Parameters.Clear()
            ' Empty boxes are saved as empty strings, not NULL, and load_data reads them back as
            ' empty fields.
            cmd.Parameters.AddWithValue("@sh_fax_sherkat", txt_sh_fax_sherkat.Text)
            cmd.Parameters.AddWithValue("@phone", txt_phone.Text)
            cmd.Parameters.AddWithValue("@phone2", txt_phone2.Text)
            cmd.Parameters.AddWithValue("@kaver", txt_kaver.Text)
            cmd.Parameters.AddWithValue("@noe", txt_noe.Text)
            cmd.Parameters.AddWithValue("@ip_fax_server", txt_ip_fax_server.Text)
            cmd.Parameters.AddWithValue("@address", txt_address.Text)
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
