Imports System.Data.SqlClient
Imports System.IO

Public Class eghdamat

    ''' <summary>
    ''' Shared connection for every command in the form; each operation resets its connection
    ''' string, opens it just around one command and closes it again, including in the Catch blocks.
    ''' </summary>
    Dim con As New SqlConnection
   
    Private Sub connect()
        ' Called before every Open so the connection always uses the current connectiondb.con_str;
        ' setting ConnectionString is only allowed while the connection is closed, which the
        ' close-after-each-command pattern keeps true.
        con.ConnectionString = connectiondb.con_str
    End Sub

    Private Sub eghdamat_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Closing this form brings the open_work form back, whose labels and selected record this
        ' form reads throughout.
        open_work.Show()
    End Sub

    Private Sub eghdamat_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
        ' The title labels are copied from open_work, so open_work must already hold the selected
        ' record when this form loads.
        lbl_name_name.Text = open_work.lbl_name_name.Text
        Label5.Text = open_work.lbl_shomare_dabirkhane.Text
        Label3.Text = open_work.lbl_tarikh_dabirkhane.Text
        ' Data is bound before the delete button column is added, so the button column lands after
        ' the 11 query columns at index 11, the index the cell-click handler tests.
        load_data()
        load_auto_complete()
        Dim del As New DataGridViewButtonColumn()
        DataGridView1.Columns.Add(del)
        del.HeaderText = "حذف"
        del.Text = "حذف"
        del.UseColumnTextForButtonValue = True
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Action text must be at least 2 characters.
        If txt_matn.Text.Length < 2 Then
            MessageBox.Show("متن اقدام را وارد نمایید", msg_str.title_msg_info)
            Exit Sub
        End If
        '-------------------------------------------------------------------------------
        If TextBox1.TextLength < 3 OrElse Not CheckBox1.Checked Then

            Try
                '--------------------------------------------------------------------------------------------
                Dim dt As New DataSet
                Dim MyCommand As New SqlCommand
                Dim adp As New SqlDataAdapter
                ' moshakhasat_id links the action to the record open in open_work, karbar_id is
                ' the logged-in user and edate is the date shown on main.
                MyCommand.CommandText = "INSERT into tbl_eghdamat (moshakhasat_id,karbar_id,edate,matn_eghdam,file_name) values (@moshakhasat_id,@karbar_id,@edate,@matn_eghdam,'فاقد پیوست')"
                MyCommand.Parameters.Clear()
                MyCommand.Parameters.Add("@moshakhasat_id", SqlDbType.NVarChar).Value = open_work.lbl_moshakhasat_id.Text.ToString()
                MyCommand.Parameters.Add("@karbar_id", SqlDbType.NVarChar).Value = login.txt_user.Text.ToString
                MyCommand.Parameters.Add("@edate", SqlDbType.NVarChar).Value = main.lbl_date.Text.ToString
                MyCommand.Parameters.Add("@matn_eghdam", SqlDbType.NVarChar).Value = txt_matn.Text.ToString

                connect()
                MyCommand.Connection = con
                con.Open()
                MyCommand.ExecuteNonQuery()
                con.Close()
                MessageBox.Show(msg_str.save_msg, msg_str.title_msg_info)
                load_data()
            Catch ex As Exception
                MessageBox.Show(ex.Message(), "خطای زیر رخ داده است")
                con.Close()
            End Try
        Else
            Try
                '--------------------------------------------------------------------------------------
                Dim dt As New DataSet
                Dim MyCommand As New SqlCommand
                Dim adp As New SqlDataAdapter
                Dim FileName As String = TextBox2.Text
                Dim New_Name = TextBox1.Text
                Dim tempBytes As Byte()
                Using fStream As New FileStream(New_Name, FileMode.Open, FileAccess.Read)
                    Using bRead As New BinaryReader(fStream)
                        ' The whole file is read into memory; a file longer than Int32.MaxValue
                        ' bytes makes Convert.ToInt32 throw, and a missing or locked file throws
                        ' when opened, both landing in the Catch below.
                        tempBytes = bRead.ReadBytes(Convert.ToInt32(fStream.Length))
                    End Using
                End Using

                MyCommand.CommandText = "INSERT into tbl_eghdamat ( moshakhasat_id, karbar_id, edate, matn_eghdam, files, file_name) values (@moshakhasat_id,@karbar_id,@edate,@matn_eghdam,@files,@file_name)"
                MyCommand.Parameters.Clear()
                MyCommand.Parameters.Add("@moshakhasat_id", SqlDbType.NVarChar).Value = open_work.lbl_moshakhasat_id.Text.ToString()
                MyCommand.Parameters.Add("@karbar_id", SqlDbType.NVarChar).Value = login.txt_user.Text.ToString
                MyCommand.Parameters.Add("@edate", SqlDbType.NVarChar).Value = main.lbl_date.Text.ToString
                MyCommand.Parameters.Add("@matn_eghdam", SqlDbType.NVarChar).Value = txt_matn.Text.ToString
                MyCommand.Parameters.Add("@files", SqlDbType.Binary).Value = tempBytes
                ' FileName is only the name part shown in TextBox2, while TextBox1 held the full
                ' path that was read.
                MyCommand.Parameters.Add("@file_name", SqlDbType.NVarChar).Value = FileName

                connect()
                MyCommand.Connection = con
                con.Open()
                MyCommand.ExecuteNonQuery()
                con.Close()
                MessageBox.Show(msg_str.save_msg, msg_str.title_msg_info)
                ' Reloading shows the new row and also refreshes the auto-complete list with the
                ' new text.
                load_data()
            Catch ex As Exception
                MessageBox.Show(ex.Message(), "خطای زیر رخ داده است")
                con.Close()
            End Try
        End If

    End Sub

    Sub load_data()
        Try
            '--------------------------------------------------------------------------------------------
            Dim dt As New DataSet
            Dim MyCommand As New SqlCommand
            Dim adp As New SqlDataAdapter
            Dim uname As String = login.txt_user.Text
            '-----------------------------
            connect()
            dt.Clear()
            MyCommand.Parameters.Clear()

            ' Column order here fixes the grid indexes used everywhere else: 0 to 2 are user name,
            ' family and position, 3 to 5 record details, 6 edate, 7 text, 8 moshakhasat_id, 9
            ' file_name and 10 ID.
            MyCommand.CommandText = "SELECT dbo.tbl_users.name, dbo.tbl_users.family, dbo.tbl_users.semat, dbo.tbl_name_moshakhasat.mozoo, dbo.tbl_name_moshakhasat.sh_name, dbo.tbl_name_moshakhasat.date_name, dbo.tbl_eghdamat.edate, dbo.tbl_eghdamat.matn_eghdam, dbo.tbl_eghdamat.moshakhasat_id, " &
            "dbo.tbl_eghdamat.file_name,  dbo.tbl_eghdamat.ID " &
            "FROM  dbo.tbl_eghdamat INNER JOIN " &
            "dbo.tbl_name_moshakhasat ON dbo.tbl_eghdamat.moshakhasat_id = dbo.tbl_name_moshakhasat.ID INNER JOIN " &
            "dbo.tbl_users ON dbo.tbl_eghdamat.karbar_id = dbo.tbl_users.ID " &
            "where moshakhasat_id=@moshakhasat_id order by edate"

            MyCommand.Parameters.Clear()
            MyCommand.Parameters.Add("@moshakhasat_id", SqlDbType.NVarChar).Value = open_work.lbl_moshakhasat_id.Text.ToString()
            MyCommand.Connection = con
            adp.SelectCommand = MyCommand
            adp.SelectCommand.Connection = con
            con.Open()
            ' The table is named "tbl_name_moshakhasat" inside the DataSet, and DataMember below
            ' must use the same name for the grid to show it.
            adp.Fill(dt, "tbl_name_moshakhasat")
            con.Close()
            DataGridView1.DataSource = dt
            DataGridView1.DataMember = ("tbl_name_moshakhasat")

            ' Rebinding can leave the button column before the data columns; removing and
            ' re-adding it moves it to the end so it stays at index 11.
            Dim btnCol As DataGridViewColumn = Nothing
            For Each col As DataGridViewColumn In DataGridView1.Columns
                If TypeOf col Is DataGridViewButtonColumn Then btnCol = col
            Next
            If btnCol IsNot Nothing Then
                DataGridView1.Columns.Remove(btnCol)
                DataGridView1.Columns.Add(btnCol)
            End If

            With DataGridView1
                ' Indexes 3, 4, 5 and 8 hide record details that are the same on every row of this
                ' filtered list; 10 hides the ID, which is still read by the double-click,
                ' retrieval and delete code.
                .Columns(3).Visible = False
                .Columns(4).Visible = False
                .Columns(5).Visible = False
                .Columns(8).Visible = False
                .Columns(10).Visible = False

                .Columns(0).HeaderText = "نام"
                .Columns(1).HeaderText = "نام خانوادگی"
                .Columns(2).HeaderText = "سمت"

                .Columns(6).HeaderText = "تاریخ اقدام"
                .Columns(7).HeaderText = "شرح"
                .Columns(9).HeaderText = "فایل پیوست"

                .Columns(1).FillWeight = 120
                .Columns(6).FillWeight = 90
                .Columns(7).FillWeight = 230
                .Columns(9).FillWeight = 100
            End With

            load_auto_complete()

        Catch ex As Exception
            MessageBox.Show(ex.Message(), "خطای زیر رخ داده است")
            con.Close()
            ' On any load failure the error is shown, the connection is closed and
            ' login.update_soft is called.
            login.update_soft()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the suggestion list for the action text box from every action text the current user
    ''' has saved, across all records, so earlier wording can be reused.
    ''' </summary>
    Public Sub load_auto_complete()
        Try
            Dim dt As New DataSet
            Dim MyCommand As New SqlCommand
            Dim adp As New SqlDataAdapter

            connect()
            dt.Clear()
            MyCommand.Parameters.Clear()
            MyCommand.CommandText = "SELECT matn_eghdam From tbl_eghdamat where karbar_id=@karbar_id"


            MyCommand.Parameters.Clear()
            MyCommand.Parameters.Add("@karbar_id", SqlDbType.NVarChar).Value = login.txt_user.Text

            MyCommand.Connection = con
            adp.SelectCommand = MyCommand
            adp.SelectCommand.Connection = con
            con.Open()
            adp.Fill(dt, "tbl_eghdamat")
            con.Close()

            Dim mycustomsource As New AutoCompleteStringCollection()
            ' Each row adds one entry, repeated texts included; with no rows the list is empty and
            ' no suggestions appear.
            For x As Integer = 0 To dt.Tables(0).Rows.Count - 1

                mycustomsource.Add(dt.Tables(0).Rows(x).Item(0).ToString())
            Next
            txt_matn.AutoCompleteSource = AutoCompleteSource.CustomSource
            txt_matn.AutoCompleteCustomSource = mycustomsource
            txt_matn.AutoCompleteMode = AutoCompleteMode.Suggest

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        ' The file picker and path box can be used only while attaching is checked; the save
        ' handler checks the same box.
        If (CheckBox1.Checked) Then
            Button2.Enabled = True
            TextBox1.Enabled = True
        Else
            Button2.Enabled = False
            TextBox1.Enabled = False
        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Picking C:\docs\a.pdf puts "a.pdf" into TextBox2 as the stored name and the full path
        ' into TextBox1 for reading; cancelling leaves both unchanged.
        Dim dlg As OpenFileDialog = New OpenFileDialog
        With dlg
            .Title = "انتخاب فایل"
            .FileName = ""
        End With
        If (dlg.ShowDialog = DialogResult.OK) Then
            TextBox2.Text = Path.GetFileName(dlg.FileName)
            TextBox1.Text = dlg.FileName
        End If
    End Sub


    Private Shared Function RetrieveFile(filename As String) As Byte()
        ' The record ID comes from column 10 of the current row of the form's default instance
        ' grid, so a row must be current there.
        Dim eghdam_id As Integer = CType(My.Forms.eghdamat.DataGridView1.Item(10, (My.Forms.eghdamat.DataGridView1.CurrentRow.Index)).Value, Integer)
        Dim cnn As New SqlConnection(connectiondb.con_str)
        Dim cmd As New SqlCommand("SELECT * From tbl_eghdamat where id=@id", cnn)
        cmd.Parameters.AddWithValue("@id", eghdam_id)

        Dim ms As New MemoryStream()
        cnn.Open()
        Try
            ' SequentialAccess streams the row, so the binary value is read in pieces from column
            ' ordinal 5 of the table's own column order; if no row or a NULL value is found, the
            ' call throws and the exception goes to the caller after the connection is closed.
            Dim reader As SqlDataReader = cmd.ExecuteReader(CommandBehavior.SequentialAccess)
            reader.Read()

            ' The loop copies 256 bytes at a time and stops at the first short read: a 600-byte
            ' file gives 256, 256 and 88, while a 512-byte file gives 256, 256 and then 0, which
            ' writes nothing and ends.
            Const chunkSize As Integer = 256
            Dim fieldOffset As Long = 0
            While True
                Dim outbytes As Byte() = New Byte(chunkSize - 1) {}
                Dim bytesRead As Long = reader.GetBytes(5, fieldOffset, outbytes, 0, chunkSize)
                ms.Write(outbytes, 0, CInt(bytesRead))
                fieldOffset += bytesRead

                If bytesRead <> chunkSize Then
                    Exit While
                End If
            End While
        Finally
            cnn.Close()
        End Try

        Dim res As Byte() = ms.ToArray()
        ms.Dispose()
        Return res

    End Function


    ''' <summary>
    ''' Double-clicking a row writes its stored attachment to a file and opens it with the program
    ''' the system associates with it.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        ' TopMost is turned off so the opened file's window is not kept beneath this form.
        Me.TopMost = False
        Dim row As Integer = DataGridView1.CurrentRow.Index
        Try
            Dim id As Integer = CType(DataGridView1.Item(10, row).Value, Integer)
            Dim attachName As String = Path.GetFileName(Convert.ToString(DataGridView1.Item(9, row).Value))
            ' The temp name puts the ID before the file name, so ID 42 with "a.pdf" becomes
            ' "temp\42a.pdf" under the program folder; that folder must exist, or creating the
            ' file throws and the error message below is shown.
            Dim tempPath As String = My.Application.Info.DirectoryPath & "\temp\" & id & attachName
            Using fs As New FileStream(tempPath, FileMode.Create, FileAccess.Write)
                Dim imgBytes() As Byte
                imgBytes = RetrieveFile(id & DataGridView1.Item(9, row).Value)

                fs.Write(imgBytes, 0, imgBytes.Length)
                fs.Flush()
                fs.Close()
            End Using
            Process.Start(tempPath)
        Catch ex As Exception
            ' Rows saved without an attachment fail during retrieval and end here with the message
            ' plus the exception text.
            MessageBox.Show("برنامه قادر به فراخوانی فایل ضمیمه نیست شاید فایلی ضمیمه نشده است" & Environment.NewLine & ex.Message)
            con.Close()
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        ' The report header and company name are saved into settings before the report form is
        ' shown, so the values are persisted by then.
        My.Settings.rep_header = "لیست اقدامات " & open_work.lbl_name_name.Text & "/ شماره ی " & open_work.lbl_shomare_dabirkhane.Text & " - " + open_work.lbl_tarikh_dabirkhane.Text
        My.Settings.name_sherkat = main.lbl_sherkat_name.Text
        My.Settings.Save()
        eghdamat_name.Show()
        eghdamat_name.Focus()
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' Bound to CellClick; index 11 is the delete button column that load_data keeps last.
        If (e.ColumnIndex = 11) AndAlso DataGridView1.CurrentRow IsNot Nothing Then
            Dim row As Integer = DataGridView1.CurrentRow.Index
            ' Only the user whose ID text is exactly "1" may delete; everyone else gets a message
            ' and nothing is removed.
            If login.txt_user.Text <> "1" Then
                MessageBox.Show("صرفا کاربر شماره 1 ، قادر به حذف اقدامات می باشد")
                Exit Sub
            End If

            Dim msg As Integer
            msg = MsgBox(msg_str.del_msg, MsgBoxStyle.OkCancel, msg_str.title_msg_buzz)
            ' MsgBox returns 1 for OK, so Cancel or closing the box skips the delete.
            If msg = 1 Then
                Try
                    ' The row ID from hidden column 10 is read as text and passed as an NVarChar
                    ' parameter.
                    Dim ID As String = CStr(DataGridView1.Item(10, row).Value)
                    '--------------------------------------------------------------------------------------------
                    Dim dt As New DataSet
                    Dim MyCommand As New SqlCommand
                    Dim adp As New SqlDataAdapter
                    MyCommand.CommandText = "delete from tbl_eghdamat where id=@id"
                    MyCommand.Parameters.Clear()
                    MyCommand.Parameters.Add("@ID", SqlDbType.NVarChar).Value = ID.ToString()
                    connect()
                    MyCommand.Connection = con
                    con.Open()
                    MyCommand.ExecuteNonQuery()
                    con.Close()
                    MessageBox.Show(msg_str.del_ok, msg_str.title_msg_info)

                    ' Reloading removes the deleted row from the grid and refreshes the
                    ' suggestions.
                    load_data()
                Catch ex As Exception
                    MessageBox.Show(msg_str.error_msg & System.Environment.NewLine & ex.Message, msg_str.title_msg_info)
                    con.Close()

                End Try
            End If

        End If
    End Sub
End Class
