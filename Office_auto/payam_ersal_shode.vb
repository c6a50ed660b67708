' Lists the logged-in user's message records of type 'PA' in DataGridView1 and shows only their
' subject column. Clicking a row copies its id into lbl_moshakhasat_id. load_data then fills
' DataGridView2 with the matching rows from View_payam_ersali, and the message subject and text
' are read from the first of those rows. Button1 passes that id to open_table_payvast, and Button2
' opens ersal_payam pre-filled with the subject, text and id. Both loaders share the one
' connection field, which connect configures before each open.
Imports System.Data.SqlClient
Imports System.Data

Public Class payam_ersal_shode

    ''' <summary>
    ''' Shared by both loaders, so connect must run before each Open to set the connection string.
    ''' </summary>
    Dim con As New SqlConnection


    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub
#Region "load"
    Private Sub load_payam()
        Try
            Dim dataset_mozi_data As New DataSet
            Dim sqlcom As New SqlCommand
            Dim adapter_mozi_data As New SqlDataAdapter
            ' The filter comes from the login form's user box, so the list is only correct while
            ' that form still holds the signed-in user.
            Dim user_id As String = login.txt_user.Text
            connect()
            dataset_mozi_data.Clear()
            sqlcom.Parameters.Clear()
            sqlcom.CommandText = "SELECT * From tbl_name_moshakhasat where user_id=@user_id AND noe_name='PA' order by id desc"
            sqlcom.Parameters.Clear()
            sqlcom.Parameters.Add("@user_id", SqlDbType.NVarChar).Value = user_id.ToString
            sqlcom.Connection = con
            adapter_mozi_data.SelectCommand = sqlcom
            adapter_mozi_data.SelectCommand.Connection = con

            con.Open()
            adapter_mozi_data.Fill(dataset_mozi_data, "tbl_name_moshakhasat")

            con.Close()
            DataGridView1.DataSource = dataset_mozi_data
            DataGridView1.DataMember = "tbl_name_moshakhasat"

        Catch ex As Exception

            ' Returning here skips the column setup below, which would throw when the grid has no
            ' columns bound.
            MessageBox.Show("4" & ex.Message)
            Return

        Finally
            con.Close()
        End Try

        ' Assumes the table returns at least 13 columns in this order; only index 2, the subject,
        ' stays visible.
        With DataGridView1
            .Columns(0).Visible = False
            .Columns(1).Visible = False
            .Columns(2).HeaderText = "موضوع پیام"
            .Columns(3).Visible = False
            .Columns(4).Visible = False
            .Columns(5).Visible = False
            .Columns(6).Visible = False
            .Columns(7).Visible = False
            .Columns(8).Visible = False
            .Columns(9).Visible = False
            .Columns(10).Visible = False
            .Columns(11).Visible = False
            .Columns(12).Visible = False
        End With
    End Sub
    Private Sub load_data()
        Try
            Dim dataset_mozi_data As New DataSet
            Dim sqlcom As New SqlCommand
            Dim adapter_mozi_data As New SqlDataAdapter
            Dim tbl_name_moshakhasat_id As String = lbl_moshakhasat_id.Text
            connect()
            dataset_mozi_data.Clear()
            sqlcom.Parameters.Clear()

            ' Rows are sorted by the family column, so the recipient grid reads alphabetically by
            ' that field.
            sqlcom.CommandText = "SELECT * From View_payam_ersali where tbl_name_moshakhasat_id=@tbl_name_moshakhasat_id AND noe_name='PA' order by family"
            sqlcom.Parameters.Clear()
            sqlcom.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = tbl_name_moshakhasat_id.ToString
            sqlcom.Connection = con
            adapter_mozi_data.SelectCommand = sqlcom
            adapter_mozi_data.SelectCommand.Connection = con
            con.Open()
            adapter_mozi_data.Fill(dataset_mozi_data, "View_payam_ersali")
            con.Close()
            DataGridView2.DataSource = dataset_mozi_data
            DataGridView2.DataMember = "View_payam_ersali"
        Catch ex As Exception
            con.Close()
            MessageBox.Show("4" & ex.Message)
        End Try

        ' Assumes at least 14 columns; the name, family, post, date and time columns stay visible,
        ' while columns 4 and 9 are hidden but read later by the click handler.
        With DataGridView2
            .Columns(0).HeaderText = "نام"
            .Columns(1).HeaderText = "نام خانوادگی"
            .Columns(2).HeaderText = "سمت"
            .Columns(3).Visible = False
            .Columns(4).Visible = False
            .Columns(5).Visible = False
            .Columns(6).Visible = False
            .Columns(7).HeaderText = "تاریخ"
            .Columns(8).HeaderText = "ساعت"
            .Columns(9).Visible = False
            .Columns(10).Visible = False
            .Columns(11).Visible = False
            .Columns(12).Visible = False
            .Columns(13).Visible = False

        End With
    End Sub
#End Region
    Private Sub payam_ersal_shode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
        load_payam()
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            Dim index As Integer
            index = DataGridView1.CurrentRow.Index

            ' Column 0 of the selected row is the record id, which load_data and both buttons use.
            lbl_moshakhasat_id.Text = DataGridView1.Item(0, index).Value
            ' The buttons are re-enabled only after every step succeeds. If the view returns no
            ' rows, Item(4, 0) throws, the empty catch swallows the error, and both buttons stay
            ' disabled.
            Button1.Enabled = False
            Button2.Enabled = False
            load_data()
            ' The subject and text are taken from the first recipient row, because every row for
            ' the same id comes from the same message.
            lbl_mozoo.Text = DataGridView2.Item(4, 0).Value
            lbl_matn.Text = DataGridView2.Item(9, 0).Value
            Button1.Enabled = True
            Button2.Enabled = True

        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' TopMost is cleared so the newly shown form can come in front of this one.
        TopMost = False
        open_table_payvast.lbl_moshakhasat_id.Text = lbl_moshakhasat_id.Text
        open_table_payvast.Show()
    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' The form is shown before its fields are filled, so its load handling runs first and does
        ' not replace the values set below.
        ersal_payam.Show()
        ersal_payam.RichTextBox1.Text = lbl_matn.Text
        ersal_payam.txt_mozoo.Text = lbl_mozoo.Text
        ersal_payam.lbl_moshakhasat_id.Text = lbl_moshakhasat_id.Text
        ersal_payam.Button1.Enabled = False
        ersal_payam.Button3.Enabled = False
        ersal_payam.Button4.Enabled = True
        ersal_payam.Button6.Enabled = True
        ersal_payam.Focus()
    End Sub
End Class
