' Lists the letters linked to the current letter, whose id is in lbl_name_asli_id, and lets the
' user add or remove those links in tbl_mortabet. load_name reads View_mortabet for that id into
' DataGridView1, then hides, renames and tints columns and rows by fixed position.
' lbl_moshakhasat_id holds the other letter's id: a grid click fills it, and Button2, Button3 and
' Button4 read it. After each insert or delete, load_name runs again. Every query shares the
' single con field.
Imports System.Data.SqlClient
Public Class mortabet

    Private con As New SqlConnection

    ''' <summary>
    ''' Setting ConnectionString on an open SqlConnection throws, so this relies on every caller
    ''' closing con after its query, including in its Catch block.
    ''' </summary>
    Private Sub connect()
        Me.con.ConnectionString = connectiondb.con_str

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        search.CheckBox1.Checked = True
        search.CheckBox1.Enabled = False
        search.Show()
    End Sub
    Private Sub load_name()
        Try
            Dim ds As New DataSet
            Dim cmd = New SqlCommand
            Dim da As New SqlDataAdapter
            Dim ID As String = Me.lbl_name_asli_id.Text
            Me.connect()
            ds.Clear()
            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT * From View_mortabet where moshakhasat_id=@id "
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@id", SqlDbType.NVarChar).Value = ID.ToString
            cmd.Connection = Me.con
            da.SelectCommand = cmd
            da.SelectCommand.Connection = Me.con
            con.Open()
            ' Filling under the name View_mortabet is what lets DataMember below pick this table
            ' out of the DataSet.
            da.Fill(ds, "View_mortabet")
            con.Close()
            Me.DataGridView1.DataSource = ds
            Me.DataGridView1.DataMember = "View_mortabet"
        Catch ex As Exception
            con.Close()
            ' The prefix 3 marks which query failed, and the grid keeps its previous source.
            MessageBox.Show("3" + ex.Message)
        End Try
        ' Layout has its own Try with an empty Catch, so if the load failed or the view has fewer
        ' than 13 columns, the rest of the hiding, naming and tinting is skipped silently.
        Try
            With DataGridView1
                ' Columns are addressed by position in View_mortabet, so adding or reordering
                ' columns in the view moves these settings onto other fields.
                .Columns.Item(0).Visible = False
                .Columns.Item(1).Visible = False
                .Columns.Item(3).Visible = False
                .Columns.Item(4).Visible = False

                .Columns.Item(8).Visible = False
                .Columns.Item(12).Visible = False


                .Columns.Item(2).HeaderText = "موضوع کار"
                .Columns.Item(7).HeaderText = "فرستنده"
                .Columns.Item(9).HeaderText = "عنوان فرستنده"
                .Columns.Item(10).HeaderText = "گیرنده"
                .Columns.Item(11).HeaderText = "عنوان گیرنده"

                .Columns.Item(5).HeaderText = "شماره نامه"
                .Columns.Item(6).HeaderText = "تاریخ نامه"

            End With
            ' Column 12 is hidden but still drives styling: PA sets the text colour, SA copies the
            ' main form's Panel2 background and VA uses LemonChiffon, while any other value keeps
            ' default styling.
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                If DataGridView1.Rows(i).Cells(12).Value = "PA" Then
                    DataGridView1.Rows(i).DefaultCellStyle.ForeColor = Color.DarkCyan
                End If
                If DataGridView1.Rows(i).Cells(12).Value = "SA" Then
                    DataGridView1.Rows(i).DefaultCellStyle.BackColor = main.Panel2.BackColor
                End If
                If DataGridView1.Rows(i).Cells(12).Value = "VA" Then
                    DataGridView1.Rows(i).DefaultCellStyle.BackColor = Color.LemonChiffon
                End If
            Next

        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Stops a letter being linked to itself; for example, if both labels hold 15, the flow
        ' ends at the last message.
        If Not lbl_name_asli_id.Text = lbl_moshakhasat_id.Text Then
            ' A value of 0 is treated as no letter chosen yet.
            If Not lbl_moshakhasat_id.Text = "0" Then


                Try
                    Dim ds As New DataSet
                    Dim cmd = New SqlCommand
                    Dim da As New SqlDataAdapter

                    cmd.CommandText = "INSERT into tbl_mortabet (moshakhasat_id,karbar_id,mortabet_id) values (@moshakhasat_id,@karbar_id,@mortabet_id)"
                    cmd.Parameters.Clear()


                    cmd.Parameters.Add("@moshakhasat_id", SqlDbType.NVarChar).Value = Me.lbl_name_asli_id.Text.ToString
                    ' The user name comes from the login form's text box, so that form must still
                    ' exist.
                    cmd.Parameters.Add("@karbar_id", SqlDbType.NVarChar).Value = login.txt_user.Text.ToString
                    cmd.Parameters.Add("@mortabet_id", SqlDbType.NVarChar).Value = Me.lbl_moshakhasat_id.Text.ToString

                    Me.connect()
                    cmd.Connection = Me.con

                    con.Open()
                    cmd.ExecuteNonQuery()
                    con.Close()

                    MessageBox.Show(save_msg, title_msg_info)
                    ' lbl_moshakhasat_id keeps its value after the reload, so pressing again tries
                    ' to insert the same pair again.
                    load_name()
                Catch ex As Exception
                    MessageBox.Show(error_msg + Environment.NewLine + ex.Message, title_msg_info)
                    MessageBox.Show(ex.Message)
                    con.Close()
                End Try
            Else
                MessageBox.Show("لطفا اطلاعات را بصورت کامل وارد نمایید", title_msg_buzz)

            End If
        Else
            MessageBox.Show("نامه مرتبط و انتخاب شده یکسان میباشد", "")
        End If
    End Sub

    Private Sub mortabet_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, whether or not anything changed here.
        main.DataGridView1.Visible = True
        main.load_data()
    End Sub

    Private Sub mortabet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon


        ' Callers must set lbl_name_asli_id before showing the form, because the grid loads at
        ' once.
        load_name()


    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim i As Integer
        i = DataGridView1.CurrentRow.Index

        ' Hidden column 1 supplies the id used for delete and open_table_payvast; Item takes the
        ' column first, then the row.
        lbl_moshakhasat_id.Text = DataGridView1.Item(1, i).Value
        Button3.Enabled = True
        Button4.Enabled = True

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        ' The id is set before Show, so it is in place when that form loads.
        open_table_payvast.lbl_moshakhasat_id.Text = lbl_moshakhasat_id.Text
        open_table_payvast.Show()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim Msg As Integer    ' Declare variable.
        ' Style 1 gives OK/Cancel buttons, and MsgBox returns 1 for OK, so the delete runs only on
        ' OK.
        Msg = MsgBox(del_msg, 1, title_msg_buzz)    ' Get user response.
        If Msg = 1 Then
            Try
                Dim ID As String = lbl_moshakhasat_id.Text
                Dim ds As New DataSet
                Dim cmd = New SqlCommand
                Dim da As New SqlDataAdapter


                ' The match is on mortabet_id and the current letter, so only this letter's link
                ' to the chosen letter is removed.
                cmd.CommandText = "delete from tbl_mortabet where mortabet_id=@id and moshakhasat_id=@moshakhasat_id"
                cmd.Parameters.Clear()
                cmd.Parameters.Add("@ID", SqlDbType.NVarChar).Value = ID.ToString
                cmd.Parameters.Add("@moshakhasat_id", SqlDbType.NVarChar).Value = Me.lbl_name_asli_id.Text.ToString

                Me.connect()
                cmd.Connection = Me.con

                con.Open()
                cmd.ExecuteNonQuery()
                con.Close()

                MessageBox.Show(edit_msg, title_msg_info)

                load_name()

                ' The removed row is gone after the reload, so both buttons stay off until another
                ' row is clicked, although the label still holds the old id.
                Button3.Enabled = False
                Button4.Enabled = False
            Catch ex As Exception
                MessageBox.Show(error_msg + Environment.NewLine + ex.Message, title_msg_info)
                con.Close()
            End Try
        Else
        End If
    End Sub
End Class
