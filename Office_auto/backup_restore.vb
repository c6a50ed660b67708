Imports System.Data.SqlClient
Public Class backup_restore
    Private Sub backup_restore_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Uses the icon of main's default instance.
        Me.Icon = main.Icon
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        With SaveFileDialog1
            .Title = "انتخاب مسیر فایل پشتیبان"
            ' With DefaultExt set, a file name typed without an extension gets .bck added.
            .DefaultExt = "bck"
            .Filter = "BackUp files (*.BCK)|*.BCK"
        End With
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            backup(SaveFileDialog1.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Writes the backup that main's restore reads back. Like RESTORE, BACKUP takes the path on
    ''' the SQL Server machine.
    ''' </summary>
    Public Sub backup(ByVal path As String)
        Dim cmd As New SqlCommand
        cmd.Connection = New SqlConnection(connectiondb.con_str)
        cmd.CommandText = "BACKUP DATABASE office_auto TO DISK = @path"
        Try
            cmd.Parameters.AddWithValue("@path", path)
            cmd.Connection.Open()
            ' ExecuteNonQuery waits until the server finishes writing the file, so the window
            ' stays blocked for the whole backup.
            cmd.ExecuteNonQuery()
            MessageBox.Show("فایل پشتیبان با موفقیت ایجاد شد", msg_str.title_msg_info)
        Catch ex As Exception
            MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
        Finally
            ' Runs on both success and failure. Closing a connection whose Open failed does
            ' nothing.
            cmd.Connection.Close()
        End Try
    End Sub
End Class
