Imports System.Data.SqlClient
Imports System.IO
Public Class user_manage
    ''' <summary>
    ''' One connection object is shared by every method in the form. Each database step calls
    ''' connect, opens the connection, runs its command and closes it again. The catch blocks close
    ''' it as well, so the next call can open it again.
    ''' </summary>
    Dim con As New SqlClient.SqlConnection
    ''' <summary>
    ''' Sets the connection string again from connectiondb.con_str on every call. SqlConnection
    ''' accepts a new connection string only while it is closed, so callers run this before Open and
    ''' never while a command is in progress.
    ''' </summary>
    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub
    ''' <summary>
    ''' Fills the user grid from tbl_users, styles its columns and marks rows with no password. It
    ''' then reads a separate value from tbl_base_data into lbl_ul. It runs on form load and after
    ''' every save, edit, delete or disable, so the grid always shows the table as it is after the
    ''' change.
    ''' </summary>
    Public Sub load_data()

        Try
            Dim sdt As New DataSet
            Dim cmd As New SqlCommand
            Dim adp As New SqlDataAdapter
            connect()
            sdt.Clear()
            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT * From tbl_users"
            cmd.Connection = con
            adp.SelectCommand = cmd
            adp.SelectCommand.Connection = con
            con.Open()
            ' The DataSet table is named "tbl_users" here, and the grid binding below finds it by
            ' that DataMember name, so the two strings must stay identical.
            adp.Fill(sdt, "tbl_users")
            con.Close()
            DataGridView1.DataSource = sdt
            DataGridView1.DataMember = "tbl_users"
            ' Mono makes no column for a byte() field: the picture column is put at its place (5) here.
            If DataGridView1.Columns.Contains("picture") Then DataGridView1.Columns.Remove("picture")
            DataGridView1.Columns.Insert(5, New DataGridViewImageColumn With {.Name = "picture", .DataPropertyName = "picture"})
            ' The fixed indices below follow the order of columns returned by SELECT *. CellClick
            ' reads the same positions: 0 id, 1 name, 2 family, 3 semat, 4 superior id, 5 picture,
            ' 6 password, 7 permission string, 8 group. Reordering the table columns would shift
            ' all of them.
            With DataGridView1
                .Columns(0).FillWeight = 90
                .Columns(1).FillWeight = 120
                .Columns(2).FillWeight = 120
                .Columns(3).FillWeight = 145
                .Columns(4).FillWeight = 140
                .Columns(5).FillWeight = 59
                ' Columns 6 to 8 stay bound so their values can still be read from the cells, but
                ' they are hidden from view. Column 7 gets no header because it is never shown.
                .Columns(6).Visible = False
                .Columns(7).Visible = False
                .Columns(8).Visible = False
                .Columns(0).HeaderText = "شناسه کاربری"
                .Columns(1).HeaderText = "نام"
                .Columns(2).HeaderText = "نام خانوادگی"
                .Columns(3).HeaderText = "سمت"
                .Columns(4).HeaderText = "شناسه مافوق"
                .Columns(5).HeaderText = "تصویر"
                .Columns(6).HeaderText = "رمز"
                .Columns(8).HeaderText = "شناسه گروه"
                .Columns(0).DefaultCellStyle.BackColor = Color.LightSkyBlue
                .Columns(0).DefaultCellStyle.ForeColor = Color.Navy
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            End With

            ' sumRon is the index of the last grid row. For example, a grid with 5 rows gives 4,
            ' so the loop visits rows 0 to 4.
            Dim sumRon As Integer = DataGridView1.RowCount - 1
            Dim i As Integer
            For i = 0 To sumRon
                ' An empty password is the state that btn_disable writes. Rows in that state are
                ' drawn in DarkKhaki so they stand out in the list.
                If DataGridView1.Item(6, i).Value = "" Then
                    DataGridView1.Rows(i).DefaultCellStyle.ForeColor = Color.DarkKhaki
                End If
                ' Layout is set on each cell of the inserted image column so the picture scales to
                ' fit the row instead of being cropped.
                CType(DataGridView1.Rows(i).Cells(5), DataGridViewImageCell).ImageLayout = DataGridViewImageCellLayout.Zoom
            Next

        Catch ex As Exception
            ' Closes the shared connection in case the failure happened while it was open.
            ' Otherwise the next connect or Open call would fail.
            con.Close()
            MessageBox.Show(msg_str.error_msg & System.Environment.NewLine & ex.Message, msg_str.title_msg_info)
        End Try

        ' This block is separate from the grid block, so it still runs when loading the grid
        ' failed. It opens the connection again from scratch.
        Try
            Dim sdt As New DataSet
            Dim cmd As New SqlCommand
            Dim adp As New SqlDataAdapter
            connect()
            sdt.Clear()
            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT ul From tbl_base_data"
            cmd.Connection = con
            adp.SelectCommand = cmd
            adp.SelectCommand.Connection = con
            con.Open()
            adp.Fill(sdt, "tbl_base_data")
            con.Close()
            ' Takes the first column of the first returned row. If tbl_base_data has no rows,
            ' Rows(0) throws, and the empty catch leaves lbl_ul with its previous text.
            lbl_ul.Text = sdt.Tables(0).Rows(0).Item(0)
            If DataGridView1.RowCount >= lbl_ul.Text Then
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Copies the clicked row into the editing controls and expands the permission string into
    ''' CheckBox1 to CheckBox17. It then switches the buttons to edit mode, with save disabled and
    ''' edit and delete enabled.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Dim r As Integer
        r = DataGridView1.CurrentRow.Index
        ' The placeholder row at the bottom of the grid holds no user, so clicking it leaves the
        ' editors unchanged.
        If DataGridView1.CurrentRow.IsNewRow Then Exit Sub
        lbl_id.Text = DataGridView1.Item(0, r).Value
        txt_name.Text = DataGridView1.Item(1, r).Value
        txt_family.Text = DataGridView1.Item(2, r).Value
        txt_semat.Text = DataGridView1.Item(3, r).Value
        lbl_mafogh_id.Text = DataGridView1.Item(4, r).Value

        txt_ramz.Text = DataGridView1.Item(6, r).Value
        ' "000" is appended so that each of the 17 positions read below holds a digit. Mid returns
        ' an empty string past the end of the text, and an empty string cannot be compared as a
        ' number. For example, a stored 14-character string "11010000000000" becomes 17 characters
        ' long, and positions 15 to 17 read "0".
        lbl_permission.Text = DataGridView1.Item(7, r).Value & "000"
        ' Only a byte array is decoded into an image. A NULL picture, which arrives as DBNull,
        ' clears the PictureBox instead.
        If TypeOf DataGridView1.Item(5, r).Value Is Byte() Then
            Dim map As Byte() = DirectCast(DataGridView1.Item(5, r).Value, Byte())
            ' The MemoryStream is left open because an Image created from a stream needs that
            ' stream for as long as the image is in use.
            Dim mstream = New System.IO.MemoryStream(map)

            PictureBox1.Image = System.Drawing.Image.FromStream(mstream)
        Else
            PictureBox1.Image = Nothing
        End If
        ' Position n of the permission string drives CheckBoxn: "1" checks it and any other digit
        ' clears it. The string digit is converted to a number for the comparison with 1.
        If Mid(lbl_permission.Text, 1, 1) = 1 Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If
        If Mid(lbl_permission.Text, 2, 1) = 1 Then
            CheckBox2.Checked = True
        Else
            CheckBox2.Checked = False
        End If
        If Mid(lbl_permission.Text, 3, 1) = 1 Then
            CheckBox3.Checked = True
        Else
            CheckBox3.Checked = False
        End If
        If Mid(lbl_permission.Text, 4, 1) = 1 Then
            CheckBox4.Checked = True
        Else
            CheckBox4.Checked = False
        End If
        If Mid(lbl_permission.Text, 5, 1) = 1 Then
            CheckBox5.Checked = True
        Else
            CheckBox5.Checked = False
        End If
        If Mid(lbl_permission.Text, 6, 1) = 1 Then
            CheckBox6.Checked = True
        Else
            CheckBox6.Checked = False
        End If
        If Mid(lbl_permission.Text, 7, 1) = 1 Then
            CheckBox7.Checked = True
        Else
            CheckBox7.Checked = False

        End If
        If Mid(lbl_permission.Text, 8, 1) = 1 Then
            CheckBox8.Checked = True
        Else
            CheckBox8.Checked = False
        End If
        If Mid(lbl_permission.Text, 9, 1) = 1 Then
            CheckBox9.Checked = True
        Else
            CheckBox9.Checked = False
        End If
        If Mid(lbl_permission.Text, 10, 1) = 1 Then
            CheckBox10.Checked = True
        Else
            CheckBox10.Checked = False
        End If
        If Mid(lbl_permission.Text, 11, 1) = 1 Then
            CheckBox11.Checked = True
        Else
            CheckBox11.Checked = False
        End If
        ' Setting Checked in code raises CheckedChanged for CheckBox12 to 17, which writes the
        ' same digit back into lbl_permission. The Click handlers of CheckBox1 to 11 do not fire
        ' for changes made in code.
        If Mid(lbl_permission.Text, 12, 1) = 1 Then
            CheckBox12.Checked = True
        Else
            CheckBox12.Checked = False
        End If
        If Mid(lbl_permission.Text, 13, 1) = 1 Then
            CheckBox13.Checked = True
        Else
            CheckBox13.Checked = False
        End If
        If Mid(lbl_permission.Text, 14, 1) = 1 Then
            CheckBox14.Checked = True
        Else
            CheckBox14.Checked = False
        End If
        ' The CheckedChanged handler of CheckBox15 also shows or hides Button6, so selecting a
        ' user updates that button as well.
        If Mid(lbl_permission.Text, 15, 1) = 1 Then
            CheckBox15.Checked = True
        Else
            CheckBox15.Checked = False
        End If
        If Mid(lbl_permission.Text, 16, 1) = 1 Then
            CheckBox16.Checked = True
        Else
            CheckBox16.Checked = False
        End If
        If Mid(lbl_permission.Text, 17, 1) = 1 Then
            CheckBox17.Checked = True
        Else
            CheckBox17.Checked = False
        End If
        ' Edit mode. Save is turned off so that the loaded user cannot be inserted a second time
        ' as a new row.
        btn_edit.Enabled = True
        btn_del.Enabled = True
        btn_save.Enabled = False
        ' The user with id 1 cannot be disabled or deleted, and its first permission box is
        ' locked. Any other id re-enables these controls, undoing the lock left from an earlier
        ' click.
        If lbl_id.Text = 1 Then
            btn_disable.Enabled = False
            btn_del.Enabled = False
            CheckBox1.Enabled = False
        Else
            btn_disable.Enabled = True
            btn_del.Enabled = True
            CheckBox1.Enabled = True
        End If
    End Sub

    Private Sub user_manage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Copies the icon from the main form, referenced through My.Forms, so this window shows
        ' the same icon.
        Me.Icon = My.Forms.main.Icon
        load_data()
        btn_edit.Enabled = False
        btn_del.Enabled = False
        btn_save.Enabled = True

        ' Writes the initial state of CheckBox1 to 14 into lbl_permission. The Mid statement
        ' replaces characters in place and never lengthens the text, so only positions that
        ' already exist are written.
        If CheckBox1.Checked = True Then
            Mid(lbl_permission.Text, 1, 1) = 1
        Else
            Mid(lbl_permission.Text, 1, 1) = 0
        End If
        If CheckBox2.Checked = True Then
            Mid(lbl_permission.Text, 2, 1) = 1
        Else
            Mid(lbl_permission.Text, 2, 1) = 0
        End If
        If CheckBox3.Checked = True Then
            Mid(lbl_permission.Text, 3, 1) = 1
        Else
            Mid(lbl_permission.Text, 3, 1) = 0
        End If
        If CheckBox4.Checked = True Then
            Mid(lbl_permission.Text, 4, 1) = 1
        Else
            Mid(lbl_permission.Text, 4, 1) = 0
        End If
        If CheckBox5.Checked = True Then
            Mid(lbl_permission.Text, 5, 1) = 1
        Else
            Mid(lbl_permission.Text, 5, 1) = 0
        End If
        If CheckBox6.Checked = True Then
            Mid(lbl_permission.Text, 6, 1) = 1
        Else
            Mid(lbl_permission.Text, 6, 1) = 0
        End If
        If CheckBox7.Checked = True Then
            Mid(lbl_permission.Text, 7, 1) = 1
        Else
            Mid(lbl_permission.Text, 7, 1) = 0
        End If
        If CheckBox8.Checked = True Then
            Mid(lbl_permission.Text, 8, 1) = 1
        Else
            Mid(lbl_permission.Text, 8, 1) = 0
        End If
        If CheckBox9.Checked = True Then
            Mid(lbl_permission.Text, 9, 1) = 1
        Else
            Mid(lbl_permission.Text, 9, 1) = 0
        End If
        If CheckBox10.Checked = True Then
            Mid(lbl_permission.Text, 10, 1) = 1
        Else
            Mid(lbl_permission.Text, 10, 1) = 0
        End If
        If CheckBox11.Checked = True Then
            Mid(lbl_permission.Text, 11, 1) = 1
        Else
            Mid(lbl_permission.Text, 11, 1) = 0
        End If
        If CheckBox12.Checked = True Then
            Mid(lbl_permission.Text, 12, 1) = 1
        Else
            Mid(lbl_permission.Text, 12, 1) = 0
        End If
        If CheckBox13.Checked = True Then
            Mid(lbl_permission.Text, 13, 1) = 1
        Else
            Mid(lbl_permission.Text, 13, 1) = 0
        End If
        If CheckBox14.Checked = True Then
            Mid(lbl_permission.Text, 14, 1) = 1
        Else
            Mid(lbl_permission.Text, 14, 1) = 0
        End If

        ' Delays are in milliseconds: a tip appears after 400 ms, stays for 9 s, and the next tip
        ' appears 300 ms after moving on. ShowAlways keeps the tips working even when the form is
        ' not active.
        Dim tt As New ToolTip
        tt.AutoPopDelay = 9000
        tt.InitialDelay = 400
        tt.ReshowDelay = 300
        tt.ShowAlways = True
        tt.SetToolTip(btn_save, "ذخیره")
        tt.SetToolTip(btn_edit, "ویرایش")
        tt.SetToolTip(btn_del, "حذف")
        tt.SetToolTip(Button7, "چاپ لیست کاربران")
    End Sub
    ''' <summary>
    ''' CheckBox1 to 11 update the permission string only on a user click. CheckBox12 to 17 use
    ''' CheckedChanged, so they also update it when their state is set in code.
    ''' </summary>
    Private Sub CheckBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
        If CheckBox1.Checked = True Then
            Mid(lbl_permission.Text, 1, 1) = 1
        Else
            Mid(lbl_permission.Text, 1, 1) = 0
        End If
    End Sub
    Private Sub CheckBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.Click
        If CheckBox2.Checked = True Then
            Mid(lbl_permission.Text, 2, 1) = 1
        Else
            Mid(lbl_permission.Text, 2, 1) = 0
        End If
    End Sub
    Private Sub CheckBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.Click
        If CheckBox3.Checked = True Then
            Mid(lbl_permission.Text, 3, 1) = 1
        Else
            Mid(lbl_permission.Text, 3, 1) = 0
        End If
    End Sub
    Private Sub CheckBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.Click
        If CheckBox4.Checked = True Then
            Mid(lbl_permission.Text, 4, 1) = 1
        Else
            Mid(lbl_permission.Text, 4, 1) = 0
        End If
    End Sub
    Private Sub CheckBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.Click
        If CheckBox5.Checked = True Then
            Mid(lbl_permission.Text, 5, 1) = 1
        Else
            Mid(lbl_permission.Text, 5, 1) = 0
        End If
    End Sub
    Private Sub CheckBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.Click
        If CheckBox6.Checked = True Then
            Mid(lbl_permission.Text, 6, 1) = 1
        Else
            Mid(lbl_permission.Text, 6, 1) = 0
        End If
    End Sub
    Private Sub CheckBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox7.Click
        If CheckBox7.Checked = True Then
            Mid(lbl_permission.Text, 7, 1) = 1
        Else
            Mid(lbl_permission.Text, 7, 1) = 0
        End If
    End Sub
    Private Sub CheckBox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox8.Click
        If CheckBox8.Checked = True Then
            Mid(lbl_permission.Text, 8, 1) = 1
        Else
            Mid(lbl_permission.Text, 8, 1) = 0
        End If
    End Sub
    Private Sub CheckBox9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9.Click
        If CheckBox9.Checked = True Then
            Mid(lbl_permission.Text, 9, 1) = 1
        Else
            Mid(lbl_permission.Text, 9, 1) = 0
        End If
    End Sub
    Private Sub CheckBox10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox10.Click
        If CheckBox10.Checked = True Then
            Mid(lbl_permission.Text, 10, 1) = 1
        Else
            Mid(lbl_permission.Text, 10, 1) = 0
        End If
    End Sub
    Private Sub CheckBox11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox11.Click
        If CheckBox11.Checked = True Then
            Mid(lbl_permission.Text, 11, 1) = 1
        Else
            Mid(lbl_permission.Text, 11, 1) = 0
        End If
    End Sub
    ''' <summary>
    ''' Keeps position 12 of lbl_permission equal to the box. It fires for clicks and for changes
    ''' made in code.
    ''' </summary>
    Private Sub CheckBox12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox12.CheckedChanged
        If CheckBox12.Checked = True Then
            Mid(lbl_permission.Text, 12, 1) = 1
        Else
            Mid(lbl_permission.Text, 12, 1) = 0
        End If
    End Sub


    ''' <summary>
    ''' Loads an image file chosen in ofd and replaces it with a copy fixed at 232 by 280 pixels.
    ''' Save and edit store that resized copy.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try

            If ofd.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            PictureBox1.Image = System.Drawing.Image.FromFile(ofd.FileName)
            Dim OldImg As System.Drawing.Image
            Dim NewImg As System.Drawing.Image
            OldImg = PictureBox1.Image
            ' The Bitmap constructor stretches the source image to exactly 232 by 280 pixels,
            ' whatever its original aspect ratio.
            NewImg = New System.Drawing.Bitmap(OldImg, 232, 280)
            PictureBox1.Image = NewImg
            ' Disposing the image loaded by FromFile releases the file, which stays locked while
            ' that image exists. The resized copy does not depend on it.
            OldImg.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Inserts a new user from the editor controls, then reloads the grid and resets the editors to
    ''' their empty defaults.
    ''' </summary>
    Private Sub Btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click

        ' Or evaluates every operand, and a blank value in any one of the four fields stops the
        ' insert before the database is touched.
        If txt_family.Text = "" Or txt_name.Text = "" Or txt_ramz.Text = "" Or txt_semat.Text = "" Then
            MessageBox.Show("لطفا اطلاعات را بصورت کامل وارد نمایید", msg_str.title_msg_buzz)
            Exit Sub
        End If
        Try
            Dim name As String = txt_name.Text
            Dim family As String = txt_family.Text
            Dim semat As String = txt_semat.Text
            Dim mafogh As String = lbl_mafogh_id.Text
            Dim ramz As String = txt_ramz.Text
            ' At most the first 45 characters of the permission string are stored. A shorter
            ' string is stored whole.
            Dim permission As String = Mid(lbl_permission.Text, 1, 45)
            Dim data As Byte()
            ' The picture is encoded as JPEG through temp.jpg in the working directory and read
            ' back as bytes. If PictureBox1 holds no image, Save throws and the catch below
            ' reports the error.
            Using fs As New FileStream("temp.jpg", FileMode.Create)
                PictureBox1.Image.Save(fs, System.Drawing.Imaging.ImageFormat.Jpeg)

                ' A VB array bound is the last index, so subtracting 1 gives exactly fs.Length
                ' elements. For example, a 5000-byte file gives New Byte(4999), which holds 5000
                ' elements.
                data = New Byte(fs.Length - 1) {}
                fs.Position = 0
                fs.Read(data, 0, data.Length)
                fs.Close()
            End Using
            Dim sdt As New DataSet
            Dim cmd As New SqlCommand
            Dim adp As New SqlDataAdapter
            ' The id column is not in the insert list, and grp is always written as the literal
            ' '0'. All other values travel as parameters.
            cmd.CommandText = "INSERT into tbl_users (name,family,semat,mafogh_id,picture,pass,permission,grp) values (" & _
                                                "@name,@family,@semat,@mafogh_id,@picture,@pass,@permission,'0')"
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@name", SqlDbType.NVarChar).Value = name.ToString
            cmd.Parameters.Add("@family", SqlDbType.NVarChar).Value = family.ToString
            cmd.Parameters.Add("@semat", SqlDbType.NVarChar).Value = semat.ToString
            cmd.Parameters.Add("@mafogh_id", SqlDbType.NVarChar).Value = mafogh.ToString
            ' The picture bytes are sent with the SQL Server Image type, which matches the byte
            ' array read back in load_data and CellClick.
            cmd.Parameters.Add("@picture", SqlDbType.Image).Value = data
            cmd.Parameters.Add("@pass", SqlDbType.NVarChar).Value = ramz.ToString
            cmd.Parameters.Add("@permission", SqlDbType.NVarChar).Value = permission.ToString

            connect()
            cmd.Connection = con
            con.Open()
            cmd.ExecuteNonQuery()
            con.Close()
            MessageBox.Show(msg_str.save_msg, msg_str.title_msg_info)
            ' The grid is reloaded before the editors are cleared, so it already contains the new
            ' row.
            load_data()
            txt_family.Text = ""
            txt_name.Text = ""
            txt_ramz.Text = ""
            txt_semat.Text = ""
            ' "000" and "---" are the cleared state for the superior. Button5 resets to the same
            ' pair.
            lbl_mafogh_id.Text = "000"
            lbl_mafogh_name.Text = "---"

        Catch ex As Exception

            con.Close()
            MessageBox.Show(msg_str.error_msg & System.Environment.NewLine & ex.Message, msg_str.title_msg_info)
        End Try
    End Sub

    ''' <summary>
    ''' Updates every column of the selected user, picture included, keyed by lbl_id. The password
    ''' is not required here, so saving with an empty password leaves the user in the disabled state
    ''' that load_data colours.
    ''' </summary>
    Private Sub btn_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_edit.Click
        If txt_family.Text = "" Or txt_name.Text = "" Or txt_semat.Text = "" Then
            MessageBox.Show("لطفا اطلاعات را بصورت کامل وارد نمایید", msg_str.title_msg_buzz)
            Exit Sub
        End If
        Try

            Dim name As String = txt_name.Text
            Dim family As String = txt_family.Text
            Dim semat As String = txt_semat.Text
            Dim mafogh As String = lbl_mafogh_id.Text
            Dim ramz As String = txt_ramz.Text
            Dim permission As String = Mid(lbl_permission.Text, 1, 45)
            Dim id As String = lbl_id.Text
            Dim data As Byte()
            ' This uses the same JPEG round trip through temp.jpg as the insert, so the stored
            ' picture is replaced even when it was not changed.
            Using fs As New FileStream("temp.jpg", FileMode.Create)
                PictureBox1.Image.Save(fs, System.Drawing.Imaging.ImageFormat.Jpeg)

                data = New Byte(fs.Length - 1) {}
                fs.Position = 0
                fs.Read(data, 0, data.Length)
                fs.Close()
            End Using
            Dim sdt As New DataSet
            Dim cmd As New SqlCommand
            Dim adp As New SqlDataAdapter
            ' The WHERE clause matches only the row whose id equals lbl_id.Text. If no row
            ' matches, nothing changes, and the success message is still shown.
            cmd.CommandText = "update tbl_users set name=@name,family=@family,semat=@semat,mafogh_id=@mafogh_id,pass=@pass,permission=@permission, picture=@picture where id=@id"
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@ID", SqlDbType.NVarChar).Value = id.ToString
            cmd.Parameters.Add("@name", SqlDbType.NVarChar).Value = name.ToString
            cmd.Parameters.Add("@family", SqlDbType.NVarChar).Value = family.ToString
            cmd.Parameters.Add("@semat", SqlDbType.NVarChar).Value = semat.ToString
            cmd.Parameters.Add("@mafogh_id", SqlDbType.NVarChar).Value = mafogh.ToString
            cmd.Parameters.Add("@pass", SqlDbType.NVarChar).Value = ramz.ToString
            cmd.Parameters.Add("@permission", SqlDbType.NVarChar).Value = permission.ToString
            cmd.Parameters.Add("@picture", SqlDbType.Image).Value = data
            connect()
            cmd.Connection = con
            con.Open()
            cmd.ExecuteNonQuery()
            con.Close()
            MessageBox.Show(msg_str.edit_msg, msg_str.title_msg_info)
            load_data()
            txt_family.Text = ""
            txt_name.Text = ""
            txt_ramz.Text = ""
            txt_semat.Text = ""
            lbl_mafogh_id.Text = "000"
            lbl_mafogh_name.Text = "---"
            ' Returns the buttons to insert mode, the same state the form starts in after loading.
            btn_edit.Enabled = False
            btn_del.Enabled = False
            btn_save.Enabled = True
        Catch ex As Exception
            con.Close()
            MessageBox.Show(msg_str.error_msg & System.Environment.NewLine & ex.Message, msg_str.title_msg_info)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the user shown in lbl_id after the user confirms, then reloads the grid and returns
    ''' to insert mode.
    ''' </summary>
    Private Sub btn_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_del.Click
        Dim d As Integer
        d = MsgBox(msg_str.del_msg, MsgBoxStyle.OkCancel, msg_str.title_msg_buzz)
        ' With OkCancel, MsgBox returns MsgBoxResult.Ok, whose value is 1. Cancel returns 2 and
        ' skips the delete.
        If (d = 1) Then
            Try
                Dim id As String = lbl_id.Text
                Dim sdt As New DataSet
                Dim cmd As New SqlCommand
                Dim adp As New SqlDataAdapter
                cmd.CommandText = "delete from tbl_users where id=@id"
                cmd.Parameters.Clear()
                cmd.Parameters.Add("@ID", SqlDbType.NVarChar).Value = id.ToString
                connect()
                cmd.Connection = con

                con.Open()
                cmd.ExecuteNonQuery()

                con.Close()
                MessageBox.Show(msg_str.del_ok, msg_str.title_msg_info)
                load_data()
                txt_family.Text = ""
                txt_name.Text = ""
                txt_ramz.Text = ""
                txt_semat.Text = ""
                lbl_mafogh_id.Text = "000"
                lbl_mafogh_name.Text = "---"
                btn_edit.Enabled = False
                btn_del.Enabled = False
                btn_save.Enabled = True
            Catch ex As Exception
                con.Close()
                MessageBox.Show(msg_str.error_msg & System.Environment.NewLine & ex.Message, msg_str.title_msg_info)
            End Try
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Opens another form through its default instance, so repeated clicks reuse the same form
        ' object.
        user_search.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        sabt_emza.Show()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        user_group.Show()
    End Sub

    Private Sub CheckBox13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox13.CheckedChanged
        If CheckBox13.Checked = True Then
            Mid(lbl_permission.Text, 13, 1) = 1
        Else
            Mid(lbl_permission.Text, 13, 1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Clears the superior back to the "000" and "---" defaults that save and edit also write.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        MessageBox.Show("مافوق حذف شد", msg_str.title_msg_buzz)
        lbl_mafogh_id.Text = "000"
        lbl_mafogh_name.Text = "---"
    End Sub

    Private Sub CheckBox14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox14.CheckedChanged
        If CheckBox14.Checked = True Then
            Mid(lbl_permission.Text, 14, 1) = 1
        Else
            Mid(lbl_permission.Text, 14, 1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Besides recording position 15, this hides Button6 while the box is checked and shows it
    ''' while the box is clear.
    ''' </summary>
    Private Sub CheckBox15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox15.CheckedChanged
        If CheckBox15.Checked = True Then
            Mid(lbl_permission.Text, 15, 1) = 1
            Button6.Visible = False
        Else
            Mid(lbl_permission.Text, 15, 1) = 0
            Button6.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Passes the current grid row to user_erja before showing that form. lbl_id equal to "000" is
    ''' treated as no selection.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If lbl_id.Text = "000" Then
            MessageBox.Show("برای اجرای این عملیات از لیست کاربران ، کاربر مورد نظر را انتخاب نمایید")
        Else

            Dim r As Integer
            r = DataGridView1.CurrentRow.Index
            user_erja.lbl_karbar_id.Text = DataGridView1.Item(0, r).Value
            ' The name, family and semat columns are joined into one caption. For example, "A",
            ' "B" and "C" give "A B \ C".
            user_erja.lbl_karbar_name.Text = DataGridView1.Item(1, r).Value & " " & DataGridView1.Item(2, r).Value & " \ " & DataGridView1.Item(3, r).Value
            user_erja.Show()
        End If
    End Sub

    Private Sub CheckBox16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox16.CheckedChanged
        If CheckBox16.Checked = True Then
            Mid(lbl_permission.Text, 16, 1) = 1
        Else
            Mid(lbl_permission.Text, 16, 1) = 0
        End If
    End Sub
    Private Sub CheckBox17_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox17.CheckedChanged
        If CheckBox17.Checked = True Then
            Mid(lbl_permission.Text, 17, 1) = 1
        Else
            Mid(lbl_permission.Text, 17, 1) = 0
        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Focus brings the print form to the front even when it is already open behind this one.
        users_print.Show()
        users_print.Focus()
    End Sub

    ''' <summary>
    ''' Disables the user shown in lbl_id by writing an empty password. load_data then colours that
    ''' row DarkKhaki, and setting a new password through edit turns the user back on.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_disable.Click
        Dim ramz As String = ""
        Dim id As String = lbl_id.Text
        Dim sdt As New DataSet
        Dim cmd As New SqlCommand
        Dim adp As New SqlDataAdapter
        cmd.CommandText = "update tbl_users set pass=@pass where id=@id"
        cmd.Parameters.Clear()
        cmd.Parameters.Add("@ID", SqlDbType.NVarChar).Value = id.ToString
        cmd.Parameters.Add("@pass", SqlDbType.NVarChar).Value = ramz.ToString
        connect()
        cmd.Connection = con

        con.Open()
        cmd.ExecuteNonQuery()

        con.Close()
        MessageBox.Show("کاربر مورد نظر غیرفعال شد، به منظور فعالسازی مجدد کافیست برای او یک رمز عبور تعریف نمایید", msg_str.title_msg_info)
        ' Reloading the grid is what shows the new DarkKhaki colour on the disabled user's row.
        load_data()
    End Sub
End Class
