Imports System.Data.SqlClient
''' <summary>
''' Maintains the tbl_erja_matn table of text entries through a grid and a text box. load_data
''' refills the grid from the table, and clicking a row copies its id into lbl_id and its text into
''' txt_name, switching the buttons from insert mode to edit and delete mode. Save inserts txt_name
''' as a new row, while edit and delete act on the id held in lbl_id. Each of these reloads the grid
''' and returns the buttons to insert mode. Every handler shares the one con field, so each calls
''' connect() before opening it and closes it again in Finally.
''' </summary>
Public Class add_erja_matn
    ''' <summary>
    ''' Shared by every handler; each one opens and closes it inside its own Try, so it is never
    ''' left open between clicks.
    ''' </summary>
    Dim con As New SqlConnection
    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub
    Sub load_data()
        Try
            Dim data As New DataSet
            Dim cmd As New SqlCommand
            Dim adptr As New SqlDataAdapter
            connect()
            data.Clear()
            cmd.Parameters.Clear()
            ' The column settings below assume the table's first two columns are the id and the
            ' text.
            cmd.CommandText = "SELECT * From tbl_erja_matn order by matn"
            cmd.Connection = con
            adptr.SelectCommand = cmd
            adptr.SelectCommand.Connection = con
            con.Open()
            adptr.Fill(data, "tbl_erja_matn")
            con.Close()
            DataGridView1.DataSource = data
            DataGridView1.DataMember = "tbl_erja_matn"
            With DataGridView1
                ' FillWeight is relative, so the text column gets five times the id column's width
                ' (350 against 70).
                .Columns(0).FillWeight = 70
                .Columns(1).FillWeight = 350
                .Columns(0).HeaderText = "شناسه"
                .Columns(1).HeaderText = "متن"
            End With
        Catch ex As Exception
            MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
        Finally
            con.Close()
        End Try
    End Sub
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            ' Cells 0 and 1 match the id and text columns laid out in load_data.
            Dim selectedrowindex1 As Integer = DataGridView1.CurrentRow.Index
            lbl_id.Text = (DataGridView1.Item(0, selectedrowindex1).Value)
            txt_name.Text = (DataGridView1.Item(1, selectedrowindex1).Value)
            btn_edit.Enabled = True
            btn_del.Enabled = True
            btn_save.Enabled = False
            ' The row with id 1 can be edited but never deleted; lbl_id.Text is compared as a
            ' number here.
            If lbl_id.Text = 1 Then
                btn_del.Enabled = False
            Else
                btn_del.Enabled = True
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub girandegan_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
        Call load_data()
    End Sub

    Private Sub Btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        If txt_name.Text = "" Then
            MessageBox.Show("لطفا اطلاعات را بصورت کامل وارد نمایید", msg_str.title_msg_buzz)
        Else
            Try
                Dim namevar As String = txt_name.Text
                Dim data As New DataSet
                Dim cmd As New SqlCommand
                Dim adptr As New SqlDataAdapter
                ' Only matn is supplied, so the id column must get its value from the table
                ' itself.
                cmd.CommandText = "INSERT into tbl_erja_matn (matn) values (@matn)"
                cmd.Parameters.Clear()
                cmd.Parameters.Add("@matn", SqlDbType.NVarChar).Value = namevar.ToString()
                connect()
                cmd.Connection = con
                con.Open()
                cmd.ExecuteNonQuery()
                con.Close()
                MessageBox.Show(msg_str.save_msg, msg_str.title_msg_info)
                ' Clearing txt_name afterwards means a repeated click hits the empty-text check
                ' instead of inserting the same text twice.
                Call load_data()
                txt_name.Text = ""

            Catch ex As Exception
                MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
            Finally
                con.Close()
            End Try
        End If
    End Sub

    Private Sub btn_edit_Click(sender As Object, e As EventArgs) Handles btn_edit.Click
        If txt_name.Text = "" Then
            MessageBox.Show("لطفا اطلاعات را بصورت کامل وارد نمایید", msg_str.title_msg_buzz)
        Else
            Try
                Dim namevar As String = txt_name.Text
                ' lbl_id holds the id from the last grid click, which is also what enables
                ' btn_edit.
                Dim idvar As String = lbl_id.Text
                Dim data As New DataSet
                Dim cmd As New SqlCommand
                Dim adptr As New SqlDataAdapter
                cmd.CommandText = "update tbl_erja_matn set matn=@matn where id=@id"
                cmd.Parameters.Clear()
                ' SqlCommand binds parameters by name, so their order here does not matter.
                cmd.Parameters.Add("@ID", SqlDbType.NVarChar).Value = idvar.ToString()
                cmd.Parameters.Add("@matn", SqlDbType.NVarChar).Value = namevar.ToString()
                connect()
                cmd.Connection = con
                con.Open()
                cmd.ExecuteNonQuery()
                con.Close()
                MessageBox.Show(msg_str.edit_msg, msg_str.title_msg_info)
                Call load_data()
                txt_name.Text = ""
                ' Back to insert mode until another row is clicked, since the grid was just
                ' reloaded.
                btn_edit.Enabled = False
                btn_del.Enabled = False
                btn_save.Enabled = True
            Catch ex As Exception
                MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
            Finally
                con.Close()
            End Try
        End If
    End Sub

    Private Sub btn_del_Click(sender As Object, e As EventArgs) Handles btn_del.Click
        ' Nothing is deleted unless the user picks OK.
        Dim ok_del As Integer = MsgBox(msg_str.del_msg, MsgBoxStyle.OkCancel, msg_str.title_msg_buzz)
        If ok_del = MsgBoxResult.Ok Then
            Try
                Dim idvar As String = lbl_id.Text
                Dim data As New DataSet
                Dim cmd As New SqlCommand
                Dim adptr As New SqlDataAdapter
                cmd.CommandText = "delete from tbl_erja_matn where id=@id"
                cmd.Parameters.Clear()
                cmd.Parameters.Add("@ID", SqlDbType.NVarChar).Value = idvar.ToString()
                connect()
                cmd.Connection = con
                con.Open()
                cmd.ExecuteNonQuery()
                con.Close()
                MessageBox.Show(msg_str.edit_msg, msg_str.title_msg_info)
                Call load_data()
                txt_name.Text = ""
                btn_edit.Enabled = False
                btn_del.Enabled = False
                btn_save.Enabled = True
            Catch ex As Exception
                MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
            Finally
                con.Close()
            End Try
        End If
    End Sub
End Class
