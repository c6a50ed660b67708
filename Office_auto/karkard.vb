' Shows, for a date range typed into two masked boxes, how many records each user has per type,
' once Button1 is clicked. load_data points the shared connection at the configured database, runs
' a grouped query, binds the result to the grid, relabels its columns, then adds a text column and
' colours each row by type.
Imports System.Data.SqlClient
Imports System.Data

Public Class karkard
    Dim con As New SqlConnection

    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub

    Private Sub load_data()
        Try
            ' Clearing columns first stops the extra column added at the end from piling up when
            ' the button is clicked again.
            Me.DataGridView1.Columns.Clear()
            Dim MyDataSet As New DataSet
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter

            Dim i As Integer
            connect()
            MyDataSet.Clear()
            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT TOP (100000) dbo.tbl_name_moshakhasat.user_id, dbo.tbl_name_moshakhasat.noe_name, dbo.tbl_users.name, dbo.tbl_users.family, dbo.tbl_users.semat, COUNT(*) AS jam FROM dbo.tbl_name_moshakhasat INNER JOIN dbo.tbl_users ON dbo.tbl_name_moshakhasat.user_id = dbo.tbl_users.ID WHERE (dbo.tbl_name_moshakhasat.date_name BETWEEN @date1 AND @date2) GROUP BY dbo.tbl_name_moshakhasat.user_id, dbo.tbl_name_moshakhasat.noe_name, dbo.tbl_users.name, dbo.tbl_users.family, dbo.tbl_users.semat ORDER BY dbo.tbl_users.family, dbo.tbl_users.name, dbo.tbl_name_moshakhasat.noe_name"
            cmd.Parameters.Clear()
            ' Both bounds go to the query as text exactly as typed in the masks, so the BETWEEN
            ' compares against these strings.
            cmd.Parameters.Add("@date1", SqlDbType.NVarChar).Value = Me.MaskedTextBox1.Text.ToString
            cmd.Parameters.Add("@date2", SqlDbType.NVarChar).Value = Me.MaskedTextBox2.Text.ToString
            cmd.Connection = con
            da.SelectCommand = cmd
            da.SelectCommand.Connection = con
            con.Open()
            da.Fill(MyDataSet, "tbl_name_moshakhasat")
            con.Close()
            Me.DataGridView1.DataSource = MyDataSet
            Me.DataGridView1.DataMember = "tbl_name_moshakhasat"
            With Me.DataGridView1
                ' Column indexes follow the SELECT order: 0 user_id, 1 noe_name, 2 name, 3 family,
                ' 4 semat, 5 jam. Reordering the query breaks these lines and the loop below.
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).HeaderText = "نام"
                .Columns(3).HeaderText = "نام خانوادگی"
                .Columns(4).HeaderText = "سمت"
                .Columns(5).HeaderText = "تعداد"


                .Columns(2).FillWeight = 100
                .Columns(3).FillWeight = 120
                .Columns(4).FillWeight = 90

                .Columns(5).FillWeight = 40
            End With


            ' The appended column becomes index 6, which the loop fills by position.
            Me.DataGridView1.Columns.Add("توضیحات", "توضیحات")

            For i = 0 To Me.DataGridView1.Rows.Count - 1
                ' Rows whose hidden type is "SA" take Panel2's colour; any other value, including
                ' a null read as an empty string, takes Panel3's.
                If Convert.ToString(Me.DataGridView1.Rows(i).Cells(1).Value) = "SA" Then
                    Me.DataGridView1.Rows(i).DefaultCellStyle.BackColor = main.Panel2.BackColor
                    Me.DataGridView1(6, i).Value = "نامه صادره"
                Else
                    Me.DataGridView1.Rows(i).DefaultCellStyle.BackColor = main.Panel3.BackColor
                    Me.DataGridView1(6, i).Value = "نامه وارده"
                End If
            Next i
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' Closing here lets the next click open the connection again.
            con.Close()
        End Try
    End Sub

    Private Sub karkard_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Call load_data()
    End Sub
End Class
