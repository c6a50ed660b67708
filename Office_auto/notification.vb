' Edits one rich-text notice and an on/off flag kept in tbl_notification. On load a timer defers
' the read; load_data gets the stored bytes through Retrieve_file, writes them to temp\rtf.rtf and
' loads that file into the editor. The formatting buttons change colour, font or alignment of the
' current selection. Button1 saves the editor to the same temp file, writes its bytes to the matn
' column, stores the checkbox as vaziyat and then closes the form.
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient
Public Class notification
    ''' <summary>
    ''' Both updates in Button1_Click reuse this one connection; connect must set its string before
    ''' each Open.
    ''' </summary>
    Dim con As New SqlClient.SqlConnection
    Private Sub connect()
        con.ConnectionString = con_str
    End Sub

    Private Sub btn_color_Click(sender As Object, e As EventArgs) Handles btn_color.Click

        ColorDialog1.ShowDialog()
        ' Applies to the selected text, or to text typed next if nothing is selected; Focus brings
        ' the caret back to the box.
        RichTextBox1.SelectionColor = ColorDialog1.Color
        RichTextBox1.Focus()
    End Sub

    Private Sub btn_font_Click(sender As Object, e As EventArgs) Handles btn_font.Click

        FontDialog1.ShowDialog()
        RichTextBox1.SelectionFont = FontDialog1.Font
        RichTextBox1.Focus()
    End Sub

    Private Sub btn_right_Click(sender As Object, e As EventArgs) Handles btn_right.Click

        RichTextBox1.SelectionAlignment = HorizontalAlignment.Right
        RichTextBox1.Focus()
    End Sub

    Private Sub btn_center_Click(sender As Object, e As EventArgs) Handles btn_center.Click

        RichTextBox1.SelectionAlignment = HorizontalAlignment.Center
        RichTextBox1.Focus()
    End Sub

    Private Sub btn_left_Click(sender As Object, e As EventArgs) Handles btn_left.Click

        RichTextBox1.SelectionAlignment = HorizontalAlignment.Left
        RichTextBox1.Focus()
    End Sub
    Public Sub load_data()
        Try
            Dim a As Byte()
            ' The temp folder under the application directory must exist, otherwise this throws
            ' and the box keeps its current content.
            ' Using closes the file also when a new database's empty notice (Nothing) throws in Write.
            Using st As New FileStream(My.Application.Info.DirectoryPath & "\temp\rtf.rtf", FileMode.Create, FileAccess.Write)

                a = Retrieve_file("rtf.rtf")
                st.Write(a, 0, a.Length)
                st.Flush()
            End Using
            ' LoadFile with only a path expects RTF, so stored bytes that are not RTF throw here
            ' and the empty Catch leaves the box unchanged.
            RichTextBox1.LoadFile(My.Application.Info.DirectoryPath & "\temp\rtf.rtf")
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Reads the column at ordinal 1 of the first row in 256-byte chunks and returns them as one
    ''' array.
    ''' </summary>
    Private Shared Function Retrieve_file(ByVal filename As String) As Byte()
        Dim conWork As New SqlConnection(con_str)
        Try
            Dim sqlCmd As New SqlCommand("SELECT * From tbl_notification", conWork)
            conWork.Open()
            'using sequentialaccess to Get data in chunks
            Dim myReader As SqlDataReader = sqlCmd.ExecuteReader(CommandBehavior.SequentialAccess)
            ' With no row, Read returns False and GetBytes below throws; the empty Catch then lets
            ' the function end without Return, so it yields Nothing.
            myReader.Read()
            'convert the datareader to a stream
            Dim stream As New MemoryStream()
            'setting the buffer size
            Const bufferSize As Int32 = 256
            'a byte array as a buffer
            Dim outbyte(bufferSize - 1) As Byte
            Dim retval As Int64
            Dim startindex As Int64 = 0
            ' Ends at the first short chunk: 600 bytes read as 256, 256, 88; 512 bytes read as
            ' 256, 256, then 0, and the zero-length Write adds nothing.
            Do
                'reading the buffer from the datareader
                retval = myReader.GetBytes(1, startindex, outbyte, 0, bufferSize)
                'writing the output byte array into the stream
                stream.Write(outbyte, 0, CType(retval, Integer))
                startindex += retval
                If retval <> bufferSize Then
                    Exit Do
                End If
            Loop While True
            conWork.Close()
            'converting the stream into array of bytes
            Dim returnBytes As Byte() = stream.ToArray()
            stream.Dispose()
            Return returnBytes
        Catch
        Finally
            ' Closes the connection on the error path too; Close after the earlier one has no
            ' effect.
            conWork.Close()
        End Try
    End Function

    Private Sub notification_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
        ' The timer lets the form appear before the database read; Tick stops it first, so
        ' load_data runs once.
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        load_data()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' Same path load_data uses; the saved RTF is read back as raw bytes for the update.
            RichTextBox1.SaveFile(My.Application.Info.DirectoryPath & "\temp\rtf.rtf")

            Dim dst As New DataSet
            Dim cmd As New SqlCommand
            Dim adt As New SqlDataAdapter

            Dim selectedfilename As String
            selectedfilename = My.Application.Info.DirectoryPath & "\temp\rtf.rtf"
            Dim fstr As New FileStream(selectedfilename, FileMode.Open, FileAccess.Read)
            Dim br As New BinaryReader(fstr)
            Dim ar() As Byte = br.ReadBytes(Convert.ToInt32(fstr.Length))
            br.Close()

            ' With no WHERE clause every row gets the text, while Retrieve_file reads only the
            ' first row.
            cmd.CommandText = "update tbl_notification set matn=@matn "
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@matn", SqlDbType.Binary).Value = ar

            connect()
            cmd.Connection = con
            con.Open()
            cmd.ExecuteNonQuery()
            con.Close()

            MessageBox.Show(msg_str.save_msg, msg_str.title_msg_info, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا در ذخیره اطلاعات")
            con.Close()
        End Try

        ' Runs even if the text update failed, so the flag can be saved without the text.
        Try

            Dim stt As String
            If CheckBox1.Checked = True Then
                stt = "1"
            Else
                stt = "0"
            End If

            Dim dst As New DataSet
            Dim cmd As New SqlCommand
            Dim adt As New SqlDataAdapter

            ' The flag is stored as the text "1" or "0" from the checkbox.
            cmd.CommandText = "update tbl_notification set vaziyat=@vaziyat "
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@vaziyat", SqlDbType.NVarChar).Value = stt.ToString()

            connect()
            cmd.Connection = con
            con.Open()
            cmd.ExecuteNonQuery()
            con.Close()

            If CheckBox1.Checked Then
                MessageBox.Show("تابلو اعلانات فعال شد", msg_str.title_msg_info, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Else

                MessageBox.Show("تابلو اعلانات غیر فعال شد", msg_str.title_msg_info, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا در ذخیره اطلاعات")
            con.Close()
        End Try
        ' The form closes whether or not either update succeeded.
        Me.Close()
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged


    End Sub
End Class
