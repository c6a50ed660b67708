' A settings form that reads the stored base settings from SQL Server, shows them in bound text
' boxes and writes them back on save, while the other buttons open further settings forms. Both
' load_data and Button1_Click call connect on the shared con field, open it for one command and
' close it again in Finally. On load, binding happens first and the numeric box is then set from
' main.lbl_file_size.
Imports System.Data.SqlClient

Public Class base_data

    Private con As New SqlConnection

    ''' <summary>
    ''' Only assigns the connection string, so it must run while con is closed; setting it on an
    ''' open connection throws.
    ''' </summary>
    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles txt_f_sh_name.TextChanged
        ' Mid takes two characters from position 3, so "AB" with a lbl_date text of "xy34z" gives
        ' "AB34_00001".
        Label2.Text = txt_f_sh_name.Text & Mid(main.lbl_date.Text, 3, 2) & "_00001"
    End Sub

    Private Sub base_data_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
        load_data()
        ' The label text is converted implicitly; non-numeric text or a value outside the box's
        ' range throws here.
        NumericUpDown1.Value = main.lbl_file_size.Text
    End Sub

    ''' <summary>
    ''' Reads tbl_base_data and binds both text boxes to its current row. Any error is shown
    ''' in a message.
    ''' </summary>
    Private Sub load_data()
        Try
            Dim datst As New DataSet, com As New SqlCommand, adp As New SqlDataAdapter
            connect()
            datst.Clear()
            com.Parameters.Clear()
            com.CommandText = "SELECT * From tbl_base_data"
            com.Parameters.Clear()
            com.Connection = con
            adp.SelectCommand = com
            adp.SelectCommand.Connection = con
            con.Open()
            adp.Fill(datst, "tbl_base_data")
            con.Close()
            BindingSource1.DataSource = datst
            BindingSource1.DataMember = "tbl_base_data"
            ' Clearing first matters because a second binding to the same "text" property would
            ' throw when load_data runs again.
            txt_f_sh_name.DataBindings.Clear()
            txt_name.DataBindings.Clear()
            txt_f_sh_name.DataBindings.Add("text", BindingSource1, "f_sh_name")
            txt_name.DataBindings.Add("text", BindingSource1, "name_sherkat")
        Catch ex As Exception
            MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
        Finally
            ' Ensures the connection is closed even when Fill throws; closing an already closed
            ' connection does nothing.
            con.Close()
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Dim f_sh_name As String = txt_f_sh_name.Text, name As String = txt_name.Text
            Dim datst As New DataSet, com As New SqlCommand, adp As New SqlDataAdapter
            ' With no WHERE clause, every row in tbl_base_data receives these values.
            com.CommandText = "update tbl_base_data set f_sh_name=@f_sh_name, name_sherkat=@name_sherkat, file_size=@file_size"
            com.Parameters.Clear()
            com.Parameters.Add("@f_sh_name", SqlDbType.NVarChar).Value = f_sh_name.ToString
            com.Parameters.Add("@name_sherkat", SqlDbType.NVarChar).Value = name.ToString
            ' The decimal value is stored as text, for example "20".
            com.Parameters.Add("@file_size", SqlDbType.NVarChar).Value = NumericUpDown1.Value.ToString
            connect()
            com.Connection = con
            con.Open()
            com.ExecuteNonQuery()
            con.Close()
            MessageBox.Show(msg_str.edit_msg, msg_str.title_msg_info)
        Catch ex As Exception
            MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
        Finally
            con.Close()
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        girandegan.Show()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        user_group.Show()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Dropping TopMost lets add_olgoo appear in front of this form.
        Me.TopMost = False
        add_olgoo.Show()
        add_olgoo.Focus()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        fax_setting.Show()
        fax_setting.Focus()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        notification.Show()
        notification.Focus()
        ' Shows the notification form's editing controls before this form closes.
        notification.CheckBox1.Visible = True
        notification.Button1.Visible = True
        notification.btn_color.Visible = True
        notification.btn_font.Visible = True
        notification.btn_right.Visible = True
        notification.btn_left.Visible = True
        notification.btn_center.Visible = True
        Me.Close()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        add_erja_matn.Show()
        add_erja_matn.Focus()
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        mail_setting.Show()
        mail_setting.Focus()
    End Sub
End Class
