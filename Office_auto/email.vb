' Lets the user email stored attachments of one record. On load, the grid lists the
' tbl_name_zamime rows whose tbl_name_moshakhasat_id equals lbl_moshakhasat_id, and the SMTP
' fields are filled from the first tbl_mail_setting row. Button1_Click checks that a recipient is
' set and calls mail(). For each checked row, mail() puts the row id in lbl_id, has RetrieveFile
' read that row's bytes, and writes them to the temp folder. SendEmail then sends those files, and
' its result text appears in RichTextBox1.
Imports PersianDate.Standard
Imports System.Data.SqlClient
Imports System.Windows.Forms
Public Class email
    ''' <summary>
    ''' One connection object is shared by load_data; connect() only resets its connection string,
    ''' which is allowed only while the connection is closed, so every Open here follows a Close.
    ''' </summary>
    Dim con As New SqlConnection
    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub
    ''' <summary>
    ''' Closing this form brings the open_work form back.
    ''' </summary>
    Private Sub FAX_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        open_work.Show()
    End Sub

    Private Sub FAX_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = main.Icon
        load_data()
    End Sub
    Public Sub load_data()
        Try
            Dim dts As New DataSet()
            Dim cmds As New SqlCommand
            Dim das As New SqlDataAdapter
            ' The query parameter is taken from a label, so the caller must set lbl_moshakhasat_id
            ' before load_data runs.
            Dim id As String = lbl_moshakhasat_id.Text
            connect()
            dts.Clear()
            cmds.Parameters.Clear()
            cmds.CommandText = "SELECT id,tbl_name_moshakhasat_id,noe_sanad,name_sanad From tbl_name_zamime where tbl_name_moshakhasat_id=@tbl_name_moshakhasat_id"
            cmds.Parameters.Clear()
            cmds.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = id.ToString
            cmds.Connection = con
            das.SelectCommand = cmds
            das.SelectCommand.Connection = con
            con.Open()
            das.Fill(dts, "tbl_name_zamime")
            con.Close()
            Me.DataGridView1.DataSource = dts
            Me.DataGridView1.DataMember = "tbl_name_zamime"
            ' Grid index 0 is a column outside the query, which mail reads as a check value, so
            ' the four selected fields sit at 1 to 4: id and the foreign key are hidden, and the
            ' file type and file name are sized and titled.
            With Me.DataGridView1
                .Columns(3).Width = 140
                .Columns(4).Width = 350
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).HeaderText = "نوع فایل"
                .Columns(4).HeaderText = "نام فایل"
            End With
            Try
                Dim dts_setting As New DataSet()
                Dim cmds_setting As New SqlCommand
                Dim das_setting As New SqlDataAdapter
                connect()
                dts_setting.Clear()
                cmds_setting.Parameters.Clear()
                cmds_setting.CommandText = "SELECT * From tbl_mail_setting"
                cmds_setting.Parameters.Clear()
                cmds_setting.Connection = con
                das_setting.SelectCommand = cmds_setting
                das_setting.SelectCommand.Connection = con
                con.Open()
                das_setting.Fill(dts_setting, "tbl_mail_setting")
                con.Close()
                ' Columns 1 to 4 of the first settings row are taken as address, password, SMTP
                ' host and port; column 0 is skipped. An empty table makes Item(0) throw, and the
                ' inner catch then just closes the connection and leaves the boxes unchanged.
                txt_mail.Text = dts_setting.Tables(0).Rows().Item(0).Item(1)
                txt_pass.Text = dts_setting.Tables(0).Rows().Item(0).Item(2)
                txt_smtp.Text = dts_setting.Tables(0).Rows().Item(0).Item(3)
                txt_port.Text = dts_setting.Tables(0).Rows().Item(0).Item(4)
            Catch ex As Exception
                con.Close()
            End Try
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Failures of the three caught kinds come back as text instead of being thrown; any other
    ''' exception propagates, though Finally still runs. SSL is always on, and the port defaults to
    ''' 587.
    ''' </summary>
    Public Function SendEmail(ByVal Recipients As System.Collections.Generic.List(Of String), ByVal FromAddress As String, ByVal Subject As String, ByVal Body As String, ByVal UserName As String, ByVal Password As String, ByVal Server As String, Optional ByVal Port As Integer = 587, Optional ByVal Attachments As System.Collections.Generic.List(Of String) = Nothing) As String
        Dim Message As New System.Net.Mail.MailMessage
        Dim SMTP As System.Net.Mail.SmtpClient
        Try
            SMTP = New System.Net.Mail.SmtpClient
            For Each AttachFile As String In Attachments
                Message.Attachments.Add(New System.Net.Mail.Attachment(AttachFile))
            Next
            Message.From = New System.Net.Mail.MailAddress(FromAddress)
            For Each Receiver As String In Recipients
                Message.To.Add(Receiver)
            Next
            Message.Subject = Subject
            Message.Body = Body
            SMTP.Host = Server
            SMTP.Port = Port
            SMTP.Credentials = New System.Net.NetworkCredential(UserName, Password)
            SMTP.EnableSsl = True

            SMTP.Send(Message)
            Message.Dispose()

            Return "ارسال موفقیت آمیز بود"

        Catch ex As System.Net.Mail.SmtpException
            Message.Dispose()
            Return "خطای زیر یافت شد" & Environment.NewLine & ex.Message
        Catch ex As ArgumentOutOfRangeException
            Message.Dispose()
            Return "Sending Email Failed. Check Port Number." & Environment.NewLine & "خطای زیر یافت شد" & ex.Message
        Catch ex As InvalidOperationException
            Message.Dispose()
            Return "Sending Email Failed. Check Port Number." & Environment.NewLine & "خطای زیر یافت شد" & ex.Message
        Finally
            ' Mono's MailMessage.Dispose leaves the attachments' files open; each is closed here.
            For Each a As System.Net.Mail.Attachment In Message.Attachments
                a.Dispose()
            Next
        End Try
    End Function

    Sub mail()
        Try
            Button1.Enabled = False
            Button1.Text = "درحال ارسال..."
            ' The row index i is also put in front of each temp file name, so rows with the same
            ' file name become different files; for example, "a.pdf" on row 2 becomes "2a.pdf".
            Dim i As Integer = 0
            Dim email_girande As New List(Of String)
            ' The only recipient is the address shown in LBL_GIRANDE_NO.
            email_girande.Add(LBL_GIRANDE_NO.Text)
            Dim SendEmailFrom As String = txt_mail.Text
            Dim Subject As String = main.lbl_sherkat_name.Text & main.lbl_date.Text & "-اتوماسیون اداری نگاه"
            ' Subject and body read labels on the main and open_work forms, so those forms must
            ' already hold their values.
            Dim Body As String = open_work.lbl_name_name.Text & Environment.NewLine & open_work.lbl_ferestande.Text & " " & open_work.lbl_ferestande_onvan.Text
            Dim UserName As String = txt_mail.Text
            Dim Password As String = txt_pass.Text
            ' Text is converted implicitly, so a non-numeric port throws here and the outer catch
            ' restores the button.
            Dim Port As Integer = txt_port.Text
            Dim Server As String = txt_smtp.Text
            Dim Attachments As New List(Of String)
            Dim byt As Byte()
            Dim fsx As System.IO.FileStream
            For i = 0 To Me.DataGridView1.RowCount - 1
                If Me.DataGridView1.Item(0, i).Value = True Then
                    ' RetrieveFile reads the row id from lbl_id, so it has to be set before that
                    ' call.
                    lbl_id.Text = Me.DataGridView1.Item(1, i).Value
                    byt = RetrieveFile(i & DataGridView1.Item(4, i).Value)
                    ' The temp folder under the application directory must exist, and
                    ' FileMode.Create overwrites a file left from an earlier send.
                    fsx = New System.IO.FileStream(My.Application.Info.DirectoryPath & "\temp\" & "" & i & Me.DataGridView1.Item(4, i).Value & "", System.IO.FileMode.Create, System.IO.FileAccess.Write)
                    fsx.Write(byt, 0, byt.Length)
                    fsx.Flush()
                    fsx.Close()
                    Attachments.Add(My.Application.Info.DirectoryPath & "\temp\" & "" & i & Me.DataGridView1.Item(4, i).Value & "")
                End If
            Next
            Me.RichTextBox1.Text = SendEmail(email_girande, SendEmailFrom, Subject, Body, UserName, Password, Server, Port, Attachments)
            Me.Button1.Text = "ارسال موارد انتخاب شده"
            Button1.Enabled = True
        Catch ex As Exception
            Me.Button1.Text = "ارسال موارد انتخاب شده"
            Button1.Enabled = True
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        phone_book.Show()
        phone_book.TopMost = True
        phone_book.Focus()
    End Sub
    Private Shared Function RetrieveFile(ByVal filename As String) As Byte()
        Dim sqlcon As New SqlConnection(connectiondb.con_str)
        Dim sqlcmd As New SqlCommand("SELECT * From tbl_name_zamime where id=@id", sqlcon)
        ' The id comes from lbl_id, not from the filename argument.
        sqlcmd.Parameters.AddWithValue("@id", email.lbl_id.Text)
        sqlcon.Open()
        Dim ms As New System.IO.MemoryStream()
        Try
        ' SequentialAccess streams the column rather than buffering the whole row; ordinal 4 is
        ' the fifth column of SELECT *. If no row matches, Read returns False, GetBytes throws,
        ' and Finally still closes the connection.
        Dim sqlread As SqlDataReader = sqlcmd.ExecuteReader(CommandBehavior.SequentialAccess)
        sqlread.Read()
        Dim chunkSize As Long = 0
        Dim ChunkReceived As Long
        Dim ChunkBytes As Byte()
        Do
            ChunkBytes = New Byte(255) {}
            ChunkReceived = sqlread.GetBytes(4, chunkSize, ChunkBytes, 0, 256)
            ms.Write(ChunkBytes, 0, ChunkReceived)
            chunkSize += ChunkReceived
            ' A chunk shorter than 256 ends the loop. A 600-byte value reads 256, 256 and 88; a
            ' 512-byte value reads 256, 256 and then 0, which writes nothing and stops.
            If ChunkReceived <> 256 Then Exit Do
        Loop
        Finally
            sqlcon.Close()
        End Try
        Dim file As Byte() = ms.ToArray()
        ms.Dispose()
        Return file
    End Function
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The label holds "-" when no recipient has been chosen.
        If LBL_GIRANDE_NO.Text = "-" Then
            MessageBox.Show("گیرنده ایمیل را انتخاب نمایید", msg_str.title_msg_info)
            Exit Sub
        End If
        Try
            mail()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
End Class
