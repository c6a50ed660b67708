' A form that lists the rows of tbl_girandegan in a grid and lets the user insert, update or
' delete a row through three text boxes and the lbl_id label. Loading fills the grid. Clicking a
' row copies its four cells into the label and boxes and switches the buttons from save mode to
' edit and delete mode. Each write runs a parameterised command, then calls load_data to refresh
' the grid and clears the boxes. All database work shares the one con field, which connect
' reconfigures before each use, so every path closes it again, including in its Catch.
Imports System.Data.SqlClient
Public Class girandegan
    ''' <summary>
    ''' Shared by every handler. It must be closed before connect runs again, because assigning
    ''' ConnectionString on an open SqlConnection throws.
    ''' </summary>
    Dim con As New SqlConnection
    Private Sub connect()
        ' Reapplied on each call, so each operation picks up the current value of
        ' connectiondb.con_str.
        con.ConnectionString = connectiondb.con_str
    End Sub
    Sub load_data()
        ' On failure the connection is closed and the error is shown; the grid keeps its previous rows.
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter
            connect()
            ds.Clear()
            cmd.Parameters.Clear()
            cmd.CommandText = ("SELECT * From tbl_girandegan")
            cmd.Connection = con
            da.SelectCommand = cmd
            da.SelectCommand.Connection = con
            con.Open()
            da.Fill(ds, "tbl_girandegan")
            con.Close()
            ' DataMember must match the table name passed to Fill, or the grid shows no rows.
            DataGridView1.DataSource = ds
            DataGridView1.DataMember = "tbl_girandegan"

            ' These indices are also read by CellClick, so edits and deletes stay correct only
            ' while the table's columns come in the order id, name, family, semat. A result with
            ' fewer than four columns throws here and is reported by the Catch.
            With DataGridView1
                .Columns(0).Width = 70
                .Columns(1).Width = 150
                .Columns(2).Width = 150
                .Columns(3).Width = 220
                .Columns(0).HeaderText = "شناسه"
                .Columns(1).HeaderText = "نام"
                .Columns(2).HeaderText = "نام خانوادگی"
                .Columns(3).HeaderText = "سمت"

            End With
        Catch ex As Exception
            con.Close()
            MessageBox.Show(msg_str.error_msg + Environment.NewLine + ex.Message, msg_str.title_msg_info)

        End Try
       
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            Dim index As Integer
            ' The empty Catch swallows any exception here, so fields assigned before the failure
            ' keep their new values.
            index = DataGridView1.CurrentRow.Index
            lbl_id.Text = DataGridView1.Item(0, index).Value
            txt_name.Text = DataGridView1.Item(1, index).Value
            txt_family.Text = DataGridView1.Item(2, index).Value
            txt_semat.Text = DataGridView1.Item(3, index).Value
            ' While a row is selected, only edit and delete are offered. Edit or delete puts the
            ' form back into save mode.
            btn_edit.Enabled = True
            btn_del.Enabled = True
            btn_save.Enabled = False
            ' The label text is converted to a number for this comparison, so the row with id 1
            ' can never be deleted from this form. Non-numeric text throws and is swallowed.
            If lbl_id.Text = 1 Then
                btn_del.Enabled = False
            Else
                btn_del.Enabled = True
            End If
        Catch ex As Exception

        End Try
       
    End Sub

    Private Sub girandegan_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Reuses the icon of the main form.
        Me.Icon = main.Icon
        load_data()
    End Sub

    Private Sub Btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        If txt_family.Text = "" And txt_name.Text = "" And txt_semat.Text = "" Then
            MessageBox.Show("لطفا اطلاعات را بصورت کامل وارد نمایید", msg_str.title_msg_buzz)
        Else
            Try


                Dim _name As String = txt_name.Text
                Dim _family As String = txt_family.Text
                Dim _Semat As String = txt_semat.Text
                Dim ds As New DataSet
                Dim cmd As New SqlCommand
                Dim da As New SqlDataAdapter
                ' No id is supplied. The reload afterwards shows whatever id the database gave the
                ' new row.
                cmd.CommandText = ("INSERT into tbl_girandegan (name,family,semat) values (@name,@family,@semat)")
                cmd.Parameters.Clear()
                cmd.Parameters.Add("@name", SqlDbType.NVarChar).Value = _name.ToString
                cmd.Parameters.Add("@family", SqlDbType.NVarChar).Value = _family.ToString
                cmd.Parameters.Add("@semat", SqlDbType.NVarChar).Value = _Semat.ToString

                connect()
                cmd.Connection = con
                con.Open()
                cmd.ExecuteNonQuery()

                con.Close()
                MessageBox.Show(msg_str.save_msg, msg_str.title_msg_info)

                ' Reload first, then clear the boxes, so the grid reflects the insert even though
                ' the boxes were still filled.
                load_data()
                txt_family.Text = ""
                txt_name.Text = ""
                txt_semat.Text = ""
            Catch ex As Exception
                con.Close()
                MessageBox.Show(msg_str.error_msg + Environment.NewLine + ex.Message, msg_str.title_msg_info)
            End Try
        End If

    End Sub
    Private Sub btn_edit_Click(sender As Object, e As EventArgs) Handles btn_edit.Click
        If txt_family.Text = "" And txt_name.Text = "" And txt_semat.Text = "" Then
            MessageBox.Show("لطفا اطلاعات را بصورت کامل وارد نمایید", msg_str.title_msg_buzz)
        Else
            Try


                Dim _name As String = txt_name.Text
                Dim _family As String = txt_family.Text
                Dim _Semat As String = txt_semat.Text
                ' Taken from the label that CellClick last set. The edit button is only enabled
                ' after such a click.
                Dim ID As String = lbl_id.Text


                Dim ds As New DataSet
                Dim cmd As New SqlCommand
                Dim da As New SqlDataAdapter
                cmd.CommandText = "update tbl_girandegan set name=@name,family=@family,semat=@semat where id=@id"
                cmd.Parameters.Clear()
                cmd.Parameters.Add("@ID", SqlDbType.NVarChar).Value = ID.ToString
                cmd.Parameters.Add("@name", SqlDbType.NVarChar).Value = _name.ToString
                cmd.Parameters.Add("@family", SqlDbType.NVarChar).Value = _family.ToString
                cmd.Parameters.Add("@semat", SqlDbType.NVarChar).Value = _Semat.ToString

                connect()
                cmd.Connection = con
                con.Open()
                cmd.ExecuteNonQuery()

                con.Close()
                MessageBox.Show(msg_str.edit_msg, msg_str.title_msg_info)

                load_data()
                txt_family.Text = ""
                txt_name.Text = ""
                txt_semat.Text = ""
                ' Returns to insert mode, matching the state before any row was clicked.
                btn_edit.Enabled = False
                btn_del.Enabled = False
                btn_save.Enabled = True
            Catch ex As Exception
                con.Close()
                MessageBox.Show(msg_str.error_msg + Environment.NewLine + ex.Message, msg_str.title_msg_info)
            End Try
        End If
    End Sub

    Private Sub btn_del_Click(sender As Object, e As EventArgs) Handles btn_del.Click
        Dim d As Integer
        ' Only OK proceeds. Cancel matches no case, so nothing is deleted and the form is
        ' unchanged.
        d = MsgBox(msg_str.del_msg, MsgBoxStyle.OkCancel, msg_str.title_msg_buzz)
        Select Case d
            Case vbOK
                Try
                    Dim ID As String = lbl_id.Text

                    Dim ds As New DataSet
                    Dim cmd As New SqlCommand
                    Dim da As New SqlDataAdapter
                    cmd.CommandText = "delete from tbl_girandegan where id=@id"
                    cmd.Parameters.Clear()
                    ' Uses the same label value as edit, so the row deleted is the one last
                    ' clicked in the grid.
                    cmd.Parameters.Add("@ID", SqlDbType.NVarChar).Value = ID.ToString

                    connect()
                    cmd.Connection = con
                    con.Open()
                    cmd.ExecuteNonQuery()

                    con.Close()
                    MessageBox.Show(msg_str.edit_msg, msg_str.title_msg_info)

                    load_data()
                    txt_family.Text = ""
                    txt_name.Text = ""
                    txt_semat.Text = ""
                    ' Resets the buttons as edit does, since the deleted row can no longer be
                    ' edited.
                    btn_edit.Enabled = False
                    btn_del.Enabled = False
                    btn_save.Enabled = True
                Catch ex As Exception
                    con.Close()
                    MessageBox.Show(msg_str.error_msg + Environment.NewLine + ex.Message, msg_str.title_msg_info)
                End Try

        End Select

    End Sub
End Class
