Imports System.Data.SqlClient
Imports System.IO
Public Class open_peyvast_peygiri
    ''' <summary>
    ''' Form-level connection used by load_data; save_file opens its own connection.
    ''' </summary>
    Dim CON As New SqlConnection
    Private Sub connect()
        ' ConnectionString can only be changed while the connection is closed.
        CON.Close()
        CON.ConnectionString = connectiondb.con_str
    End Sub
    ''' <summary>
    ''' Lists the files saved with the answers to the follow-ups of the letter in lbl_moshakhasat_id.
    ''' </summary>
    Public Sub load_data()
        Try
            Dim DT As New DataSet
            Dim CMD As New SqlCommand
            Dim AD As New SqlDataAdapter
            connect()
            DT.Clear()
            CMD.Parameters.Clear()
            ' File_sanad is left out, so the grid loads only names and types; the bytes are
            ' fetched one row at a time in save_file.
            CMD.CommandText = "SELECT id,tbl_name_moshakhasat_id,noe_sanad,name_sanad From tbl_peygiri_zamime where tbl_name_moshakhasat_id=@tbl_name_moshakhasat_id"
            CMD.Parameters.AddWithValue("@tbl_name_moshakhasat_id", lbl_moshakhasat_id.Text)
            CMD.Connection = CON
            AD.SelectCommand = CMD
            AD.SelectCommand.Connection = CON
            CON.Open()
            AD.Fill(DT, "tbl_peygiri_zamime")
            CON.Close()
            DataGridView1.DataSource = (DT)
            DataGridView1.DataMember = "tbl_peygiri_zamime"
            With DataGridView1
                ' Indexes follow the SELECT column order; the two id columns stay hidden.
                .Columns(2).Width = 130
                .Columns(3).Width = 130
                .Columns(0).Visible = 0
                .Columns(1).Visible = 0
                .Columns(2).HeaderText = "نوع فایل"
                .Columns(3).HeaderText = "نام فایل"
            End With
        Catch ex As Exception
            CON.Close()
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' load_data runs on Load and reads lbl_moshakhasat_id, so the caller must set it before
    ''' showing the form.
    ''' </summary>
    Private Sub open_peyvast_peygiri_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
        load_data()
    End Sub

    ''' <summary>
    ''' Writes the stored file of the current row to file_name.
    ''' </summary>
    Public Sub save_file(ByVal file_name As String)
        ' Throws when no row is current; both callers catch the exception and show its message.
        Dim selected As Integer = DataGridView1.CurrentRow.Index
        lbl_id.Text = DataGridView1.Item(0, selected).Value
        Dim cmd As New SqlCommand("SELECT File_sanad From tbl_peygiri_zamime where id=@id", New SqlConnection(connectiondb.con_str))
        cmd.Parameters.AddWithValue("@id", lbl_id.Text)
        cmd.Connection.Open()
        ' No matching row makes data Nothing and WriteAllBytes throws, which the callers report.
        Dim data() As Byte = cmd.ExecuteScalar()
        cmd.Connection.Close()
        File.WriteAllBytes(file_name, data)
    End Sub

    Private Sub DataGridView1_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick
        Try
            Dim selected As Integer = DataGridView1.CurrentRow.Index
            Dim tempDir As String = Path.GetFullPath(My.Application.Info.DirectoryPath & "\temp\")
            ' Prefixing the id keeps files with the same name from overwriting each other.
            Dim tempFile As String = Path.GetFullPath(tempDir & DataGridView1.Item(0, selected).Value & DataGridView1.Item(3, selected).Value)
            ' GetFullPath resolves any ".." in the stored name, so a path ending outside temp is
            ' refused before anything is written. The temp folder is not created here; a missing
            ' folder also ends in the message.
            If Not tempFile.StartsWith(tempDir, StringComparison.OrdinalIgnoreCase) Then
                Throw New UnauthorizedAccessException()
            End If
            save_file(tempFile)
            Process.Start(tempFile)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim selected As Integer = DataGridView1.CurrentRow.Index
            With SaveFileDialog1
                .Title = "انتخاب مسیر"
                ' Suggests the same id-plus-name default as the temp copy; the user chooses the
                ' folder.
                .FileName = DataGridView1.Item(0, selected).Value & DataGridView1.Item(3, selected).Value
            End With
            If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                save_file(SaveFileDialog1.FileName)
                ' The saved file opens in the program associated with its extension.
                Process.Start(SaveFileDialog1.FileName)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
