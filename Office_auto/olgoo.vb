' Lets the user pick a Word letter template and opens a filled-in copy of it in Word. A template
' can be a .docx chosen on disk, the A4 or A5 file under the patterns folder, or one stored as
' bytes in tbl_olgoo and picked from a grid or from a tree grouped through tbl_group and
' tbl_grp_olgoo. Stored templates are first written to temp\<id>.docx. All of these paths end in
' load_file_word, which copies the file to temp\word.docx, swaps placeholder tokens for text from
' ersale_name and shows Word. Queries share one SqlConnection that connect resets, and
' RetrieveFile reads the id from txt_id, so callers must set txt_id first.
Imports System.Data.SqlClient
Imports System.IO
Imports Microsoft.Office.Interop
Imports System.Text
Imports Microsoft.Win32

Public Class olgoo


    ''' <summary>
    ''' load_data, load_dgv and load_combo all share this connection. Each one opens it just before
    ''' a Fill and closes it just after.
    ''' </summary>
    Dim CON As New SqlConnection
    ''' <summary>
    ''' ConnectionString can only be set while the connection is closed, so Close comes first. This
    ''' also recovers a connection left open by an earlier failed query.
    ''' </summary>
    Private Sub connect()
        CON.Close()
        CON.ConnectionString = con_str
    End Sub


    ''' <summary>
    ''' Chooses the starting view. If tbl_grp_olgoo has no rows, the flat grid is shown. Otherwise
    ''' the grouped tree is built.
    ''' </summary>
    Private Sub load_data()
        Try
            Dim ds As New System.Data.DataSet
            Dim sqlcmd As New SqlClient.SqlCommand

            Dim dataAdp As New SqlClient.SqlDataAdapter

            connect()
            ds.Clear()
            sqlcmd.Parameters.Clear()
            sqlcmd.CommandText = "SELECT * From tbl_grp_olgoo"

            sqlcmd.Parameters.Clear()

            sqlcmd.Connection = CON
            dataAdp.SelectCommand = sqlcmd
            dataAdp.SelectCommand.Connection = CON

            CON.Open()
            dataAdp.Fill(ds, "tbl_grp_olgoo")
            CON.Close()


            ' An empty link table means no template has a group, so a tree would show only empty
            ' group nodes.
            If ds.Tables(0).Rows.Count = 0 Then
                TreeView1.Visible = False
                load_dgv()
            Else
                TreeView1.Visible = True
                load_combo()
            End If


        Catch ex As Exception
            ' Any failure of the select leads to this CREATE attempt, not only a missing table. If
            ' the table already exists, the CREATE fails and its message is shown instead.
            MessageBox.Show(ex.Message)
            ' جدول برای اولین بار ساخنه میشود
            Dim Sql_failed As New SqlConnection
            Dim Com_failed = New SqlCommand
            Sql_failed.ConnectionString = con_str
            Try
            Sql_failed.Open()
            Com_failed.Connection = Sql_failed
            Com_failed.CommandText = "CREATE table [dbo].[tbl_grp_olgoo](" _
            & "[ID] [int] IDENTITY(1,1) NOT NULL," _
            & "[grp] [int] NULL," _
            & "[olgoo] [int] NULL" _
            & ")"
            Com_failed.ExecuteNonQuery()
            Sql_failed.Close()
            MessageBox.Show("پایگاه داده آپدیت شد", "توجه نمایید")
            Catch ex_create As Exception
                Sql_failed.Close()
                MessageBox.Show(ex_create.Message)
            End Try
            CON.Close()

        End Try
    End Sub
    ''' <summary>
    ''' Binds every stored template to the grid. The column settings below depend on the query
    ''' returning id first and olgoo_name second.
    ''' </summary>
    Private Sub load_dgv()
        Try
            Dim ds As New System.Data.DataSet
            Dim sqlcmd As New SqlClient.SqlCommand

            Dim dataAdp As New SqlClient.SqlDataAdapter

            connect()
            ds.Clear()
            sqlcmd.Parameters.Clear()
            sqlcmd.CommandText = "SELECT id,olgoo_name From tbl_olgoo"

            sqlcmd.Parameters.Clear()

            sqlcmd.Connection = CON
            dataAdp.SelectCommand = sqlcmd
            dataAdp.SelectCommand.Connection = CON

            CON.Open()
            dataAdp.Fill(ds, "tbl_olgoo")
            CON.Close()


            DataGridView1.DataSource = ds
            DataGridView1.DataMember = "tbl_olgoo"



            With DataGridView1

                .Columns(0).HeaderText = "شناسه"
                .Columns(1).HeaderText = "نام الگو"


                .Columns(0).Width = 75
                .Columns(1).Width = 370

            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            CON.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Reads the template bytes for the id in olgoo.txt_id, not from the filename argument. The
    ''' bytes come from column ordinal 2 of the first row.
    ''' </summary>
    Private Shared Function RetrieveFile(ByVal filename As String) As Byte()
        Dim connection As New SqlConnection(con_str)
        Dim command As New SqlCommand("SELECT * From tbl_olgoo where id=@id", connection)
        command.Parameters.AddWithValue("@id", olgoo.txt_id.Text)

        Try
        connection.Open()
        ' SequentialAccess streams the column instead of loading the whole row. For that reason,
        ' columns must be read in order and only through GetBytes offsets.
        Dim reader As SqlDataReader = command.ExecuteReader(CommandBehavior.SequentialAccess)

        reader.Read()
        Dim stream As New MemoryStream()
        Dim startIndex As Long = 0
        Const chunkSize As Integer = 256
        ' Copies 256 bytes at a time until a read comes back short. For example, a 600-byte file
        ' is read as 256, 256 and 88 bytes, and the 88 ends the loop. A 512-byte file takes a
        ' third read that returns 0.
        Do While True
            Dim buffer(chunkSize - 1) As Byte
            Dim length As Long = reader.GetBytes(2, startIndex, buffer, 0, (chunkSize))
            stream.Write(buffer, 0, CInt(length))
            startIndex += length
            If length <> chunkSize Then
                Exit Do
            End If
        Loop
        RetrieveFile = stream.ToArray()
        stream.Dispose()
        Finally
        connection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Each value is mapped to a COM ProgID in isInstalled.
    ''' </summary>
    Enum MSApplications
        WORD = 0
        ACCESS = 1
        EXCEL = 2
    End Enum

    ''' <summary>
    ''' Treats an application as installed when its ProgID key exists under HKEY_CLASSES_ROOT. The
    ''' application is not started to check this.
    ''' </summary>
    Public Function isInstalled(ByVal App As MSApplications)
        Dim P As String
        Select Case App
            Case MSApplications.ACCESS : P = "Access.Application"
            Case MSApplications.EXCEL : P = "Excel.Application"
            Case MSApplications.WORD : P = "Word.Application"
        End Select
        Dim regKey As RegistryKey
        regKey = Registry.ClassesRoot
        regKey = regKey.OpenSubKey(P)
        Return Not (regKey Is Nothing)
    End Function

    Private Sub olgoo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Only a warning label is set here. The form still loads, and opening a template will fail
        ' later when Word.Application is created.
        If isInstalled(MSApplications.WORD) <> True Then
            Label4.Text = "نرم افزار office word بر روی این رایانه نصب نشده است"
        End If


        Me.Icon = main.Icon

        load_data()

    End Sub
    ''' <summary>
    ''' Any existing target is deleted first. The copy is then done byte by byte, and
    ''' Application.DoEvents runs whenever i is a multiple of 1000 so the UI stays responsive. For a
    ''' 2500-byte file, the loop runs over i = 0 to 2499 and pumps events at 0, 1000 and 2000.
    ''' </summary>
    Public Sub copyfile(ByVal sourcefilename As String, ByVal targetfilename As String)
        If File.Exists(targetfilename) Then File.Delete(targetfilename)

        Dim mySourceStream As FileStream = New FileStream(sourcefilename, FileMode.Open)
        Dim myTargetStream As FileStream = New FileStream(targetfilename, FileMode.Create)

        Dim sourcelength As Long = mySourceStream.Length - 1
        Dim i As Long
        For i = 0 To sourcelength
            myTargetStream.WriteByte(CByte(mySourceStream.ReadByte()))
            If i Mod 1000 = 0 Then Application.DoEvents()
        Next i

        mySourceStream.Close()
        myTargetStream.Close()


    End Sub

    ''' <summary>
    ''' The winword processes that exist before Word is created are recorded here. The outer handler
    ''' uses this list to tell the processes this call started from ones the user already had open.
    ''' </summary>
    Private Sub load_file_word(file_path As String)
        Dim word_before() As Process = Process.GetProcessesByName("winword")
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim app As New Word.Application

            ' Word edits and saves the temp copy, so the source template, whether bundled, picked
            ' from disk or extracted, is never changed.
            copyfile(file_path, My.Application.Info.DirectoryPath + "\temp\word.docx")

            ' Errors from here on are reported here. Only failures to create Word or copy the file
            ' reach the outer handler.
            Try

                Dim doc As Word.Document = app.Documents.Open(My.Application.Info.DirectoryPath + "\temp\word.docx")
                doc.Activate()
                ' Each story range (main text, headers, footers and so on) is searched on its own,
                ' so a token is replaced wherever it appears. wdReplaceAll replaces every match in
                ' that range.
                For Each rng As Word.Range In doc.StoryRanges
                    With rng.Find

                        .Text = "{فرستنده}"

                        .Replacement.Text = ersale_name.lbl_ferestande.Text
                        .Wrap = Word.WdFindWrap.wdFindContinue
                        .Execute2007(Replace:=Word.WdReplace.wdReplaceAll)

                        .Text = "{ف-عنوان}"
                        .Replacement.Text = ersale_name.lbl_ferestande_onvan.Text
                        .Wrap = Word.WdFindWrap.wdFindContinue
                        .Execute2007(Replace:=Word.WdReplace.wdReplaceAll)

                        .Text = "{گیرنده}"
                        .Replacement.Text = ersale_name.txt_girande.Text
                        .Wrap = Word.WdFindWrap.wdFindContinue
                        .Execute2007(Replace:=Word.WdReplace.wdReplaceAll)

                        .Text = "{عنوان}"
                        .Replacement.Text = ersale_name.txt_onvan.Text
                        .Wrap = Word.WdFindWrap.wdFindContinue
                        .Execute2007(Replace:=Word.WdReplace.wdReplaceAll)

                        .Text = "{موضوع}"
                        .Replacement.Text = ersale_name.txt_mozoo.Text
                        .Wrap = Word.WdFindWrap.wdFindContinue
                        .Execute2007(Replace:=Word.WdReplace.wdReplaceAll)


                    End With
                    ' The save runs once per story range, not once at the end. It saves every
                    ' document open in this Word instance.
                    app.Documents.Save()

                Next


                ' Word is left open and visible for the user. This method does not close it on
                ' success.
                app.Visible = True
                app.Top = -1 ' ارسال بالا


            Catch ex As Exception
                ' Quitting without saving drops the half-filled copy. The caller's button is
                ' re-enabled so the user can try again.
                app.Quit(False)
                MessageBox.Show(ex.Message, "خطای زیر وجود دارد")
                Me.Close()
                ersale_name.btn_load_olgoo.Enabled = True
            End Try


        Catch ex As Exception
            MessageBox.Show("2011 به دلیل زیر عملیات ناموفق بود.مجددا تست نمایید." + ex.Message)
            CON.Close()
            Try
                Dim k As Integer
                For k = 0 To 8
                    ' This ends the winword processes that were not running before this dialog
                    ' started Word. The pass is repeated nine times.
                    Dim myProcs() As Process = Process.GetProcessesByName("winword")

                    For Each myProc As Process In myProcs
                        If Not Array.Exists(word_before, Function(p) p.Id = myProc.Id) Then myProc.Kill()
                    Next
                Next
                Me.Close()
                ersale_name.btn_load_olgoo.Enabled = True
            Catch ex_2 As Exception
            End Try


        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Only configures and shows the dialog. The chosen file is handled in FileOk, which fires only
    ''' when the user accepts a file.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles btn_olgoo.Click
        Try
            With OpenFileDialog1
                .Title = "انتخاب فایل الگو"
                .DefaultExt = "doc"
                .Filter = "Microsoft Word Format (*.docx)|*.docx"
                .FileName = ""
                .ShowDialog()
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطای زیر وجود دارد")
        End Try
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        lbl_path.Text = OpenFileDialog1.FileName
        load_file_word(lbl_path.Text)
        ' The form closes right after Word is shown, whether the fill succeeded or not.
        Me.Close()
    End Sub


    Private Sub btn_A4_Click(sender As Object, e As EventArgs) Handles btn_A4.Click
        Try

            ' The button is disabled so a second click cannot start another Word instance while
            ' one is loading. It is not re-enabled on this form's success path because the form
            ' then closes.
            btn_A4.Enabled = False
            Dim fn As String = My.Application.Info.DirectoryPath + "\patterns\A4.docx"
            load_file_word(fn)
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطای زیر وجود دارد")
        End Try

    End Sub

    Private Sub btn_A5_Click(sender As Object, e As EventArgs) Handles btn_A5.Click
        Try

            btn_A5.Enabled = False
            Dim fn As String = My.Application.Info.DirectoryPath + "\patterns\A5.docx"
            load_file_word(fn)
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطای زیر وجود دارد")
        End Try
    End Sub


    ''' <summary>
    ''' Opens the template in the double-clicked row. The form is hidden while Word loads and shown
    ''' again only if something throws.
    ''' </summary>
    Private Sub DataGridView1_Cell_Click(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.Hide()
            Dim currentRow As Integer = DataGridView1.CurrentRow.Index
            Dim id As Integer = DataGridView1(0, currentRow).Value
            ' RetrieveFile reads the id from txt_id, so txt_id must be set before that call.
            txt_id.Text = DataGridView1(0, currentRow).Value
            Dim buffer2 As Byte() = RetrieveFile(id & ".docx")
            ' The extracted bytes go to temp\<id>.docx. load_file_word then copies that file again
            ' to temp\word.docx, and that second copy is what gets edited.
            Dim stream2 As FileStream = New FileStream(My.Application.Info.DirectoryPath + "\temp\" & id & ".docx", FileMode.Create, FileAccess.Write)
            stream2.Write(buffer2, 0, buffer2.Length)
            stream2.Flush()

            stream2.Close()
            Dim fn As String = My.Application.Info.DirectoryPath + "\temp\" & id & ".docx"

            load_file_word(fn)

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            Me.Show()
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ' ---------------------------------------------------- دسته بندی الگوهای تهیه نامه ------------------------------
    Sub load_combo()
        Try

            TreeView1.Nodes.Clear()


            Dim ds As New System.Data.DataSet
            Dim sqlcmd As New SqlClient.SqlCommand
            Dim dataAdp As New SqlClient.SqlDataAdapter
            Dim user As String = login.txt_user.Text


            connect()
            ds.Tables.Clear()
            ds.Clear()
            sqlcmd.Parameters.Clear()
            sqlcmd.CommandText = "SELECT * From tbl_group"
            sqlcmd.Parameters.Clear()
            sqlcmd.Connection = CON
            dataAdp.SelectCommand = sqlcmd

            dataAdp.SelectCommand.Connection = CON
            CON.Open()
            dataAdp.Fill(ds, "tbl_group")
            CON.Close()

            Dim bsr As New BindingSource

            bsr.DataSource = ds
            bsr.DataMember = "tbl_group"

            '=====================================================

            Dim x As Integer
            For x = 0 To ds.Tables(0).Rows.Count - 1

                ' The row index x is used as the node key. A group node's Name is therefore its
                ' position, not its id, and only Tag holds the group id.
                TreeView1.Nodes.Add(x, ds.Tables(0).Rows(x)(1))
                TreeView1.Nodes(x).Tag = ds.Tables(0).Rows(x)(0)


            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' This pass runs even when the group query above failed. With no nodes, it adds
        ' nothing.
        Try
            Dim i As Integer
            For i = 0 To TreeView1.Nodes.Count - 1

                Dim ds As New System.Data.DataSet
                Dim sqlcmd As New SqlClient.SqlCommand
                Dim dataAdp As New SqlClient.SqlDataAdapter
                Dim find_group As String
                ' The group id is read back from Tag and sent as NVarChar in @grp.
                find_group = TreeView1.Nodes(i).Tag

                connect()
                ds.Tables.Clear()
                ds.Clear()
                sqlcmd.Parameters.Clear()
                sqlcmd.CommandText = "SELECT dbo.tbl_grp_olgoo.ID, dbo.tbl_grp_olgoo.grp, dbo.tbl_grp_olgoo.olgoo, dbo.tbl_olgoo.olgoo_name " & _
                " FROM   dbo.tbl_grp_olgoo INNER JOIN " & _
                "  dbo.tbl_olgoo ON dbo.tbl_grp_olgoo.olgoo = dbo.tbl_olgoo.ID where grp=@grp"

                sqlcmd.Parameters.Clear()

                sqlcmd.Parameters.Add("@grp", SqlDbType.NVarChar).Value = find_group.ToString
                sqlcmd.Connection = CON
                dataAdp.SelectCommand = sqlcmd

                dataAdp.SelectCommand.Connection = CON
                CON.Open()
                dataAdp.Fill(ds, "tbl_grp_olgoo")
                CON.Close()

                Dim n As Integer
                For n = 0 To ds.Tables(0).Rows.Count - 1


                    ' The child key is the olgoo column, which is the template id, and the text is
                    ' olgoo_name. TreeView1_DoubleClick later reads this key from Name as the
                    ' template id.
                    TreeView1.Nodes(i).Nodes.Add(ds.Tables("tbl_grp_olgoo").Rows(n).Item(2), ds.Tables("tbl_grp_olgoo").Rows(n).Item(3))

                Next

            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

   
    ''' <summary>
    ''' Acts only on template nodes, meaning nodes that have a parent and no children. Group nodes,
    ''' and any node with children, are ignored.
    ''' </summary>
    Private Sub TreeView1_DoubleClick(sender As Object, e As EventArgs) Handles TreeView1.DoubleClick
        Try
            If TreeView1.SelectedNode.Nodes.Count > 0 OrElse TreeView1.SelectedNode.Parent Is Nothing Then
            Else
                Me.Cursor = Cursors.WaitCursor
                Me.Hide()
                ' Name holds the template id set as the child key in load_combo. It is copied into
                ' txt_id for RetrieveFile.
                Dim id As Integer = TreeView1.SelectedNode.Name
                txt_id.Text = TreeView1.SelectedNode.Name
                Dim buffer2 As Byte() = RetrieveFile(id & ".docx")
                Dim stream2 As FileStream = New FileStream(My.Application.Info.DirectoryPath + "\temp\" & id & ".docx", FileMode.Create, FileAccess.Write)
                stream2.Write(buffer2, 0, buffer2.Length)
                stream2.Flush()

                stream2.Close()
                Dim fn As String = My.Application.Info.DirectoryPath + "\temp\" & id & ".docx"

                load_file_word(fn)

                Me.Cursor = Cursors.Arrow
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            Me.Show()
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Switches to the flat grid of all templates. The tree is hidden but not cleared.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        TreeView1.Visible = False
        load_dgv()
    End Sub

    ''' <summary>
    ''' Switches to the grouped view. The tree is rebuilt from the database each time, because
    ''' load_combo clears its nodes first.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        TreeView1.Visible = True
        load_combo()
    End Sub
End Class
