' Runs a simple chat window over SQL Server, where the other user's id held in lbl_user_id drives
' every query. Picking a row in DataGridView1 sets that id, which loads the contact's name and
' photo and enables sending. Timer1 calls load_chat on each tick to show one waiting message and
' set its vaziyat to '1'. btn_send inserts outgoing messages with vaziyat '0', which is the state
' load_chat looks for on the other side. All database work shares the one con field, which
' connect() re-points before each use and each path closes, so only one command is open at a time.
Imports System.Data.SqlClient
Imports System.IO

Public Class chat


    ''' <summary>
    ''' Shared connection; the Catch blocks close it so that a failed query does not leave it open
    ''' for the next tick or click.
    ''' </summary>
    Dim con As New SqlConnection
    Private Sub connect()
        con.ConnectionString = connectiondb.con_str
    End Sub
    ''' <summary>
    ''' Fills the contact grid; the grid's first column must hold the user id, because the click
    ''' handlers read column 0 as the id to chat with.
    ''' </summary>
    Private Sub load_data()
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter
            ' The fifteenth character of main.lbl_permission chooses the list: when it is 1 every
            ' user in tbl_users is shown, otherwise only the tbl_user_erja rows whose user_set_id
            ' equals the logged-in user's text.
            If Mid(main.lbl_permission.Text, 15, 1) = 1 Then
                connect()
                ds.Clear()
                cmd.Parameters.Clear()
                cmd.CommandText = "SELECT  id, name + N' ' + family AS karbar From tbl_users"
                cmd.Parameters.Clear()
                cmd.Connection = con
                da.SelectCommand = cmd
                da.SelectCommand.Connection = con
                con.Open()
                da.Fill(ds, "tbl_users")
                con.Close()
                Me.DataGridView1.DataSource = ds
                Me.DataGridView1.DataMember = "tbl_users"
                ' Column 0 is the id, so it is hidden, and the next column takes most of the
                ' width.
                With (Me.DataGridView1)
                    .Columns(1).FillWeight = 95
                    .Columns(0).Visible = False
                End With
            Else
                connect()
                ds.Clear()
                cmd.Parameters.Clear()
                cmd.CommandText = "SELECT user_id, name, family  From tbl_user_erja where user_set_id=@user_set_id"
                cmd.Parameters.Clear()
                cmd.Parameters.Add("@user_set_id", SqlDbType.NVarChar).Value = login.txt_user.Text.ToString
                cmd.Connection = con
                da.SelectCommand = cmd
                da.SelectCommand.Connection = con
                con.Open()
                da.Fill(ds, "tbl_user_erja")
                con.Close()
                Me.DataGridView1.DataSource = ds
                Me.DataGridView1.DataMember = "tbl_user_erja"
                With (Me.DataGridView1)
                    .Columns(1).FillWeight = 95
                    .Columns(0).Visible = False
                End With
            End If
        Catch ex As Exception
            con.Close()
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the row of tbl_users whose id equals lbl_user_id and shows its name and picture; it is
    ''' public, so it can be called from outside the form.
    ''' </summary>
    Public Sub load_image()
        Try

            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter

            connect()
            ds.Clear()
            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT id,name,family,picture From tbl_users where id=@id"
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@id", SqlDbType.NVarChar).Value = lbl_user_id.Text.ToString
            cmd.Connection = con
            da.SelectCommand = cmd
            da.SelectCommand.Connection = con
            con.Open()
            da.Fill(ds, "tbl_users")
            con.Close()
            Dim ro As String = 0
            ' Rows(0) throws when the id has no row, and the name then keeps its previous value.
            ' The name is set before the image, so a missing picture does not leave the old name.
            ' This label is also the prefix that load_chat uses for incoming messages.
            lbl_user_name.Text = ds.Tables(0).Rows(0).Item(1) & " " & ds.Tables(0).Rows(0).Item(2)
            ' The picture column is read as raw bytes and decoded through a MemoryStream; a null
            ' picture fails the cast and lands in the Catch, where a message beginning with "2" is
            ' shown.
            Dim bm() As Byte = CType(ds.Tables(0).Rows(0).Item("picture"), Byte())
            Dim ms As MemoryStream = New MemoryStream(bm)
            Me.PictureBox1.BackgroundImage = Image.FromStream(ms)
        Catch ex As Exception
            con.Close()
            MessageBox.Show("2" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the unread messages (vaziyat '0') sent by the selected contact to the logged-in
    ''' user, oldest id first, but shows only the first one and then sets its vaziyat to '1', so a
    ''' backlog of three messages takes three ticks to appear.
    ''' </summary>
    Private Sub load_chat()
        Try

            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter
            Dim f As Integer
            Dim s As Integer
            connect()
            ds.Clear()
            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT ID, fer, gi, matn, vaziyat FROM  dbo.tbl_chat WHERE (vaziyat = '0') AND (fer = @fer) AND (gi = @gi) order by id"
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@gi", SqlDbType.NVarChar).Value = login.txt_user.Text.ToString
            cmd.Parameters.Add("@fer", SqlDbType.NVarChar).Value = lbl_user_id.Text.ToString
            cmd.Connection = con
            da.SelectCommand = cmd
            da.SelectCommand.Connection = con
            con.Open()
            da.Fill(ds, "tbl_chat")
            con.Close()
            ' f is the transcript length before the append and s covers the name plus the colon:
            ' for the name "Ali", s is 4, so only "Ali:" turns red and the message text keeps the
            ' default colour.
            f = txt_conversation.Text.Length
            s = lbl_user_name.Text.Length + 1
            ' When no unread row exists, Rows(0) throws here; the Catch only closes the connection
            ' and shows nothing, so an empty poll is silent.
            txt_conversation.AppendText(lbl_user_name.Text & ": " & ds.Tables(0).Rows(0).Item(3) & Environment.NewLine)
            txt_conversation.SelectionStart = (f)
            txt_conversation.SelectionLength = (s)
            txt_conversation.SelectionColor = Color.Red
            txt_conversation.ScrollToCaret()
            ' The id is kept in lbl_chat_id so that the update below marks exactly the message
            ' that was just shown.
            lbl_chat_id.Text = (ds.Tables(0).Rows(0).Item(0))
            connect()
            ds.Clear()
            cmd.Parameters.Clear()
            cmd.CommandText = "update tbl_chat set vaziyat='1' where id=@id"
            cmd.Parameters.Clear()
            cmd.Parameters.Add("@id", SqlDbType.NVarChar).Value = lbl_chat_id.Text.ToString
            connect()
            cmd.Connection = con
            con.Open()
            cmd.ExecuteNonQuery()
            con.Close()
        Catch ex As Exception
            con.Close()

        End Try
    End Sub


    ''' <summary>
    ''' Loads the contacts and starts polling; until a contact is picked, load_chat runs with
    ''' whatever lbl_user_id holds.
    ''' </summary>
    Private Sub chat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
        load_data()

        Timer1.Start()
        PictureBox2.BackgroundImage = main.PictureBox1.BackgroundImage
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        user_search.CheckBox1.Visible = True
        user_search.Button1.Visible = True
        user_search.Label2.Visible = True
        user_search.ComboBox1.Visible = True
        user_search.Show()
        user_search.DataGridView1.Columns(0).Visible = False
    End Sub

    ''' <summary>
    ''' A single click already changes the id that Timer1 polls and sends to. When the id changes,
    ''' the transcript is cleared and the name and photo are loaded for the new contact.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        ' Resets every row to black first, so only the clicked row stays highlighted.
        For i As Integer = 0 To DataGridView1.RowCount - 1
            DataGridView1.Rows(i).DefaultCellStyle.ForeColor = Color.Black
        Next
        DataGridView1.CurrentRow.DefaultCellStyle.ForeColor = Color.Sienna
        ' Reloads only when a different contact is picked, so clicking the same row keeps the
        ' transcript.
        If Me.lbl_user_id.Text <> DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value.ToString Then
            Me.lbl_chat_id.Text = 0
            Me.txt_conversation.Text = ""
            Me.lbl_user_id.Text = DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value
            load_image()
        End If
    End Sub

    ''' <summary>
    ''' Unlike a single click, this always clears the transcript and reloads, even for the same
    ''' contact, but it refuses the logged-in user's own id.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Dim d As Integer = Me.DataGridView1.CurrentRow.Index
        If (Me.DataGridView1.Item(0, d).Value = login.txt_user.Text) Then
            MessageBox.Show("مجاز به ایجاد گفتگو با خودتان نمی باشید")
            Return
        End If
        Me.lbl_chat_id.Text = 0
        Me.txt_conversation.Text = ""
        Me.lbl_user_id.Text = Me.DataGridView1.Item(0, d).Value
        load_image()
    End Sub

    ''' <summary>
    ''' Empty input is ignored; otherwise the message is stored with vaziyat '0', so the receiver's
    ''' load_chat will pick it up, and it is then echoed locally.
    ''' </summary>
    Private Sub btn_send_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_send.Click
        If Me.txt_me.Text = "" Then
            Return
        End If
        Try

            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter
            Dim f As Integer
            Dim s As Integer

            cmd.CommandText = "INSERT into tbl_chat ( fer, gi, matn,vaziyat) values (@fer,@gi,@matn,'0')"

            cmd.Parameters.Clear()

            cmd.Parameters.Add("@fer", SqlDbType.NVarChar).Value = login.txt_user.Text
            cmd.Parameters.Add("@gi", SqlDbType.NVarChar).Value = lbl_user_id.Text
            cmd.Parameters.Add("@matn", SqlDbType.NVarChar).Value = txt_me.Text

            connect()

            cmd.Connection = con
            con.Open()
            cmd.ExecuteNonQuery()
            con.Close()

            f = txt_conversation.Text.Length
            ' The colouring uses the same offsets as load_chat, but in blue and with the local
            ' user's name from main.lbl_karbar as the prefix.
            s = main.lbl_karbar.Text.Length + 1
            txt_conversation.AppendText(main.lbl_karbar.Text & ": " & txt_me.Text & Environment.NewLine)
            txt_conversation.SelectionStart = (f)
            txt_conversation.SelectionLength = (s)
            txt_conversation.SelectionColor = Color.Blue
            ' The input box is cleared only after the insert succeeded; if the insert throws, the
            ' text stays for a retry.
            txt_me.Text = ""
            txt_conversation.ScrollToCaret()
        Catch ex As Exception
            con.Close()
            MessageBox.Show("5" & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Only appends a fixed notice to the local transcript; nothing is written to tbl_chat, so the
    ''' contact never sees it.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim f As Integer
        Dim s As Integer
        f = txt_conversation.Text.Length
        ' The span starts at the line break that the appended text begins with, so the extra
        ' characters in s cover that break before the name.
        s = (main.lbl_karbar.Text & " توجه کن!!!").ToString.Length + 2
        txt_conversation.AppendText(Environment.NewLine & main.lbl_karbar.Text & ": توجه کن!!!" & Environment.NewLine & Environment.NewLine)
        txt_conversation.SelectionStart = (f)
        txt_conversation.SelectionLength = (s)
        txt_conversation.SelectionColor = Color.Red
        txt_conversation.ScrollToCaret()
    End Sub

    ''' <summary>
    ''' Despite its name, this runs on TextChanged: the id "0", which both grid handlers set while
    ''' switching contacts, disables input, and any other id enables it.
    ''' </summary>
    Private Sub lbl_user_id_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_user_id.TextChanged
        If (Me.lbl_user_id.Text = "0") Then
            txt_me.Enabled = False
            btn_send.Enabled = False
        Else
            txt_me.Enabled = True
            btn_send.Enabled = True
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim f As Integer
        Dim s As Integer
        f = txt_conversation.Text.Length
        ' s counts the name, ": ", the word and its trailing space, so the colour stops before the
        ' emoticon; like the other local-only buttons, nothing reaches the database.
        s = (main.lbl_karbar.Text & ": ناراحتم ").ToString.Length
        txt_conversation.AppendText(main.lbl_karbar.Text & ": ناراحتم :(" & Environment.NewLine & Environment.NewLine)
        txt_conversation.SelectionStart = (f)
        txt_conversation.SelectionLength = (s)
        txt_conversation.SelectionColor = Color.Brown
        txt_conversation.ScrollToCaret()
        txt_me.Focus()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim f As Integer
        Dim s As Integer
        f = txt_conversation.Text.Length
        s = (main.lbl_karbar.Text & ": لبخند ").ToString.Length
        txt_conversation.AppendText(main.lbl_karbar.Text & ": لبخند :)" & Environment.NewLine & Environment.NewLine)
        txt_conversation.SelectionStart = (f)
        txt_conversation.SelectionLength = (s)
        txt_conversation.SelectionColor = Color.Brown
        txt_conversation.ScrollToCaret()
        txt_me.Focus()
    End Sub

    ''' <summary>
    ''' Saves the transcript as RTF to a chosen folder; "/" and ":" are removed from the built file
    ''' name, so a time such as "12:30" becomes "1230" and the name stays a valid path.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Try
            Dim dlg As New FolderBrowserDialog
            If dlg.ShowDialog() <> DialogResult.OK Then
                Return
            End If
            txt_conversation.SaveFile(dlg.SelectedPath & "\" & "مکالمه با" & Replace(Replace((lbl_user_name.Text & main.lbl_date.Text & main.lbl_time.Text & ".rtf"), "/", ""), ":", ""), RichTextBoxStreamType.RichText)
            MessageBox.Show("مکالمه شما ذخیره شد")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each tick shows at most one incoming message; see load_chat.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        load_chat()
    End Sub

    ''' <summary>
    ''' The label's caption doubles as a toggle state: one caption shows the history grid and
    ''' switches the text, and any other caption hides it again.
    ''' </summary>
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        If (Me.Label2.Text = "مشاهده تاریخچه گفتگو") Then
            Me.Label2.Text = "خروج از تاریخچه گفتگو"
            Try

                Me.DataGridView2.Visible = True
                Dim ds As New DataSet
                Dim cmd As New SqlCommand
                Dim da As New SqlDataAdapter
                Dim f As Integer
                connect()

                ds.Clear()
                cmd.Parameters.Clear()
                ' Matches both directions between the two users and joins on fer, so each row
                ' carries the sender's full name; the rows are ordered by message id.
                cmd.CommandText = "SELECT dbo.tbl_chat.gi, dbo.tbl_chat.fer, dbo.tbl_users.name + N' ' + dbo.tbl_users.family AS Expr1, dbo.tbl_chat.matn FROM dbo.tbl_chat INNER JOIN dbo.tbl_users ON dbo.tbl_chat.fer = dbo.tbl_users.ID WHERE ((dbo.tbl_chat.gi = @gi) AND (dbo.tbl_chat.fer = @fe)) OR ((dbo.tbl_chat.gi = @fe) AND (dbo.tbl_chat.fer = @gi)) ORDER BY dbo.tbl_chat.ID"
                cmd.Parameters.Clear()
                cmd.Parameters.Add("@gi", SqlDbType.NVarChar).Value = login.txt_user.Text.ToString
                cmd.Parameters.Add("@fe", SqlDbType.NVarChar).Value = lbl_user_id.Text.ToString
                cmd.Connection = con
                da.SelectCommand = cmd
                da.SelectCommand.Connection = con
                con.Open()
                da.Fill(ds, "tbl_chat")
                con.Close()
                DataGridView2.DataSource = ds
                DataGridView2.DataMember = "tbl_chat"
                With (DataGridView2)
                    .Columns(0).Visible = False
                    .Columns(1).Visible = False
                    .Columns(2).FillWeight = 100
                    .Columns(3).FillWeight = 200
                    .Columns(2).HeaderText = "کاربر"
                    .Columns(3).HeaderText = "متن پیام"
                End With
                ' Column 0 is gi, so rows whose gi equals the contact's id are the messages the
                ' logged-in user sent, and these are shaded to tell them from the contact's
                ' replies.
                For i As Integer = 0 To DataGridView2.Rows.Count - 1
                    If DataGridView2.Item(0, i).Value = lbl_user_id.Text Then
                        DataGridView2.Rows(i).DefaultCellStyle.BackColor = Color.Linen
                        DataGridView2.Rows(i).DefaultCellStyle.ForeColor = Color.DarkGray
                    End If
                Next i

            Catch ex As Exception

                ' On failure the caption and grid are put back to the closed state, so the next
                ' click tries to open the history again.
                con.Close()
                Me.Label2.Text = "مشاهده تاریخچه گفتگو"
                DataGridView2.Visible = False
                MessageBox.Show(ex.Message)
            End Try
        Else
            Me.Label2.Text = "مشاهده تاریخچه گفتگو"
            DataGridView2.Visible = False
        End If
    End Sub
End Class
