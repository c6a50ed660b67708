' Lists each user with their stored signature image and lets a signature be picked, loaded from a
' PNG file and saved back to the database. load_data fills the grid from a join, and
' CellFormatting blanks the null pictures of users who have no signature yet. A cell click copies
' the row's ID and name into labels and decodes the stored bytes into the picture box. Button2, or
' a click on the picture, loads a file into that box. Button1 then inserts or updates the
' signature row for the ID held in Label2 and reloads the grid. Every database call shares the one
' connection field, which connect re-points at the configured string before each open.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Drawing.Imaging
Public Class sabt_emza
    ''' <summary>
    ''' Shared by every method below; each block opens it and closes it again around a single
    ''' database call.
    ''' </summary>
    Dim con As New SqlClient.SqlConnection
    Private Sub connect()
        ' Setting ConnectionString is only allowed while the connection is closed, so connect is
        ' always called before Open.
        con.ConnectionString = connectiondb.con_str

    End Sub
    Public Sub load_data()
        Try

            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter
            Dim i As Integer
            Call connect()
            ds.Clear()
            cmd.Parameters.Clear()
            '              1                        2                     3                   4                     5
            cmd.CommandText = "SELECT dbo.tbl_users.ID, dbo.tbl_users.name, dbo.tbl_users.family, dbo.tbl_users.semat, dbo.tbl_emza.pic FROM dbo.tbl_emza RIGHT OUTER JOIN dbo.tbl_users ON dbo.tbl_emza.user_id = dbo.tbl_users.ID"
            ' The right outer join keeps every user even without a tbl_emza row, and gives such
            ' users a DBNull pic.
            cmd.Connection = con
            da.SelectCommand = cmd
            da.SelectCommand.Connection = con

            con.Open()
            da.Fill(ds, "tbl_users")
            con.Close()
            Me.DataGridView1.DataSource = ds
            Me.DataGridView1.DataMember = "tbl_users"
            ' Mono makes no column for a byte() field: the signature column is put at its place (4) here.
            If DataGridView1.Columns.Contains("pic") Then DataGridView1.Columns.Remove("pic")
            ' Index 4 matters: the width, header and per-row layout code below, as well as
            ' CellFormatting and CellClick, all address the picture by that index.
            DataGridView1.Columns.Insert(4, New DataGridViewImageColumn With {.Name = "pic", .DataPropertyName = "pic"})

            With Me.DataGridView1
                .Columns(0).Width = 70
                .Columns(1).Width = 95
                .Columns(2).Width = 95
                .Columns(3).Width = 90
                .Columns(4).Width = 112

                .Columns(0).HeaderText = "شناسه کاربری"
                .Columns(1).HeaderText = "نام"
                .Columns(2).HeaderText = "نام خانوادگی"
                .Columns(3).HeaderText = "سمت"
                .Columns(4).HeaderText = "تصویر امضا"

            End With

            ' Zoom is set on each bound row so the whole signature fits inside the 112-pixel cell.
            For i = 0 To Me.DataGridView1.RowCount - 1
                CType(Me.DataGridView1.Rows(i).Cells(4), DataGridViewImageCell).ImageLayout = DataGridViewImageCellLayout.Zoom
            Next i
        Catch ex As Exception
            ' The failure may come between Open and Close, so the connection is closed here as
            ' well.
            con.Close()
            MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
        End Try
    End Sub

    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        ' Mono paints a user's missing signature (DBNull) through ImageConverter, which throws: it is shown empty.
        If e.ColumnIndex = 4 AndAlso IsDBNull(e.Value) Then e.Value = Nothing : e.FormattingApplied = True
    End Sub

    Private Sub sabt_emza_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
        Call load_data()
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            Dim selrow As Integer
            selrow = Me.DataGridView1.CurrentRow.Index
            ' Label2 keeps the user ID that Button1 later reads as the key for saving.
            Me.Label2.Text = Me.DataGridView1(0, selrow).Value
            Me.Label3.Text = Me.DataGridView1(1, selrow).Value & " " & Me.DataGridView1(2, selrow).Value


            ' For a user without a signature the cell holds DBNull, so this conversion throws, and
            ' the catch shows the picture box's background image instead.
            Dim data As Byte() = DataGridView1(4, selrow).Value

            Dim ms As New MemoryStream(data)
            Me.PictureBox1.Image = Image.FromStream(ms)
        Catch ex As Exception
            Me.PictureBox1.Image = Me.PictureBox1.BackgroundImage
        End Try
  
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            ofd.Title = "انتخاب امضا " & Me.Label3.Text
            ofd.Filter = " image jpg format (png)|*.png"
            If ofd.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
            ' The chosen image only sits in the picture box; nothing is stored until Button1 is
            ' clicked.
            Me.PictureBox1.Image = Image.FromFile(ofd.FileName)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
       
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Label2 holds the ID of the clicked user; 0 is treated as no user selected.
        Dim selrow As Integer = Me.Label2.Text
        Dim FS As FileStream = Nothing
        If selrow = 0 Then
            MessageBox.Show(msg_str.error_msg, msg_str.title_msg_info)
            Exit Sub
        End If

        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter
            call connect()
            ds.Clear()
            cmd.Parameters.Clear()
            ' This lookup only decides whether the signature row must be inserted or updated.
            cmd.CommandText = "SELECT * From tbl_emza where user_id=@user_id "
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@user_id", SqlDbType.Int).Value = selrow

            cmd.Connection = con
            da.SelectCommand = cmd
            da.SelectCommand.Connection = con

            con.Open()
            da.Fill(ds, "tbl_emza")
            con.Close()

            Dim bs As New BindingSource
            bs.DataSource = ds
            bs.DataMember = "tbl_emza"

            ' No matching row means the user has no signature yet, so it is inserted; otherwise
            ' the existing row is overwritten.
            If bs.Count = 0 Then
                'insert
                FS = New FileStream("temp.png", FileMode.Create)

                ' The picture is re-encoded as PNG into temp.png in the working directory, which
                ' FileMode.Create overwrites on each save, and is then read back as bytes.
                Me.PictureBox1.Image.Save(FS, System.Drawing.Imaging.ImageFormat.Png)

                ' The bound is Length - 1, so the array length equals the file length; a 5000-byte
                ' file gives data(4999), which holds 5000 bytes.
                Dim data(CInt(FS.Length - 1)) As Byte
                FS.Position = 0
                FS.Read(data, 0, data.Length)
                FS.Close()
                Dim ds3 As New DataSet
                Dim cmd3 As New SqlClient.SqlCommand
                Dim da3 As New SqlClient.SqlDataAdapter

                cmd3.CommandText = "INSERT into tbl_emza (user_id,PIC) values (@user_id,@PIC)"
                cmd3.Parameters.Clear()
                cmd3.Parameters.Add("@user_id", SqlDbType.Int).Value = selrow
                cmd3.Parameters.Add("@PIC", SqlDbType.Image).Value = data
                Call connect()
                cmd3.Connection = con
                con.Open()

                cmd3.ExecuteNonQuery()
                con.Close()

                MessageBox.Show(msg_str.save_msg, msg_str.title_msg_info)
                ' The grid is reloaded so the new signature appears in its row.
                Call load_data()
            Else

                'update
                FS = New FileStream("temp.png", FileMode.Create)

                Me.PictureBox1.Image.Save(FS, System.Drawing.Imaging.ImageFormat.Png)

                ' Same encoding and sizing as in the insert branch.
                Dim data(CInt(FS.Length - 1)) As Byte
                FS.Position = 0
                FS.Read(data, 0, data.Length)
                FS.Close()
                Dim ds3 As New DataSet
                Dim cmd3 As New SqlClient.SqlCommand
                Dim da3 As New SqlClient.SqlDataAdapter
                cmd3.CommandText = "update tbl_emza set PIC=@pic where user_id=@user_id"
                cmd3.Parameters.Clear()

                cmd3.Parameters.Add("@user_id", SqlDbType.Int).Value = selrow
                cmd3.Parameters.Add("@PIC", SqlDbType.Image).Value = data
                Call connect()
                cmd3.Connection = con
                con.Open()

                cmd3.ExecuteNonQuery()
                con.Close()

                MessageBox.Show(msg_str.edit_msg, msg_str.title_msg_info)
                ' Reloading refreshes the changed image in the grid.
                Call load_data()

            End If


        Catch ex As Exception
            MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
            ' On any failure the temp file stream and the connection are closed, and the form
            ' itself is closed.
            If FS IsNot Nothing Then FS.Close()
            con.Close()
            Me.Close()
        End Try
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Clicking the picture opens the same file chooser as Button2.
        Me.Button2.PerformClick()
    End Sub
End Class
