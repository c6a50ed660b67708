' Lists the attachment rows from tbl_name_zamime linked to the id held in lbl_moshakhasat_id and
' lets the user open or save one. load_data binds the grid. A double-click or Button1 copies the
' selected row's id into lbl_id, and RetrieveFile then reads that row's binary content from the
' database in chunks. The double-click path writes the bytes under a temp folder beside the
' executable and launches the file. Button1 writes them to a path the user chooses and launches
' that. ProgressBar1 is reset and stepped along both paths, including from inside RetrieveFile.
#Region "IMPORTS"
Imports System.Data.SqlClient
Imports System.IO
#End Region
Public Class open_table_payvast
#Region "CONNECTION"
    ''' <summary>
    ''' Shared by connect and load_data; RetrieveFile opens its own connection instead.
    ''' </summary>
    Dim CON As New SqlConnection
    ''' <summary>
    ''' Closes first because ConnectionString can only be changed while the connection is closed;
    ''' calling it on an already closed connection does no harm.
    ''' </summary>
    Private Sub connect()
        CON.Close()
        CON.ConnectionString = connectiondb.con_str
    End Sub
#End Region
    Public Sub load_data()
        Try
            Dim DT As New DataSet
            Dim CMD As New SqlCommand
            Dim AD As New SqlDataAdapter
            Dim lbl As String
            lbl = lbl_moshakhasat_id.Text
            connect()
            DT.Clear()
            CMD.Parameters.Clear()
            ' The grid's column indexes below follow this column order, so changing the select
            ' list means changing the With block too.
            CMD.CommandText = "SELECT id,tbl_name_moshakhasat_id,noe_sanad,name_sanad From tbl_name_zamime where tbl_name_moshakhasat_id=@tbl_name_moshakhasat_id"
            CMD.Parameters.Clear()
            CMD.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = lbl.ToString()
            CMD.Connection = CON
            AD.SelectCommand = CMD
            AD.SelectCommand.Connection = CON
            CON.Open()
            AD.Fill(DT, "tbl_name_zamime")
            CON.Close()
            DataGridView1.DataSource = (DT)
            DataGridView1.DataMember = "tbl_name_zamime"
            With DataGridView1
                .Columns(2).Width = 130
                .Columns(3).Width = 130
                ' Columns 0 and 1 hold the row id and the parent id; they stay bound but hidden,
                ' so the open and save handlers can still read the id from column 0.
                .Columns(0).Visible = 0
                .Columns(1).Visible = 0
                .Columns(2).HeaderText = "نوع فایل"
                .Columns(3).HeaderText = "نام فایل"
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub open_table_payvast_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Gives focus back to whichever related form is still open; open_work is reshown only when
        ' none of the four forms named here is visible.
        If payam_ersal_shode.Visible Or payam_view.Visible Then
            payam_ersal_shode.TopMost = True
            payam_view.TopMost = True
        ElseIf mortabet.Visible Or peygiri_ersali.Visible Then
        Else
            open_work.Show()
            open_work.TopMost = True
        End If
        ' Runs after the block above, so when peygiri_pasokh is visible open_work may be shown and
        ' then closed again within the same event.
        If peygiri_pasokh.Visible Then
            peygiri_pasokh.TopMost = True
            peygiri_pasokh.WindowState = FormWindowState.Normal
            peygiri_pasokh.Focus()
            open_work.Close()
        End If
        If peygiri_ersali.Visible Then
            peygiri_ersali.TopMost = True
        End If
    End Sub
 
    Private Sub open_table_payvast_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    End Sub

    Private Sub open_table_payvast_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
        ' Cleared so that this form is not kept behind the main window.
        main.TopMost = False
        load_data()
    End Sub
    ''' <summary>
    ''' The row is chosen by the id in the default instance's lbl_id, so callers must set lbl_id
    ''' before calling; the filename argument does not enter the query.
    ''' </summary>
    Private Shared Function RetrieveFile(ByVal filename As String) As Byte()
        Dim connectionString As String = connectiondb.con_str
        Using connection As New SqlConnection(connectionString)
        Dim command As New SqlCommand("SELECT * From tbl_name_zamime where id=@id", connection)
        command.Parameters.AddWithValue("@id", open_table_payvast.lbl_id.Text)
        command.CommandTimeout = 420 'will wait for 7 minutes
        open_table_payvast.ProgressBar1.PerformStep()
        connection.Open()
        open_table_payvast.ProgressBar1.PerformStep()
        ' SequentialAccess streams the row, so column 4 (the fifth column of SELECT *) must be
        ' read in ascending order; if no row matches, Read returns False and GetBytes throws to
        ' the caller's handler.
        Using reader As SqlDataReader = command.ExecuteReader(CommandBehavior.SequentialAccess)
        reader.Read()
        Dim data() As Byte
        Dim ms As New MemoryStream()
        Dim size As Int64 = 0
        Dim bytesread As Long
        open_table_payvast.ProgressBar1.PerformStep()
        ' Reads 256 bytes at a time and stops at the first short read: a 600-byte value reads 256,
        ' 256, then 88 and stops with size 600, while a 512-byte value needs a third read that
        ' returns 0.
        Do
            data = New Byte((256) - 1) {}
            bytesread = reader.GetBytes(4, size, data, 0, 256)
            ms.Write(data, 0, bytesread)
            size = size + bytesread
            If bytesread <> 256 Then
                Exit Do
            End If
        Loop
        connection.Close()
        open_table_payvast.ProgressBar1.PerformStep()
        Dim filedata() As Byte = ms.ToArray()
        ms.Dispose()
        Return filedata
        End Using
        End Using
    End Function
    Private Sub DataGridView1_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick
        Try
            ProgressBar1.Value = 0
            Dim selected As Integer = DataGridView1.CurrentRow.Index
            lbl_id.Text = DataGridView1.Item(0, selected).Value
            ProgressBar1.PerformStep()
            Dim tempDir As String = Path.GetFullPath(My.Application.Info.DirectoryPath & "\temp\")
            Dim tempFile As String = Path.GetFullPath(tempDir & lbl_id.Text & DataGridView1.Item(3, selected).Value)
            ' GetFullPath resolves relative segments in the stored file name, so a name that would
            ' land outside the temp folder is refused before anything is written.
            If Not tempFile.StartsWith(tempDir, StringComparison.OrdinalIgnoreCase) Then
                Throw New UnauthorizedAccessException()
            End If
            ' The temp folder must already exist; if it does not, creating the stream throws and
            ' the handler shows the message.
            Using fs As New FileStream(tempFile, FileMode.Create, FileAccess.Write)
            Dim data() As Byte = RetrieveFile(lbl_id.Text & DataGridView1.Item(3, selected).Value)
            fs.Write(data, 0, data.Length)
            fs.Flush()
            fs.Close()
            End Using
            ProgressBar1.PerformStep()
            ' Opens the file with whatever program the shell associates with its extension.
            Process.Start(tempFile)
            ProgressBar1.PerformStep()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ProgressBar1.Value = 0
            Dim selected As Integer = DataGridView1.CurrentRow.Index
            lbl_id.Text = DataGridView1.Item(0, selected).Value
            ProgressBar1.PerformStep()
            With SaveFileDialog1
                .Title = "انتخاب مسیر"
                ' Suggests the same id-prefixed name that the double-click path uses for temp
                ' copies.
                .FileName = lbl_id.Text & DataGridView1.Item(3, selected).Value
            End With
            ProgressBar1.PerformStep()
            If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Using fs As New FileStream(SaveFileDialog1.FileName, FileMode.Create, FileAccess.Write)
                Dim data() As Byte = RetrieveFile(lbl_id.Text & DataGridView1.Item(3, selected).Value)
                fs.Write(data, 0, data.Length)
                fs.Flush()
                fs.Close()
                End Using
                ProgressBar1.PerformStep()
                Process.Start(SaveFileDialog1.FileName)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
