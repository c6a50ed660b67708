' Searches a recipients table by three partial text filters and shows the matches in a grid.
' Clicking a row copies the person's full name and title into whichever of two other forms is
' visible, then closes this form. Any change in a filter box reruns the whole query. All queries
' share one form-level connection, which connect prepares before each use.
Imports System.Data.SqlClient
Public Class search_girandegan

    ''' <summary>
    ''' Shared by every search; load_data calls connect to set its connection string before opening
    ''' it.
    ''' </summary>
    Dim con As New SqlConnection
    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub
    Private Sub search_girandegan_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
        load_data()
    End Sub

    Private Sub load_data()
        Try
            Dim set_dataset As New DataSet
            Dim cmd As New SqlCommand
            Dim strname, strfamily, strsemat As String
            Dim da As New SqlDataAdapter
            strname = txt_name.Text

            strfamily = txt_family.Text
            strsemat = txt_semat.Text
            connect()
            set_dataset.Clear()
            cmd.Parameters.Clear()
            ' Each parameter is wrapped in % wildcards, so an empty box matches any non-null
            ' value, and "Ali" matches both "Ali" and "Aliyan"; rows with NULL in a filtered
            ' column never match.
            cmd.CommandText = "SELECT  * From tbl_girandegan where name like '%'+ @name +'%' and family like '%'+ @family +'%' and semat like '%'+ @semat +'%'"
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@name", SqlDbType.NVarChar).Value = (strname.ToString)
            cmd.Parameters.Add("@family", SqlDbType.NVarChar).Value = (strfamily.ToString)
            cmd.Parameters.Add("@semat", SqlDbType.NVarChar).Value = (strsemat.ToString)
            cmd.Connection = con
            da.SelectCommand = cmd
            da.SelectCommand.Connection = con
            con.Open()
            da.Fill(set_dataset, "tbl_girandegan")
            con.Close()
            Me.DataGridView1.DataSource = set_dataset
            DataGridView1.DataMember = "tbl_girandegan"
            ' Widths and headers are set by position, so the table's first four columns are taken
            ' as id, name, family and title.
            With Me.DataGridView1
                .Columns(0).Width = 70
                .Columns(1).Width = 110
                .Columns(2).Width = 110
                .Columns(3).Width = 260
                .Columns(0).HeaderText = "شناسه"
                .Columns(1).HeaderText = "نام"
                .Columns(2).HeaderText = "نام خانوادگی"
                .Columns(3).HeaderText = "سمت"
            End With
        Catch ex As Exception
            ' Closes the connection in case the failure happened after Open.
            con.Close()
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            ' Any error here, such as no current row, is silently ignored by the empty catch.
            Dim i As Integer = Me.DataGridView1.CurrentRow.Index
            If ersale_name.Visible = True Then
                ' Name and family are joined with a space and cut to 80 characters by Mid; "Ali"
                ' and "Rezaei" give "Ali Rezaei".
                ersale_name.txt_girande.Text = Mid(DataGridView1.Item(1, i).Value & " " & DataGridView1.Item(2, i).Value, 1, 80)
                ersale_name.txt_onvan.Text = Mid(DataGridView1.Item(3, i).Value, 1, 80)

                Me.Close()
            End If

            If name_varede.Visible = True Then
                name_varede.txt_ferestande.Text = Mid(DataGridView1.Item(1, i).Value & " " & DataGridView1.Item(2, i).Value, 1, 80)

                name_varede.txt_ferestande_onvan.Text = Mid(DataGridView1.Item(3, i).Value, 1, 80)
                Me.Close()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Every keystroke reruns the full database query.
    ''' </summary>
    Private Sub txt_name_TextChanged(sender As Object, e As EventArgs) Handles txt_name.TextChanged
        Call load_data()
    End Sub

    Private Sub txt_family_TextChanged(sender As Object, e As EventArgs) Handles txt_family.TextChanged
        Call load_data()
    End Sub

    Private Sub txt_semat_TextChanged(sender As Object, e As EventArgs) Handles txt_semat.TextChanged
        Call load_data()
    End Sub

End Class
