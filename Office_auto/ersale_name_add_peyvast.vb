' Manages the extra attachments of one record in tbl_name_zamime. It lists them in a grid, deletes
' one when a row is clicked and the user confirms, and uploads a chosen file as binary data. The
' shared connection con gets its connection string from connect before each open, and it is closed
' after each command, including in every catch. load_data filters on the id shown on the
' ersale_name form and skips rows whose noe_sanad is 'asl'. The delete and upload handlers both
' call it afterwards, so the grid shows the current rows.
Imports System.Data.SqlClient
Imports System.IO

Public Class ersale_name_add_peyvast
    ''' <summary>
    ''' Single connection reused by all handlers; each one opens and closes it around its own
    ''' command.
    ''' </summary>
    Dim con As New SqlConnection
    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub

    Private Sub ersale_name_add_peyvast_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
        ' Fills the grid at once, so the attachments of the selected record appear when the form
        ' opens.
        Call load_data()
    End Sub
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        Try
            ' A header click has no row to delete.
            If e.RowIndex < 0 Then Exit Sub
            ' Column 0 holds the hidden id column set up in load_data; the value is copied to a
            ' label and then read back as the key to delete.
            Dim i As Integer = DataGridView2.CurrentRow.Index
            lbl_peyvast_id.Text = DataGridView2.Item(0, i).Value
            Dim answer As Integer
            answer = MsgBox("آیا مایل به حذف پیوست می باشید؟", MsgBoxStyle.OkCancel, title_msg_buzz)
            ' Only OK deletes; Cancel leaves both the row and the grid unchanged.
            If answer = DialogResult.OK Then
                Dim id As String = lbl_peyvast_id.Text

                Dim dtst As New DataSet
                Dim cmd As New SqlCommand
                Dim dta As New SqlDataAdapter

                cmd.CommandText = "delete from tbl_name_zamime where id=@id"
                cmd.Parameters.Clear()
                cmd.Parameters.Add("@ID", SqlDbType.NVarChar).Value = id.ToString()
                Call connect()
                cmd.Connection = con
                con.Open()
                cmd.ExecuteNonQuery()
                con.Close()
                MessageBox.Show(del_ok, title_msg_info)
                ' Reloads the grid so the deleted row disappears.
                Me.load_data()
            End If
        Catch ex As Exception
            ' Closing here keeps con usable by the next handler if the command failed after Open.
            con.Close()
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Sub load_data()
        Try
            Dim dts As New DataSet
            Dim cmd As New SqlCommand
            Dim dta As New SqlDataAdapter
            Dim sel_name_id As String
            ' The parent record id is read from the ersale_name form, so that form must hold the
            ' current selection when this runs.
            sel_name_id = ersale_name.lbl_id.Text

            Call connect()
            dts.Clear()
            cmd.Parameters.Clear()

            ' Rows with noe_sanad 'asl' are left out, so only the other attachments appear;
            ' File_sanad is not selected, which keeps the binary data out of the grid.
            cmd.CommandText = "SELECT id,tbl_name_moshakhasat_id,noe_sanad,name_sanad From tbl_name_zamime where noe_sanad<>'asl' and tbl_name_moshakhasat_id=@tbl_name_moshakhasat_id"
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = sel_name_id.ToString
            cmd.Connection = con
            dta.SelectCommand = cmd
            dta.SelectCommand.Connection = con

            con.Open()
            dta.Fill(dts, "tbl_name_zamime")
            con.Close()

            DataGridView2.DataSource = dts
            DataGridView2.DataMember = "tbl_name_zamime"
            ' Column positions follow the SELECT order; id and the parent id are hidden but still
            ' present, which the cell click handler relies on.
            With DataGridView2
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).HeaderText = "نوع فایل"
                .Columns(3).HeaderText = "نام فایل"
                .Columns(2).Width = 150
                .Columns(3).Width = 550
            End With
        Catch ex As Exception
            con.Close()
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            Dim mySize As Long
            Dim myfilesize As System.IO.FileInfo

            ProgressBar1.Value = 0
            ProgressBar1.PerformStep()
            With OpenFileDialog1
                .Title = "انتخاب فایل"
                .FileName = ""
            End With
            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                myfilesize = New System.IO.FileInfo(OpenFileDialog1.FileName)
                ' The Double quotient is rounded up into a Long: 2,600,000 bytes gives 3, and 400,000
                ' bytes gives 1.
                mySize = Math.Ceiling(myfilesize.Length / 1000000)

                ' main.lbl_file_size.Text holds the limit in whole megabytes and is converted
                ' implicitly for the comparison; with a limit of 2, a 2,600,000-byte file (size 3)
                ' is refused.
                If mySize > main.lbl_file_size.Text Then
                    MessageBox.Show("حجم فایل انتخاب شده بیش از محدودیت تعیین شده توسط مدیر است، حد اکثر حجم مجاز فایل: " & main.lbl_file_size.Text & "MB" & Environment.NewLine & "حجم فایل شما: " & mySize & "MB")
                Else
                    ProgressBar1.PerformStep()
                    ' The parent id for the insert comes from this form's own label, not from the
                    ' ersale_name label that load_data filters on.
                    Dim moshakhasat_id As String = lbl_moshakhasat_id.Text
                    Dim noe_sanad As String = "فایل ضمیمه"
                    Dim name_sanad As String = Path.GetFileName(OpenFileDialog1.FileName)
                    Dim file_path As String = OpenFileDialog1.FileName
                    Dim file As Byte()
                    Using fs As New FileStream(file_path, FileMode.Open, FileAccess.Read)
                        Dim br As New BinaryReader(fs)
                        ' The whole file is held in memory; a length above Int32.MaxValue makes
                        ' ToInt32 throw, and the catch reports it.
                        file = br.ReadBytes(Convert.ToInt32((fs.Length)))
                    End Using
                    ProgressBar1.PerformStep()
                    Dim dtst As New DataSet
                    Dim cmd As New SqlCommand
                    Dim dta As New SqlDataAdapter
                    cmd.CommandText = "insert into tbl_name_zamime (tbl_name_moshakhasat_id,noe_sanad,name_sanad,File_sanad) values (@tbl_name_moshakhasat_id,@noe_sanad,@name_sanad,@File_sanad)"
                    cmd.Parameters.Clear()
                    cmd.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = moshakhasat_id.ToString()
                    cmd.Parameters.Add("@noe_sanad", SqlDbType.NVarChar).Value = noe_sanad.ToString()
                    ' Only the last 49 characters of the name are kept, so a 60-character name
                    ' loses its first 11 and keeps its extension.
                    cmd.Parameters.Add("@name_sanad", SqlDbType.NVarChar).Value = Microsoft.VisualBasic.Right(name_sanad.ToString, 49)
                    cmd.Parameters.Add("@File_sanad", SqlDbType.Binary).Value = file
                    ProgressBar1.PerformStep()
                    Call connect()
                    ProgressBar1.PerformStep()
                    cmd.Connection = con
                    con.Open()
                    ProgressBar1.PerformStep()
                    cmd.ExecuteNonQuery()
                    ProgressBar1.PerformStep()
                    con.Close()
                    ProgressBar1.PerformStep()
                End If
            Else
                MessageBox.Show("فایل انتخاب نشد")
            End If
            ' Runs whether a file was uploaded, refused or not chosen, so the grid is refreshed in
            ' every case.
            Call load_data()
            ProgressBar1.PerformStep()

        Catch ex As Exception
            con.Close()
            ' Adds a hint about long file names to every error message.
            MessageBox.Show(ex.Message & Environment.NewLine & "ممکن است نام فایل طولانی باشد")

        End Try
    End Sub

End Class
