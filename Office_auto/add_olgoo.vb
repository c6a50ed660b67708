' A Windows form that keeps Word templates as binary rows in the tbl_olgoo table and lets the user
' preview, store, list, delete, export and group them. The path picked in btn_olgoo_Click is kept
' in lbl_path, and both the Word preview and the insert read it from there. Every command on the
' form-level connection first calls connect(), which resets it. After each insert or delete,
' load_data refreshes the grid. A row's id sits in column 0 of the grid; CellClick copies it into
' Label5 for deletion, and export and double-click read it straight from the grid.
Imports System.Data.SqlClient
Imports System.IO
Public Class add_olgoo
    ''' <summary>
    ''' One shared connection that every handler reuses; each use closes it again afterwards.
    ''' </summary>
    Dim CON As New SqlConnection
    ''' <summary>
    ''' Closes the connection before assigning the connection string, because SqlConnection does not
    ''' allow its ConnectionString to change while it is open.
    ''' </summary>
    Private Sub connect()
        CON.Close()
        CON.ConnectionString = con_str
    End Sub

    Private Sub btn_olgoo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_olgoo.Click
        Try
            With OpenFileDialog1
                .Title = "انتخاب فایل الگو"
                .DefaultExt = "doc"
                .Filter = "Microsoft Word Format (*.docx)|*.docx"
                ' FileName is cleared before the dialog opens, so a cancelled dialog leaves an
                ' empty path in lbl_path and not the previous choice.
                .FileName = ""
                .ShowDialog()
            End With
            lbl_path.Text = OpenFileDialog1.FileName
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطای زیر وجود دارد")
        End Try
    End Sub
    ''' <summary>
    ''' Builds a preview without touching the chosen template. It copies the file to tempolgoo.docx
    ''' beside the executable, replaces each brace-delimited placeholder token with descriptive
    ''' text, saves, closes Word, and then opens the copy with the shell's default handler for
    ''' .docx.
    ''' </summary>
    Private Sub load_file_word()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        'create an application object.
        Dim objWord As New Microsoft.Office.Interop.Word.Application
        Dim objDom As Microsoft.Office.Interop.Word.Document
        Try
            ' The old copy is deleted first because File.Copy without the overwrite flag throws
            ' when the target exists; a failed delete, such as a missing file, is ignored.
            System.IO.File.Delete(My.Application.Info.DirectoryPath & "\tempolgoo.docx")
        Catch ex As Exception
        End Try
        Try
            System.IO.File.Copy(lbl_path.Text, My.Application.Info.DirectoryPath & "\tempolgoo.docx")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' Word is already running at this point, so it is quit before returning when the copy
            ' fails, for example when lbl_path is empty.
            objWord.Application.Quit()
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            Exit Sub
        End Try
        Try
            'set the active document to the newly opened file.
            objDom = objWord.Documents.Open(My.Application.Info.DirectoryPath & "\tempolgoo.docx")
            objDom.Activate()

            ' StoryRanges covers the main text as well as headers, footers, text boxes and similar
            ' parts, so a token anywhere in the document is replaced. The same Find object is
            ' reused for all seven tokens in each range.
            For Each objStoryRange As Microsoft.Office.Interop.Word.Range In objDom.StoryRanges
                With objStoryRange.Find
                    .Text = "{فرستنده}"
                    .Replacement.Text = "نام فرستنده ی نامه"
                    .Wrap = Microsoft.Office.Interop.Word.WdFindWrap.wdFindContinue
                    'Execute replace.
                    .Execute2007(Replace:=Microsoft.Office.Interop.Word.WdReplace.wdReplaceAll)

                    .Text = "{ف-عنوان}"
                    .Replacement.Text = "عنوان فرستنده ی نامه"
                    .Wrap = Microsoft.Office.Interop.Word.WdFindWrap.wdFindContinue
                    'Execute replace.
                    .Execute2007(Replace:=Microsoft.Office.Interop.Word.WdReplace.wdReplaceAll)

                    .Text = "{گیرنده}"
                    .Replacement.Text = "نام گیرنده ی نامه"
                    .Wrap = Microsoft.Office.Interop.Word.WdFindWrap.wdFindContinue
                    'Execute replace.
                    .Execute2007(Replace:=Microsoft.Office.Interop.Word.WdReplace.wdReplaceAll)

                    .Text = "{عنوان}"
                    .Replacement.Text = "عنوان گیرنده ی نامه"
                    .Wrap = Microsoft.Office.Interop.Word.WdFindWrap.wdFindContinue
                    'Execute replace.
                    .Execute2007(Replace:=Microsoft.Office.Interop.Word.WdReplace.wdReplaceAll)

                    .Text = "{موضوع}"
                    .Replacement.Text = "موضوع نامه"
                    .Wrap = Microsoft.Office.Interop.Word.WdFindWrap.wdFindContinue
                    'Execute replace.
                    .Execute2007(Replace:=Microsoft.Office.Interop.Word.WdReplace.wdReplaceAll)

                    .Text = "{ش}"
                    .Replacement.Text = "شماره نامه"
                    .Wrap = Microsoft.Office.Interop.Word.WdFindWrap.wdFindContinue
                    'Execute replace.
                    .Execute2007(Replace:=Microsoft.Office.Interop.Word.WdReplace.wdReplaceAll)

                    .Text = "{ت}"
                    .Replacement.Text = "تاریخ نامه"
                    .Wrap = Microsoft.Office.Interop.Word.WdFindWrap.wdFindContinue
                    'Execute replace.
                    .Execute2007(Replace:=Microsoft.Office.Interop.Word.WdReplace.wdReplaceAll)

                    ' Saves after each story range, so the replacements already made are on disk
                    ' before the next range is processed.
                    objWord.Documents.Save()
                End With
            Next
            objWord.Visible = True
            objWord.Top = -1
            objWord.Documents.Close()
            objWord.Application.Quit()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            objDom = Nothing
            objWord = Nothing
        End Try
        ' Runs even when the replacement step failed, so the user may see the copy with only some
        ' tokens replaced, or with none.
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\tempolgoo.docx")
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        load_file_word()
    End Sub

    ''' <summary>
    ''' Stores the file named in lbl_path under the name typed in TextBox1. An empty name stops
    ''' before any file is read.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then
            MessageBox.Show("نام الگو را وارد نمایید", msg_str.title_msg_info)
            Exit Sub
        End If
        Try
            Dim s As String = TextBox1.Text
            Dim val As String = lbl_path.Text
            Dim bytes As Byte()
            Using fs As New System.IO.FileStream(val, IO.FileMode.Open, IO.FileAccess.Read)
                Using br As New System.IO.BinaryReader(fs)
                    ' Reads the whole file into memory. A length above Int32.MaxValue makes
                    ' Convert.ToInt32 throw, and the catch below reports that.
                    bytes = br.ReadBytes(Convert.ToInt32(fs.Length))
                End Using
            End Using
            Dim dataset As New DataSet
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter
            cmd.CommandText = "insert into tbl_olgoo (olgoo_name,File_sanad) values (@olgoo_name,@File_sanad)"
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@olgoo_name", SqlDbType.NVarChar).Value = s.ToString()
            ' The file is sent as a single binary parameter. A database rejection, such as an
            ' oversized value, ends in the catch, whose message mentions the size limit.
            cmd.Parameters.Add("@File_sanad", SqlDbType.Binary).Value = bytes
            connect()
            cmd.Connection = CON
            CON.Open()
            cmd.ExecuteNonQuery()
            CON.Close()
            MessageBox.Show(msg_str.save_msg, msg_str.title_msg_info)
            Call load_data()

        Catch ex As Exception
            ' Closes the shared connection on failure so that the next connect() starts from a
            ' closed state.
            CON.Close()
            MessageBox.Show(ex.Message & Environment.NewLine & "ممکن است حجم فایل بیشتر از حد مجاز باشد")
        End Try
    End Sub
    ''' <summary>
    ''' Loads only id and name, leaving the file bytes out of the grid. Columns 0 and 1 are then id
    ''' and name, which the other handlers rely on when they read cells by index.
    ''' </summary>
    Sub load_data()
        Try
            Dim data1set As New DataSet
            Dim cmd As New SqlCommand
            Dim da1 As New SqlDataAdapter
            connect()
            data1set.Clear()
            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT id,olgoo_name From tbl_olgoo"
            cmd.Parameters.Clear()
            cmd.Connection = CON
            da1.SelectCommand = cmd
            da1.SelectCommand.Connection = CON
            CON.Open()
            ' Any error leaves the grid with its previous contents, and the catch below reports it.
            da1.Fill(data1set, "tbl_olgoo")
            CON.Close()
            DataGridView1.DataSource = data1set
            DataGridView1.DataMember = "tbl_olgoo"
            With DataGridView1
                .Columns(0).HeaderText = "شناسه"
                .Columns(1).HeaderText = "نام الگو"
                .Columns(0).Width = 100
                .Columns(1).Width = 550
            End With
        Catch ex As Exception
            MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
        End Try

    End Sub
    Private Sub add_olgoo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
        Call load_data()
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            Dim i As Integer
            ' Keeps the clicked row's id in Label5, which btn_del_Click uses as the key to delete.
            ' Errors, for example when there is no current cell, are ignored.
            i = DataGridView1.CurrentCell.RowIndex
            Label5.Text = CStr(DataGridView1.Item(0, i).Value) 'شماره ردیف
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btn_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_del.Click
        Dim d As Integer
        d = MsgBox(msg_str.del_msg, MsgBoxStyle.OkCancel, msg_str.title_msg_buzz)
        ' MsgBox returns 1 when OK is pressed; Cancel or closing the box leaves the row in place.
        If d = 1 Then
            Try
                Dim s As String = Label5.Text
                Dim dataset As New DataSet
                Dim cmd As New SqlCommand
                Dim da As New SqlDataAdapter
                cmd.CommandText = "delete from tbl_olgoo where id=@id" 'حدف
                cmd.Parameters.Clear()
                cmd.Parameters.Add("@ID", SqlDbType.NVarChar).Value = s.ToString()
                connect()
                cmd.Connection = CON
                CON.Open()
                cmd.ExecuteNonQuery()
                CON.Close()
                MessageBox.Show(msg_str.edit_msg, msg_str.title_msg_info)
                Call load_data()
            Catch ex As Exception
                CON.Close()
                MessageBox.Show(msg_str.error_msg & Environment.NewLine & ex.Message, msg_str.title_msg_info)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns the stored file bytes for the given id, or Nothing when no row matches.
    ''' </summary>
    Private Shared Function RetrieveFile(ByVal filename As String, ByVal ID As String) As Byte()
        Dim stream As New MemoryStream
        Using connection As New SqlConnection(con_str)
        Dim command As New SqlCommand("SELECT * From tbl_olgoo where id=@id", connection)
        command.Parameters.AddWithValue("@id", ID)
        connection.Open()
        ' SequentialAccess streams the row's columns in order, so the file column must be read in
        ' one forward pass with offsets that keep increasing.
        Using reader As SqlDataReader = command.ExecuteReader(CommandBehavior.SequentialAccess)

        If Not reader.Read() Then Return Nothing
        ' ---IMPORTANT--- Sequential access lets you read a buffer at a time
        ' ---otherwise, your application is limited to available RAM
        Const bufferSize As Integer = 256

        ' ---read bytes from the file column (index 2), starting at position 0 of the field

        Dim retval As Long
        ' Reads column ordinal 2 of SELECT * in 256-byte chunks and stops after the first short
        ' chunk. A 600-byte file reads as 256, 256 and 88, giving 600 bytes. A 512-byte file needs
        ' a third read that returns 0 before the loop ends, so this depends on the table's column
        ' order.
        Dim startIndex As Long = 0
        Do
            Dim outbyte(bufferSize - 1) As Byte
            ' ---reads a chunk of bytes from the file column,
            ' ---starting at startIndex
            retval = reader.GetBytes(2, startIndex, outbyte, 0, bufferSize)

            ' ---write the chunk just read to the stream
            stream.Write(outbyte, 0, retval)

            ' ---increase the starting position; read the next chunk next time
            startIndex += retval
        Loop While retval = bufferSize
        End Using

        connection.Close()
        End Using

        ' ToArray copies only the bytes written, so the array length equals the stored file size.
        Dim fileData() As Byte = stream.ToArray()
        stream.Dispose()
        Return fileData
    End Function

    ''' <summary>
    ''' Exports the current row's file to a path the user chooses. Nothing is written if no row is
    ''' selected, the dialog is cancelled, or the id finds no row.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim fileData() As Byte
        Dim ID As Integer
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim rowIndex As Integer = DataGridView1.CurrentRow.Index
        Dim saveFileName As String
        With SaveFileDialog1
            .Title = "انتخاب مسیر الگو"
            .DefaultExt = "doc"
            .Filter = "Microsoft Word Format (*.docx)|*.docx"
            ' The template name in column 1 is offered as the default file name.
            .FileName = DataGridView1.CurrentRow.Cells(1).Value
            If .ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        End With
        saveFileName = SaveFileDialog1.FileName
        ID = DataGridView1.Item(0, rowIndex).Value
        ' The bytes are fetched before the FileStream below creates or truncates the target file.
        fileData = RetrieveFile(saveFileName, DataGridView1.CurrentRow.Cells(0).Value)
        If fileData Is Nothing Then
            MessageBox.Show(msg_str.error_msg, msg_str.title_msg_info)
            Exit Sub
        End If

        ' FileMode.Create overwrites any existing file at that path.
        Using saveFile As New System.IO.FileStream(saveFileName, IO.FileMode.Create, IO.FileAccess.Write)
            saveFile.Write(fileData, 0, fileData.Length)
            saveFile.Flush()
            saveFile.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Opens the group form. While it is visible, double-clicking a row here links that template to
    ''' the group selected there.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        group_olgoo.Show()
        group_olgoo.Focus()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Does nothing unless the group form is open, so the double-click only acts while picking
        ' a template for a group.
        If group_olgoo.Visible = True Then
            Dim dataset As New DataSet
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter
            cmd.CommandText = "insert into tbl_grp_olgoo (grp,olgoo) values (@grp,@olgoo)" 'اضافه
            cmd.Parameters.Clear()
            ' Takes the group id from column 0 of the current row in the group form's grid and the
            ' template id from column 0 of this grid, then inserts the pair into tbl_grp_olgoo.
            cmd.Parameters.Add("@grp", SqlDbType.NVarChar).Value = group_olgoo.DataGridView1.Item(0, group_olgoo.DataGridView1.CurrentRow.Index).Value
            cmd.Parameters.Add("@olgoo", SqlDbType.NVarChar).Value = DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value
            connect()
            cmd.Connection = CON
            CON.Open()
            cmd.ExecuteNonQuery()
            CON.Close()
            ' Refreshes the group form's list with the new link and then closes this form, so each
            ' pick adds one link.
            group_olgoo.load_child()
            Me.Close()
        End If
    End Sub
End Class
