' Runs a Windows form for writing an outgoing letter. A Word template is copied into the
' application's temp folder and edited there, and the letter's details and file bytes are written
' to SQL Server, first as a draft and later under a generated number. Word is reached through COM
' interop, both through the late-bound WD object and through short-lived Word.Application
' instances. When Word fails, several handlers end by killing every winword process. The files
' temp\word.docx, temp\word2.docx and temp\<id>.docx carry the document between steps:
' copy_word_for_save refreshes word2.docx, which is what gets stored, while <id>.docx is what gets
' edited, numbered and signed.
Imports System.IO
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Partial Public Class ersale_name
    ''' <summary>
    ''' Late-bound Word application kept for the form. ShowWord1 creates it, and word_close_save
    ''' saves its documents and quits it. Until ShowWord1 runs it is a plain Object, so the calls in
    ''' word_close_save throw and fall into its Catch.
    ''' </summary>
    Public WD = New Object
    ''' <summary>
    ''' Handle of Word's main window. ShowWord1 finds it by caption and uses it for the Win32
    ''' reparenting, resizing and clipping calls.
    ''' </summary>
    Dim wdHwnd As Long
    ''' <summary>
    ''' One connection shared by every query in the form. connect resets it, and each command opens
    ''' and closes it around its own single call, so no two commands use it at once.
    ''' </summary>
    Dim con As New SqlClient.SqlConnection
    ''' <summary>
    ''' Set by Retrieve_emza: 1 when a tbl_emza row was found for the chosen user, 0 when none was.
    ''' btn_darj_emza_Click_1 zeroes it before each attempt and inserts the picture only when it
    ''' comes back as 1.
    ''' </summary>
    Dim vojood_emza As Integer = 0
    ''' <summary>
    ''' Five-character counter produced by make_sh_name. shomare_name writes it into the document
    ''' and sabt_nahaey writes it to the database. The two agree because make_sh_name runs only once
    ''' between them, inside shomare_name.
    ''' </summary>
    Dim sh_nam As String
    ''' <summary>
    ''' Chooses whose tbl_emza row Retrieve_emza reads: 1 for the sender in lbl_ferestande_id, any
    ''' other value for the logged-in user. Button4_Click sets it to 1, and btn_darj_emza_Click_1
    ''' always sets it back to 0 when it finishes.
    ''' </summary>
    Dim emza As Integer = 0
    ''' <summary>
    ''' Win32 imports used by ShowWord1 to embed Word's window in this form: find it, reparent it,
    ''' raise it, maximize it, move it and clip it to a rectangular region.
    ''' </summary>
    Public Declare Function SetWindowRgn Lib "user32" (ByVal hwnd As Integer, ByVal hRgn As Integer, ByVal bRedraw As Boolean) As Integer
    Public Declare Function ShowWindow Lib "user32" (ByVal hwnd As Integer, ByVal nCmdShow As Integer) As Integer
    Public Declare Function BringWindowToTop Lib "user32" (ByVal hwnd As Integer) As Integer
    Public Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
    Public Declare Function SetParent Lib "user32" (ByVal hWndChild As Integer, ByVal hWndNewParent As Integer) As Integer
    Public Declare Function CreateRectRgn Lib "gdi32" (ByVal X1 As Int32, ByVal Y1 As Int32, ByVal X2 As Int32, ByVal Y2 As Int32) As Int32
    Public Declare Function MoveWindow Lib "user32" (ByVal hwnd As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal bRepaint As Integer) As Integer
    Private Declare Sub mouse_event Lib "user32.dll" (ByVal dwFlags As Integer, ByVal dx As Integer, ByVal dy As Integer, ByVal cButtons As Integer, ByVal dwExtraInfo As Integer)

    ''' <summary>
    ''' Builds the form's controls first. The two handlers below are attached here because their
    ''' methods carry no Handles clause.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' btn_darj_emza_Click_1 is also called directly by Button4_Click after it sets emza.
        AddHandler btn_darj_emza.Click, AddressOf btn_darj_emza_Click_1
        AddHandler Button4.Click, AddressOf Button4_Click
    End Sub

    ''' <summary>
    ''' Closes con before assigning the connection string, because ADO.NET will not change
    ''' ConnectionString on an open connection. Callers still open con themselves after setting it
    ''' on their command. con_str is read again on every call.
    ''' </summary>
    Private Sub connect()
        con.Close()
        con.ConnectionString = con_str

    End Sub
    ''' <summary>
    ''' Starts a new Word instance, embeds its window inside this form and opens filename. The
    ''' caption is set before FindWindow so that the window can be found by Word's window class
    ''' OpusApp together with that caption.
    ''' </summary>
    Private Sub ShowWord1(Optional ByVal filename As String = "")
        Try

            WD = CreateObject("Word.Application")

            WD.Caption = "نامه صادره"
            wdHwnd = FindWindow("OpusApp", WD.Caption)

            BringWindowToTop(wdHwnd)
            ' Once the Word window is a child of this form, the coordinates given to MoveWindow
            ' below are relative to the form's client area.
            SetParent(wdHwnd, Me.Handle)
            ' 3 is SW_MAXIMIZE for ShowWindow.
            ShowWindow(wdHwnd, 3)
            WD.Documents.Open(filename)
            WD.CommandBars("Menu Bar").Enabled = True
            WD.CommandBars("Standard").Visible = False
            WD.CommandBars("Tables and Borders").Visible = False
            WD.CommandBars("View").Controls(3).Execute
            WD.ActiveWindow.DisplayVerticalRuler = True
            WD.ActiveWindow.DisplayRulers = True
            Dim Pic As Integer
            ' Region coordinates are relative to the Word window. Example: a form of 1000×800
            ' gives the region (3,33)-(998,700), while the window is placed at (0,125) with size
            ' 1000×680. The left 3 and top 33 pixels of Word's window are therefore cut away.
            Pic = CreateRectRgn(3, 33, Me.Width - 2, Me.Height - 100)
            MoveWindow(wdHwnd, 0, 125, Me.Width, (Me.Height) - 120, 1)
            ' After a successful SetWindowRgn the system owns the region handle, so Pic is not
            ' deleted here.
            SetWindowRgn(wdHwnd, Pic, True)
        Catch ex As Exception
            ' On any failure, every process named winword is killed in nine passes before the
            ' message appears. This includes Word instances this form did not start.
            Dim count As Integer
            For count = 0 To 8
                Dim D() As Process
                D = Process.GetProcessesByName("winword")
                Dim P As Process
                For Each P In D
                    P.Kill()
                Next
            Next
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Saves every document open in WD and quits it. Any failure, including WD never having been
    ''' started, is swallowed and only repaints the form, so callers run it unconditionally before
    ''' touching the temp files.
    ''' </summary>
    Public Sub word_close_save()
        Try
            WD.Documents.Save
            WD.Quit
        Catch ex As Exception

            Me.Refresh()
        End Try
    End Sub
    ''' <summary>
    ''' Releases the late-bound Word through word_close_save so it holds no file open. It then tries
    ''' to delete the target up to 21 times and copies the source with overwrite. Any error shows
    ''' its message and closes the login form.
    ''' </summary>
    Public Sub copyfile(ByVal sourcefilename As String, ByVal targetfilename As String)
        Try
            word_close_save()
            Dim i As Integer = 0
            Do
                ' Exists is checked on each pass, so once a delete succeeds the remaining passes
                ' do nothing. A delete that throws leaves the loop at once and goes to the Catch.
                If System.IO.File.Exists(targetfilename) Then
                    System.IO.File.Delete(targetfilename)

                End If
                i = i + 1
            Loop Until i > 20

            System.IO.File.Copy(sourcefilename, targetfilename, True)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            login.Close()

        End Try
    End Sub
    ''' <summary>
    ''' Refreshes temp\word2.docx, the file that the save and edit paths read into tbl_name_zamime.
    ''' The letter's own temp\&lt;lbl_id&gt;.docx is copied when it exists, otherwise the blank
    ''' template temp\word.docx. Before the first save lbl_id has no matching file, so the template
    ''' is used.
    ''' </summary>
    Private Sub copy_word_for_save()
        Dim apppath As String = My.Application.Info.DirectoryPath
        Try
            If System.IO.File.Exists(apppath & "\temp\" & lbl_id.Text & ".docx") Then
                copyfile(apppath & "\temp\" & lbl_id.Text & ".docx", apppath & "\temp\word2.docx")
            Else
                copyfile(apppath & "\temp\word.docx", apppath & "\temp\word2.docx")

            End If
        Catch ex As Exception
            ' copyfile catches its own errors, so this fallback runs only for failures outside it,
            ' such as in the Exists check or in building the path.
            copyfile(apppath & "\temp\word.docx", apppath & "\temp\word2.docx")

        End Try
    End Sub

    ''' <summary>
    ''' MsgBox returns 1 for OK. On OK the letter temp\&lt;lbl_id&gt;.docx is handed to the shell
    ''' and opens in its associated program. Both branches maximize and reload main, then close this
    ''' form. ersale_name_FormClosing then sets main back to Normal.
    ''' </summary>
    Private Sub print_name()
        Try
            Dim a As Integer = MsgBox("آیا قبل از خروج مایل به چاپ این نامه می باشید؟", MsgBoxStyle.OkCancel, title_msg_buzz)
            If a = 1 Then
                main.WindowState = FormWindowState.Maximized
                main.load_data()
                Dim filename As String
                Dim apppath As String = My.Application.Info.DirectoryPath
                filename = apppath & "\temp\" & lbl_id.Text & ".docx"
                System.Diagnostics.Process.Start(filename)
                Me.Close()
            Else
                main.WindowState = FormWindowState.Maximized
                main.load_data()
                Me.Close()
            End If

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Computes the next five-digit letter counter for the current year and format, and stores it
    ''' in sh_nam. A failure is shown and empties sh_nam, so no earlier letter's counter is used
    ''' again.
    ''' </summary>
    Private Sub make_sh_name()
        Try
            Dim return_str As String
            Dim ds As New DataSet
            Dim command As New SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            Dim sartarikh As String
            Dim noe_name1 As String

            ' First four characters of main.lbl_date. The query matches them anywhere inside
            ' date_name.
            sartarikh = Mid(main.lbl_date.Text, 1, 4)
            ' Characters 3 and 4 of the date are the two-digit year. With the format text and the
            ' base data suffix they match the end that shomare_name and sabt_nahaey write into
            ' the number.
            noe_name1 = "_" & Mid(main.lbl_date.Text, 3, 2) & Combo_format_name.Text & lbl_format_sh.Text

            connect()
            ds.Clear()
            command.Parameters.Clear()

            ' Only SA letters are counted, and only those whose date_name contains the four-digit
            ' year and whose sh_name ends with "_", the two-digit year, the format text and the
            ' suffix. The counter is zero-padded, so the descending string sort puts the highest
            ' counter first.
            command.CommandText = "SELECT TOP (100) PERCENT sh_name, date_name, noe_name FROM   dbo.tbl_name_moshakhasat GROUP BY sh_name, date_name, noe_name HAVING (noe_name = N'SA') AND (date_name LIKE N'%' + @date_name + N'%') AND (sh_name LIKE N'%' + @sh_name) ORDER BY sh_name DESC"
            command.Parameters.Clear()
            command.Parameters.Add("@date_name", SqlDbType.NVarChar).Value = sartarikh.ToString
            command.Parameters.Add("@sh_name", SqlDbType.NVarChar).Value = noe_name1.ToString
            command.Connection = con
            da.SelectCommand = command
            da.SelectCommand.Connection = con
            con.Open()
            da.Fill(ds, "tbl_name_moshakhasat")
            con.Close()
            Dim name_max As Integer
            If ds.Tables(0).Rows.Count = 0 Then
                ' When no earlier letter matches, 100000 makes the sum below 200001 and the
                ' counter "00001".
                name_max = 100000
            Else
                ' Both format texts are removed from the highest sh_name, so its first five
                ' characters are the counter. Example: prefix P and counter 00042 turn "P00042_…"
                ' into "00042_…". Mid then gives "00042", which is stored as 42.
                Dim name_str As String = Replace(Replace(ds.Tables(0).Rows(0).Item(0), Combo_format_name.Text, ""), combo_format_name_2.Text, "")

                name_max = Mid(name_str, 1, 5)
            End If
            ' Adding 100001 yields a six-digit number whose last five digits are counter+1 with
            ' leading zeros: 42 becomes 100043, which gives "00043". At 99999 the sum is 200000
            ' and Mid returns "00000".
            Dim name_i As Integer = 100001 + name_max
            return_str = Mid(name_i, 2, 5)

            sh_nam = return_str

        Catch ex As Exception
            sh_nam = Nothing
            MessageBox.Show("6612" & ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Opens the letter (temp\&lt;lbl_id&gt;.docx, or temp\word.docx when that file is absent)
    ''' through interop only to remove its protection and save it. It then hands the file to the
    ''' shell, which opens it in the associated program. The empty inner Catch lets the shell step
    ''' run even when Unprotect throws. Any other failure silently kills every winword process.
    ''' </summary>
    Public Sub view_document()
        Try
            If File.Exists(My.Application.Info.DirectoryPath & "\temp\" & lbl_id.Text & ".docx") Then

                Dim wrdApp = New Word.Application
                Dim wrdDoc As Word.Document
                Dim filename As String
                Dim apppath As String = My.Application.Info.DirectoryPath
                filename = apppath & "\temp\" & lbl_id.Text & ".docx"
                wrdDoc = wrdApp.Documents.Open(filename)
                wrdDoc.Activate()
                Try
                    ' The same password string is used when shomare_name protects the numbered
                    ' letter.
                    wrdDoc.Unprotect("17536")
                    wrdDoc.Save()

                    wrdDoc.Close()
                Catch ex As Exception
                End Try
                wrdDoc = Nothing
                wrdApp = Nothing
                System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\temp\" & lbl_id.Text & ".docx")


            Else
                Dim wrdApp = New Word.Application
                Dim wrdDoc As Word.Document
                Dim filename As String
                Dim apppath As String = My.Application.Info.DirectoryPath
                filename = apppath & "\temp\word.docx"
                wrdDoc = wrdApp.Documents.Open(filename)
                wrdDoc.Activate()
                Try
                    wrdDoc.Unprotect("17536")
                    wrdDoc.Save()

                    wrdDoc.Close()
                Catch ex As Exception
                End Try
                wrdDoc = Nothing
                wrdApp = Nothing
                System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\temp\word.docx")
            End If
        Catch ex As Exception
            Try
                Dim D() As Process
                D = Process.GetProcessesByName("winword")
                Dim P As Process
                For Each P In D
                    P.Kill()
                Next
            Catch ex2 As Exception
            End Try
        End Try

    End Sub
    ''' <summary>
    ''' Looks up the user named in lbl_ferestande in View_combo_user. It binds lbl_ferestande_id and
    ''' lbl_ferestande_onvan to the id and semat columns through BindingSource2, so both labels show
    ''' the first matching row. LOAD_ferestande repeats these steps and adds the button logic.
    ''' </summary>
    Private Sub load_user()
        Dim ds1 As New DataSet
        Dim command1 As New SqlCommand
        Dim da1 As New SqlClient.SqlDataAdapter
        Dim name As String
        Dim mafogh As String
        name = lbl_ferestande.Text
        mafogh = main.lbl_mafogh.Text
        connect()
        ds1.Clear()

        command1.CommandText = "SELECT * FROM View_combo_user where name=@name"
        command1.Parameters.Clear()
        command1.Parameters.Add("@name", SqlDbType.NVarChar).Value = name.ToString
        command1.Connection = con
        da1.SelectCommand = command1
        da1.SelectCommand.Connection = con
        con.Open()
        da1.Fill(ds1, "View_combo_user")
        con.Close()
        connect()
        command1.Connection = con
        con.Open()
        command1.ExecuteNonQuery()
        con.Close()

        BindingSource2.DataSource = ds1
        BindingSource2.DataMember = "View_combo_user"


        ' Existing bindings are cleared first because adding a second binding to the same Text
        ' property throws.
        lbl_ferestande_id.DataBindings.Clear()
        lbl_ferestande_onvan.DataBindings.Clear()
        lbl_ferestande_id.DataBindings.Add("TEXT", BindingSource2, "id")
        lbl_ferestande_onvan.DataBindings.Add("TEXT", BindingSource2, "semat")

    End Sub
    ''' <summary>
    ''' Creates the letter as a draft in three steps, each with its own Try. It inserts the details
    ''' into tbl_name_moshakhasat, finds the new row and binds lbl_id to it, then stores the bytes
    ''' of temp\word2.docx in tbl_name_zamime under that id. A failed step shows a message, and the
    ''' later steps still run with whatever lbl_id then holds. copy_word_for_save must run first so
    ''' that word2.docx holds the current text.
    ''' </summary>
    Private Sub save_moshakhasat_name()
        word_close_save()
        ' The subject is the only required field. Without it nothing is written.
        If txt_mozoo.Text = "" Then
            MessageBox.Show("لطفا اطلاعات را بصورت کامل وارد نمایید", title_msg_buzz)
        Else
            Dim new_id As Object = Nothing
            Try
                Dim user_id As String = login.txt_user.Text
                Dim ferstande As String
                Dim ferstande_id As String
                Dim ferstande_onvan As String
                Dim girande As String
                Dim girande_onvan As String
                Dim noe_name As String

                Dim mozoo As String
                mozoo = txt_mozoo.Text
                ferstande = lbl_ferestande.Text
                ferstande_id = lbl_ferestande_id.Text
                ferstande_onvan = lbl_ferestande_onvan.Text
                girande = txt_girande.Text
                girande_onvan = txt_onvan.Text
                ' Every letter stored by this form gets noe_name SA, which is the value
                ' make_sh_name filters on.
                noe_name = "SA"
                Dim ds As New DataSet
                Dim command As New SqlCommand
                Dim da As New SqlClient.SqlDataAdapter

                ' SCOPE_IDENTITY returns the identity created by this insert in this scope, so
                ' ExecuteScalar yields the new row's id even when other sessions insert at the
                ' same time.
                command.CommandText = "INSERT into tbl_name_moshakhasat (user_id,mozoo,ferestande,ferestande_id,ferestande_onvan,girande,girande_onvan,noe_name) values (@user_id,@mozoo,@ferestande,@ferestande_id,@ferestande_onvan,@girande,@girande_onvan,@noe_name); SELECT SCOPE_IDENTITY()"
                command.Parameters.Clear()
                command.Parameters.Add("@user_id", SqlDbType.NVarChar).Value = user_id.ToString
                command.Parameters.Add("@mozoo", SqlDbType.NVarChar).Value = mozoo.ToString
                command.Parameters.Add("@ferestande", SqlDbType.NVarChar).Value = ferstande.ToString
                command.Parameters.Add("@ferestande_id", SqlDbType.NVarChar).Value = ferstande_id.ToString
                command.Parameters.Add("@ferestande_onvan", SqlDbType.NVarChar).Value = ferstande_onvan.ToString
                command.Parameters.Add("@girande", SqlDbType.NVarChar).Value = girande.ToString
                command.Parameters.Add("@girande_onvan", SqlDbType.NVarChar).Value = girande_onvan.ToString
                command.Parameters.Add("@noe_name", SqlDbType.NVarChar).Value = noe_name.ToString

                connect()
                command.Connection = con
                con.Open()
                new_id = command.ExecuteScalar()
                con.Close()

            Catch ex As Exception
                con.Close()
                MessageBox.Show("6623" & error_msg & Environment.NewLine & ex.Message, title_msg_info)

            End Try
            Try
                Dim ds1 As New DataSet
                Dim command1 As New SqlCommand
                Dim da1 As New SqlClient.SqlDataAdapter
                Dim user_id As String = login.txt_user.Text

                connect()
                ds1.Clear()
                command1.Parameters.Clear()
                ' The new row is looked up by the id returned from the insert above, and lbl_id
                ' is bound to it.
                command1.CommandText = "SELECT top 1 id,user_id From tbl_name_moshakhasat where id=@id and user_id=@user_id order by id DESC"
                command1.Parameters.Clear()
                command1.Parameters.Add("@user_id", SqlDbType.NVarChar).Value = user_id.ToString
                ' If the insert failed, new_id is Nothing and Convert.ToString gives an empty
                ' string, so no row matches and the binding fails into the Catch.
                command1.Parameters.Add("@id", SqlDbType.NVarChar).Value = Convert.ToString(new_id)
                command1.Connection = con
                da1.SelectCommand = command1
                da1.SelectCommand.Connection = con
                con.Open()
                da1.Fill(ds1, "tbl_name_moshakhasat")
                con.Close()

                BindingSource3.DataSource = ds1
                BindingSource3.DataMember = "tbl_name_moshakhasat"
                lbl_id.DataBindings.Clear()
                ' lbl_id takes its text from this binding, so the next step files the document
                ' under the new row's id.
                lbl_id.DataBindings.Add("text", BindingSource3, "id")
            Catch ex As Exception
                MessageBox.Show("مرکز ارتباط مجاز یافت نشد", title_msg_buzz)
                MessageBox.Show(ex.Message)
                con.Close()
            End Try
            Try
                Dim ID As String = lbl_id.Text
                Dim noe_sanad As String
                noe_sanad = "متن اصلی نامه"
                Dim name_sanad As String
                name_sanad = "word.docx"
                Dim ds As New DataSet
                Dim command As New SqlCommand
                Dim da As New SqlClient.SqlDataAdapter
                Dim filename As String
                Dim apppath As String = My.Application.Info.DirectoryPath
                filename = apppath & "\temp\word2.docx"

                ' The whole file is read into memory. Convert.ToInt32 of the length throws for
                ' files larger than Int32.MaxValue bytes.
                Dim FS1 As FileStream = New FileStream(filename, FileMode.Open, FileAccess.Read)
                Dim BR1 As BinaryReader = New BinaryReader(FS1)

                Dim file_sanad() As Byte = BR1.ReadBytes(Convert.ToInt32(FS1.Length))

                BR1.Close()
                FS1.Close()

                command.CommandText = "INSERT into tbl_name_zamime (tbl_name_moshakhasat_id,noe_sanad,name_sanad,File_sanad) values (@tbl_name_moshakhasat_id,@noe_sanad,@name_sanad,@File_sanad)"
                command.Parameters.Clear()
                command.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = ID.ToString
                command.Parameters.Add("@noe_sanad", SqlDbType.NVarChar).Value = noe_sanad.ToString
                command.Parameters.Add("@name_sanad", SqlDbType.NVarChar).Value = name_sanad.ToString
                ' The attachment is tied to the letter by tbl_name_moshakhasat_id. Its name_sanad
                ' "word.docx" is what btn_edit_Click and btn_ersal_be_karpooshe_Click match when
                ' they replace the bytes.
                command.Parameters.Add("@File_sanad", SqlDbType.Binary).Value = file_sanad



                connect()
                command.Connection = con
                con.Open()
                command.ExecuteNonQuery()
                con.Close()
            Catch ex As Exception

                MessageBox.Show("6624" & error_msg & Environment.NewLine & ex.Message, title_msg_info)
                MessageBox.Show(ex.Message)
                con.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Updates the referral rows of the letter in lbl_id. VB converts tbl_karbar_id for the
    ''' comparison with 0. "0" sets vaziyat on every referral row of the letter. Any other value
    ''' reassigns only the rows in state VI to that user, with main's date and time and the
    ''' logged-in user as erja_dahande_id. A non-numeric id, such as an empty one, makes the
    ''' comparison throw before either Try.
    ''' </summary>
    Private Sub edit_erja(ByVal vaziyat As String, ByVal tbl_karbar_id As String)
        If tbl_karbar_id = 0 Then
            Try
                Dim ID As String = lbl_id.Text
                Dim date_erja As String
                date_erja = main.lbl_date.Text
                Dim time_erja As String
                time_erja = main.lbl_time.Text
                Dim erja_dahande_id As String
                erja_dahande_id = login.txt_user.Text
                Dim ds As New DataSet
                Dim command As New SqlCommand
                Dim da As New SqlClient.SqlDataAdapter

                command.CommandText = "UPDATE tbl_name_erja SET vaziyat=@vaziyat  WHERE tbl_name_moshakhasat_id=@tbl_name_moshakhasat_id"
                command.Parameters.Clear()
                command.Parameters.Add("@vaziyat", SqlDbType.NVarChar).Value = vaziyat.ToString
                command.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = ID.ToString

                connect()
                command.Connection = con
                con.Open()
                command.ExecuteNonQuery()
                con.Close()

            Catch ex As Exception
                MessageBox.Show("6625" & error_msg & Environment.NewLine & ex.Message, title_msg_info)
                con.Close()
            End Try
        Else
            Try
                Dim ID As String = lbl_id.Text
                Dim date_erja As String
                date_erja = main.lbl_date.Text
                Dim time_erja As String
                time_erja = main.lbl_time.Text
                Dim erja_dahande_id As String
                erja_dahande_id = login.txt_user.Text
                Dim ds As New DataSet
                Dim command As New SqlCommand
                Dim da As New SqlClient.SqlDataAdapter

                command.CommandText = "UPDATE tbl_name_erja SET tbl_karbar_id=@tbl_karbar_id, date_erja=@date_erja,time_erja=@time_erja,vaziyat=@vaziyat,erja_dahande_id=@erja_dahande_id WHERE tbl_name_moshakhasat_id=@tbl_name_moshakhasat_id and vaziyat=@vaziyat2 "
                command.Parameters.Clear()
                command.Parameters.Add("@tbl_karbar_id", SqlDbType.NVarChar).Value = tbl_karbar_id.ToString
                command.Parameters.Add("@date_erja", SqlDbType.NVarChar).Value = date_erja.ToString
                command.Parameters.Add("@time_erja", SqlDbType.NVarChar).Value = time_erja.ToString
                command.Parameters.Add("@vaziyat", SqlDbType.NVarChar).Value = vaziyat.ToString
                command.Parameters.Add("@erja_dahande_id", SqlDbType.NVarChar).Value = erja_dahande_id.ToString
                command.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = ID.ToString
                ' Only rows still in VI are moved, so referral rows in other states keep their
                ' user, date and state.
                command.Parameters.Add("@vaziyat2", SqlDbType.NVarChar).Value = "VI"

                connect()
                command.Connection = con
                con.Open()
                command.ExecuteNonQuery()
                con.Close()

            Catch ex As Exception
                MessageBox.Show("66252" & error_msg & Environment.NewLine & ex.Message, title_msg_info)
                con.Close()
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Adds one referral row for the letter in lbl_id, addressed to the logged-in user and given by
    ''' that same user, with the supplied state and note and main's current date and time.
    ''' btn_pishnevis_Click uses it for the draft's VI row, and Button3_Click_1 uses it for the DN
    ''' row after final registration.
    ''' </summary>
    Private Sub set_erja(ByVal vaziyat As String, ByVal tozih As String)
        Try
            Dim ID As String = lbl_id.Text
            Dim login_id As String = login.txt_user.Text

            Dim date_erja As String
            date_erja = main.lbl_date.Text
            Dim time_erja As String
            time_erja = main.lbl_time.Text
            Dim erja_dahande_id As String
            erja_dahande_id = login.txt_user.Text
            Dim ds As New DataSet
            Dim command As New SqlCommand
            Dim da As New SqlClient.SqlDataAdapter

            command.CommandText = "INSERT into tbl_name_erja ( tbl_name_moshakhasat_id, tbl_karbar_id, tozih, date_erja, time_erja, vaziyat, erja_dahande_id) values (@tbl_name_moshakhasat_id,@tbl_karbar_id,@tozih,@date_erja,@time_erja,@vaziyat,@erja_dahande_id)"
            command.Parameters.Clear()
            command.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = ID.ToString
            command.Parameters.Add("@tbl_karbar_id", SqlDbType.NVarChar).Value = login_id.ToString
            command.Parameters.Add("@tozih", SqlDbType.NVarChar).Value = tozih.ToString
            command.Parameters.Add("@date_erja", SqlDbType.NVarChar).Value = date_erja.ToString
            command.Parameters.Add("@time_erja", SqlDbType.NVarChar).Value = time_erja.ToString
            command.Parameters.Add("@vaziyat", SqlDbType.NVarChar).Value = vaziyat.ToString
            command.Parameters.Add("@erja_dahande_id", SqlDbType.NVarChar).Value = erja_dahande_id.ToString

            connect()
            command.Connection = con
            con.Open()
            command.ExecuteNonQuery()
            con.Close()

        Catch ex As Exception
            MessageBox.Show("6626" & error_msg & Environment.NewLine & ex.Message, title_msg_info)
            con.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Undoes what ersale_name_Load did to main: re-enables main and its grid, restarts its two
    ''' timers and restores its window. It runs on every close path, including the Me.Close calls in
    ''' print_name and btn_ersal_be_karpooshe_Click.
    ''' </summary>
    Private Sub ersale_name_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        main.DataGridView1.Enabled = True
        main.Timer_load_data.Start()
        main.Timer1.Start()
        main.WindowState = FormWindowState.Normal
        main.Enabled = True
    End Sub


    ''' <summary>
    ''' Minimizes and resizes main, loads the sender and the permission-dependent buttons, binds the
    ''' number suffix, and loads the groups that supply number formats. Main stays disabled from the
    ''' end of this handler until the form closes.
    ''' </summary>
    Private Sub ersale_name_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
        main.WindowState = FormWindowState.Minimized
        Dim SIZE_1 As New Size(Screen.PrimaryScreen.Bounds.Width - 10, Screen.PrimaryScreen.Bounds.Height - 30)
        main.Size = SIZE_1
        ' lbl_ferestande is filled from main only below, so this lookup uses the label's initial
        ' text. LOAD_ferestande repeats the lookup once the name is set.
        load_user()


        ' main.lbl_permission is read as a string of flag characters: position 13 gates
        ' Btn_format_name and position 14 gates btn_ferestande, and "0" disables. A string too
        ' short for the position gives an empty Mid result, and that comparison throws.
        If Mid(main.lbl_permission.Text, 13, 1) = 0 Then
            Btn_format_name.Enabled = False
        Else
            Btn_format_name.Enabled = True
        End If
        lbl_ferestande.Text = main.lbl_name.Text & " " & main.lbl_family.Text
        LOAD_ferestande()
        If Mid(main.lbl_permission.Text, 14, 1) = 0 Then
            btn_ferestande.Enabled = False
        Else
            btn_ferestande.Enabled = True
        End If

        Try
            Dim ds As New DataSet
            Dim command As New SqlCommand
            Dim da As New SqlClient.SqlDataAdapter

            connect()
            ds.Clear()
            command.Parameters.Clear()
            ' lbl_format_sh is bound to f_sh_name of the first tbl_base_data row. This is the
            ' suffix that ends every letter number and that make_sh_name matches.
            command.CommandText = "SELECT * From tbl_base_data"
            command.Parameters.Clear()

            command.Connection = con
            da.SelectCommand = command
            da.SelectCommand.Connection = con
            con.Open()
            da.Fill(ds, "tbl_base_data")
            con.Close()

            Dim bindsource As New BindingSource
            bindsource.DataSource = ds
            bindsource.DataMember = "tbl_base_data"
            lbl_format_sh.DataBindings.Clear()
            lbl_format_sh.DataBindings.Add("text", bindsource, "f_sh_name")
        Catch ex As Exception
            MessageBox.Show("6611" & ex.Message)
        End Try
        ' Binds DataGridView1 to every tbl_group row and takes the first row's two format texts.
        ' The next block then replaces both with only the user's groups. Failures here are ignored
        ' because that block sets the same controls.
        Try
            connect()
            Dim groups_strings As String = Replace(main.lbl_grp.Text, " ", "")
            Dim groups_string() As String = groups_strings.Split(",")
            Dim strWhere = "0"
            Dim i As Integer
            For i = 1 To groups_string.Length - 2
                strWhere = strWhere & ") or (id = " & groups_string(i)
            Next i

            Dim ds As New DataSet
            Dim command As New SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            connect()

            Dim group As String
            group = main.lbl_grp.Text
            ds.Clear()
            command.Parameters.Clear()
            command.CommandText = "SELECT * From tbl_group"
            command.Parameters.Clear()

            command.Connection = con
            da.SelectCommand = command
            da.SelectCommand.Connection = con
            con.Open()
            da.Fill(ds, "tbl_group")
            con.Close()

            Dim bindsource As New BindingSource
            bindsource.DataSource = ds
            bindsource.DataMember = "tbl_group"
            DataGridView1.DataSource = ds
            DataGridView1.DataMember = "tbl_group"
            ' Column 0 is hidden and columns 1 to 3 are sized. Columns 2 and 3 hold the two format
            ' texts that DataGridView1_CellClick copies into Combo_format_name and
            ' combo_format_name_2.
            With DataGridView1
                .ColumnHeadersVisible = False
                .Columns(0).Visible = False
                .Columns(1).Width = 150
                .Columns(2).Width = 50
                .Columns(3).Width = 50
            End With

            bindsource.DataSource = ds
            bindsource.DataMember = "tbl_group"
            DataGridView1.DataSource = ds
            DataGridView1.DataMember = "tbl_group"
            lbl_format_sh_grp.DataBindings.Clear()
            lbl_format_sh_grp.DataBindings.Add("text", bindsource, "sh_name")
            Combo_format_name.Text = ds.Tables(0).Rows(0).Item(2)
            combo_format_name_2.Text = ds.Tables(0).Rows(0).Item(3)

        Catch ex As Exception

        End Try
        ' Restricts the groups to those listed in main.lbl_grp, a comma-separated list whose first
        ' and last items are skipped. Example: ",3,7," splits into "", "3", "7", "", so i runs
        ' from 1 to 2. The query becomes "where (id =0) or (id = @id1) or (id = @id2)" with @id1=3
        ' and @id2=7. The leading 0 keeps the SQL valid when no ids remain.
        Try
            Dim groups_strings As String = Replace(main.lbl_grp.Text, " ", "")
            Dim groups_string() As String = groups_strings.Split(",")
            Dim strWhere = "0"
            Dim i As Integer
            For i = 1 To groups_string.Length - 2
                strWhere = strWhere & ") or (id = @id" & i
            Next i

            Dim ds As New DataSet
            Dim command As New SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            connect()

            Dim group As String
            group = main.lbl_grp.Text
            ds.Clear()
            command.Parameters.Clear()
            command.CommandText = "SELECT * From tbl_group where (id =" & strWhere & ")"
            command.Parameters.Clear()
            ' Only placeholder names enter the SQL text. The ids themselves go in as parameters,
            ' with the same numbering as the loop above.
            For i = 1 To groups_string.Length - 2
                command.Parameters.Add("@id" & i, SqlDbType.NVarChar).Value = groups_string(i)
            Next i

            command.Connection = con
            da.SelectCommand = command
            da.SelectCommand.Connection = con
            con.Open()
            da.Fill(ds, "tbl_group")
            con.Close()

            Dim bindsource As New BindingSource
            bindsource.DataSource = ds
            bindsource.DataMember = "tbl_group"
            DataGridView1.DataSource = ds
            DataGridView1.DataMember = "tbl_group"
            lbl_format_sh_grp.DataBindings.Clear()
            lbl_format_sh_grp.DataBindings.Add("text", bindsource, "sh_name")

            ' Row 0 of the filtered groups sets the default formats until the user picks another
            ' row. With no matching group this throws, the Catch empties both boxes, and
            ' load_auto_complete is skipped.
            Combo_format_name.Text = ds.Tables(0).Rows(0).Item(2)
            combo_format_name_2.Text = ds.Tables(0).Rows(0).Item(3)

            load_auto_complete()
        Catch ex As Exception
            Combo_format_name.Text = ""
            combo_format_name_2.Text = ""
            con.Close()
        End Try
        ' Same formula as ersale_name_Resize, applied once so CheckBox3 starts in place.
        CheckBox3.Left = DataGridView2.Columns(6).Width + (DataGridView2.Columns(5).Width / 2.2)
        ' main stays disabled until ersale_name_FormClosing re-enables it.
        main.Enabled = False

    End Sub
    ''' <summary>
    ''' Shows olgoo, then empties the temp folder by deleting it and creating it again, so no
    ''' earlier letter's files remain. All 31 delete attempts always run: once the folder is gone,
    ''' each further delete throws and is ignored. It finally switches the buttons so a draft can be
    ''' saved.
    ''' </summary>
    Private Sub btn_load_olgoo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_load_olgoo.Click
        Me.Cursor = Cursors.WaitCursor

        olgoo.Show()
        Dim i As Integer = 0
        Do
            Try
                System.IO.Directory.Delete(My.Application.Info.DirectoryPath & "\temp", True)

            Catch ex As Exception

            End Try
            i = i + 1
        Loop Until i > 30
        Try
            System.IO.Directory.CreateDirectory(My.Application.Info.DirectoryPath & "\temp")

        Catch ex As Exception

        End Try
        Me.TopMost = False
        btn_load_olgoo.Enabled = False
        CheckBox1.Enabled = True
        btn_pishnevis.Enabled = True


        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Repeats load_user's lookup, then decides between final registration and sending to the
    ''' sender. btn_sabt_nahaey is enabled only when the sender is the logged-in user and lbl_id is
    ''' no longer "----", that is, once a letter has been saved. It ends with janeshin_check.
    ''' </summary>
    Sub LOAD_ferestande()

        Dim ds1 As New DataSet
        Dim command1 As New SqlCommand
        Dim da1 As New SqlClient.SqlDataAdapter
        Dim name As String
        Dim mafogh As String
        name = lbl_ferestande.Text
        mafogh = main.lbl_mafogh.Text
        connect()
        ds1.Clear()

        command1.CommandText = "SELECT * FROM View_combo_user where name=@name"
        command1.Parameters.Clear()
        command1.Parameters.Add("@name", SqlDbType.NVarChar).Value = name.ToString
        command1.Connection = con
        da1.SelectCommand = command1
        da1.SelectCommand.Connection = con
        con.Open()
        da1.Fill(ds1, "View_combo_user")
        con.Close()
        connect()
        command1.Connection = con
        con.Open()
        command1.ExecuteNonQuery()
        con.Close()

        BindingSource2.DataSource = ds1
        BindingSource2.DataMember = "View_combo_user"


        lbl_ferestande_id.DataBindings.Clear()
        lbl_ferestande_onvan.DataBindings.Clear()
        lbl_ferestande_id.DataBindings.Add("TEXT", BindingSource2, "id")
        lbl_ferestande_onvan.DataBindings.Add("TEXT", BindingSource2, "semat")
        If lbl_ferestande_id.Text = login.txt_user.Text And lbl_id.Text <> "----" Then
            btn_sabt_nahaey.Enabled = True
            btn_ersal_be_karpooshe.Enabled = False
        Else
            btn_sabt_nahaey.Enabled = False
            btn_ersal_be_karpooshe.Enabled = True

        End If
        janeshin_check()
    End Sub
    ''' <summary>
    ''' When the logged-in user is not the sender, looks in tbl_janeshin for a row with janeshin_id
    ''' set to the user and karbar_id set to the sender. Exactly one such row makes Button3 and
    ''' Button4 visible. Zero or several rows leave them unchanged, since nothing here hides them.
    ''' </summary>
    Sub janeshin_check()
        If Not lbl_ferestande_id.Text = login.txt_user.Text Then

            Try

                Dim ds As New DataSet
                Dim command As New SqlCommand
                Dim da As New SqlClient.SqlDataAdapter

                connect()
                ds.Clear()
                command.Parameters.Clear()
                command.CommandText = "SELECT * from tbl_janeshin where janeshin_id=@janeshin_id and karbar_id=@karbar_id"
                command.Parameters.Add("@janeshin_id", SqlDbType.NVarChar).Value = login.txt_user.Text
                command.Parameters.Add("@karbar_id", SqlDbType.NVarChar).Value = lbl_ferestande_id.Text

                command.Connection = con
                da.SelectCommand = command
                da.SelectCommand.Connection = con
                con.Open()
                da.Fill(ds, "tbl_janeshin")
                con.Close()

                Dim bindsource As New BindingSource

                If ds.Tables(0).Rows.Count = 1 Then
                    Button3.Visible = True
                    Button4.Visible = True
                End If

            Catch ex As Exception
                con.Close()
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Wired to Click. It saves and quits the embedded Word, then re-enables btn_load_olgoo and
    ''' disables itself, reversing the button changes made by btn_load_olgoo_Click.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.Click

        word_close_save()
        btn_load_olgoo.Enabled = True
        CheckBox1.Enabled = False

    End Sub

    ''' <summary>
    ''' Saves the letter for the first time as a draft. It releases Word, refreshes word2.docx,
    ''' inserts the details and the file, adds the user's VI referral, reloads main and rebinds
    ''' lbl_id. It then switches the buttons with draft_saved and copies word2.docx to
    ''' temp\&lt;id&gt;.docx for later edits. Everything sits in one Try with an empty Catch, so a
    ''' failure stops the sequence without a message.
    ''' </summary>
    Private Sub btn_pishnevis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_pishnevis.Click
        Try
            If txt_mozoo.Text = "" Then
                MessageBox.Show("لطفا اطلاعات را بصورت کامل وارد نمایید", title_msg_buzz)
            Else
                word_close_save()

                copy_word_for_save()

                save_moshakhasat_name()

                set_erja("VI", "پیشنویس نامه")

                main.load_data()
                MessageBox.Show("نامه ثبت و در پیشنویس ها ذخیره شد", title_msg_info)

                Dim ds2 As New DataSet
                Dim command2 As New SqlCommand
                Dim da2 As New SqlClient.SqlDataAdapter
                Dim user_id As String = login.txt_user.Text

                connect()
                ds2.Clear()
                ' Re-reads the SA row just saved to rebind lbl_id. The id file copied below is
                ' named from it.
                command2.CommandText = "SELECT top 1 * FROM tbl_name_moshakhasat where id=@id and user_id=@user_id and noe_name ='SA' order by id desc"
                command2.Parameters.Clear()
                command2.Parameters.Add("@user_id", SqlDbType.NVarChar).Value = user_id.ToString
                command2.Parameters.Add("@id", SqlDbType.NVarChar).Value = lbl_id.Text
                command2.Connection = con
                da2.SelectCommand = command2
                da2.SelectCommand.Connection = con
                con.Open()
                da2.Fill(ds2, "tbl_name_moshakhasat")
                con.Close()

                connect()
                command2.Connection = con
                con.Open()
                command2.ExecuteNonQuery()
                con.Close()

                Dim BindingSource1 As New BindingSource
                BindingSource1.DataSource = ds2
                BindingSource1.DataMember = "tbl_name_moshakhasat"
                lbl_id.DataBindings.Clear()
                lbl_id.DataBindings.Add("text", BindingSource1, "ID")

                draft_saved()

                ' Overwrites: a saved template of the same id may have been written there by olgoo.
                System.IO.File.Copy(My.Application.Info.DirectoryPath & "\temp\word2.docx", My.Application.Info.DirectoryPath & "\temp\" & lbl_id.Text & ".docx", True)
            End If
        Catch ex As Exception
        End Try
        'insert mortabet

        If lbl_pasokh.Text = 1 Then
            ' Runs after the draft block whatever its outcome. If lbl_pasokh is 1, two
            ' tbl_mortabet rows link main.lbl_moshakhasat_id and the new lbl_id in both
            ' directions. Each insert has its own Try, so either can succeed on its own.
            Try
                Dim ds4 As New DataSet
                Dim command4 As New SqlCommand
                Dim da4 As New SqlClient.SqlDataAdapter

                command4.CommandText = "INSERT into tbl_mortabet (moshakhasat_id,karbar_id,mortabet_id) values (@moshakhasat_id,@karbar_id,@mortabet_id)"
                command4.Parameters.Clear()
                command4.Parameters.Add("@moshakhasat_id", SqlDbType.NVarChar).Value = main.lbl_moshakhasat_id.Text.ToString
                command4.Parameters.Add("@karbar_id", SqlDbType.NVarChar).Value = login.txt_user.Text.ToString
                command4.Parameters.Add("@mortabet_id", SqlDbType.NVarChar).Value = lbl_id.Text.ToString

                connect()
                command4.Connection = con
                con.Open()
                command4.ExecuteNonQuery()
                con.Close()

            Catch ex As Exception
                con.Close()
                MessageBox.Show("33211" & ex.Message)
            End Try
            Try
                Dim ds4 As New DataSet
                Dim command4 As New SqlCommand
                Dim da4 As New SqlClient.SqlDataAdapter

                command4.CommandText = "INSERT into tbl_mortabet (moshakhasat_id,karbar_id,mortabet_id) values (@moshakhasat_id,@karbar_id,@mortabet_id)"
                command4.Parameters.Clear()
                command4.Parameters.Add("@moshakhasat_id", SqlDbType.NVarChar).Value = lbl_id.Text.ToString
                command4.Parameters.Add("@karbar_id", SqlDbType.NVarChar).Value = login.txt_user.Text.ToString
                command4.Parameters.Add("@mortabet_id", SqlDbType.NVarChar).Value = main.lbl_moshakhasat_id.Text.ToString

                connect()
                command4.Connection = con
                con.Open()
                command4.ExecuteNonQuery()
                con.Close()

            Catch ex As Exception
                con.Close()
                MessageBox.Show("خطای زیر در ارتباط با مایکروسافت ورد یافت شد ،مجددا تلاش نمایید" & Environment.NewLine & ex.Message)
                Try
                    Dim D() As Process
                    D = Process.GetProcessesByName("winword")
                    Dim P As Process
                    For Each P In D
                        P.Kill()
                    Next
                Catch ex2 As Exception

                End Try
            End Try
        End If

    End Sub
    ''' <summary>
    ''' The state of a saved draft: after its first save here, and when open_work reopens it.
    ''' </summary>
    Public Sub draft_saved()
        GroupBox1.Enabled = True
        btn_load_olgoo.Enabled = False
        btn_pishnevis.Enabled = False
        btn_edit.Enabled = True
        btn_add_peyvast.Enabled = True

        ' Only the sender gets final registration. Anyone else gets the button that sends the
        ' letter to the sender's folder, and Button3_Click_1 checks that button's visibility
        ' before it proceeds.
        If lbl_ferestande_id.Text = login.txt_user.Text Then
            btn_sabt_nahaey.Enabled = True
        Else
            btn_ersal_be_karpooshe.Enabled = True
            btn_ersal_be_karpooshe.Visible = True
        End If
        btn_darj_emza.Enabled = True
    End Sub
    ''' <summary>
    ''' Stores the current text of temp\&lt;id&gt;.docx over the draft. A separate Word instance
    ''' first removes the protection. The embedded Word is then released, &lt;id&gt;.docx is copied
    ''' to word2.docx, the details row is updated and the stored file bytes are replaced. A Word
    ''' failure outside the inner Try kills every winword process nine times.
    ''' </summary>
    Private Sub btn_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_edit.Click
        Try
            Dim wrdApp = New Word.Application
            Dim wrdDoc As Word.Document

            wrdDoc = wrdApp.Documents.Open(My.Application.Info.DirectoryPath & "\temp\" & lbl_id.Text & ".docx")
            wrdDoc.Activate()
            Try
                wrdDoc.Unprotect("17536")
                wrdDoc.Save()
                wrdDoc.Close()
                wrdDoc = Nothing
                wrdApp = Nothing
            Catch ex As Exception

            End Try

            ' word_close_save runs on both sides of copy_word_for_save so that the late-bound Word
            ' holds neither file while it is being copied.
            word_close_save()
            copy_word_for_save()
            word_close_save()


            If txt_mozoo.Text = "" Then
                MessageBox.Show("لطفا اطلاعات را بصورت کامل وارد نمایید", title_msg_buzz)
            Else
                Try
                    Dim id As String = lbl_id.Text
                    Dim user_id As String = login.txt_user.Text
                    Dim mozoo As String
                    mozoo = txt_mozoo.Text
                    Dim ferstande As String
                    Dim ferstande_id As String
                    Dim ferstande_onvan As String
                    Dim girande As String
                    Dim girande_onvan As String
                    Dim noe_name As String

                    ferstande = lbl_ferestande.Text
                    ferstande_id = lbl_ferestande_id.Text
                    ferstande_onvan = lbl_ferestande_onvan.Text
                    girande = txt_girande.Text
                    girande_onvan = txt_onvan.Text
                    noe_name = "SA"
                    Dim ds As New DataSet
                    Dim command As New SqlCommand
                    Dim da As New SqlClient.SqlDataAdapter

                    command.CommandText = "update tbl_name_moshakhasat set user_id=@user_id,mozoo=@mozoo,ferestande=@ferestande,ferestande_id=@ferestande_id,ferestande_onvan=@ferestande_onvan,girande=@girande,girande_onvan=@girande_onvan,noe_name=@noe_name where id=@id"
                    command.Parameters.Clear()
                    command.Parameters.Add("@user_id", SqlDbType.NVarChar).Value = user_id.ToString
                    command.Parameters.Add("@mozoo", SqlDbType.NVarChar).Value = mozoo.ToString
                    command.Parameters.Add("@ferestande", SqlDbType.NVarChar).Value = ferstande.ToString
                    command.Parameters.Add("@ferestande_id", SqlDbType.NVarChar).Value = ferstande_id.ToString
                    command.Parameters.Add("@ferestande_onvan", SqlDbType.NVarChar).Value = ferstande_onvan.ToString
                    command.Parameters.Add("@girande", SqlDbType.NVarChar).Value = girande.ToString
                    command.Parameters.Add("@girande_onvan", SqlDbType.NVarChar).Value = girande_onvan.ToString
                    command.Parameters.Add("@noe_name", SqlDbType.NVarChar).Value = noe_name.ToString
                    command.Parameters.Add("@id", SqlDbType.NVarChar).Value = id.ToString

                    connect()
                    command.Connection = con
                    con.Open()
                    command.ExecuteNonQuery()
                    con.Close()

                Catch ex As Exception
                    MessageBox.Show("6627" & error_msg & Environment.NewLine & ex.Message, title_msg_info)
                End Try
                Try
                    Dim ID As String = lbl_id.Text
                    Dim noe_sanad As String
                    noe_sanad = "متن اصلی نامه"
                    Dim name_sanad As String
                    name_sanad = "word.docx"
                    Dim ds As New DataSet
                    Dim command As New SqlCommand
                    Dim da As New SqlClient.SqlDataAdapter
                    Dim filename As String
                    Dim apppath As String = My.Application.Info.DirectoryPath
                    filename = apppath & "\temp\word2.docx"

                    Dim FS1 As FileStream = New FileStream(filename, FileMode.Open, FileAccess.Read)
                    Dim BR1 As BinaryReader = New BinaryReader(FS1)

                    Dim file_sanad() As Byte = BR1.ReadBytes(Convert.ToInt32(FS1.Length))

                    BR1.Close()
                    FS1.Close()

                    ' Only the attachment named word.docx is replaced, so the letter's other
                    ' attachments keep their content.
                    command.CommandText = "update tbl_name_zamime set File_sanad=@File_sanad where tbl_name_moshakhasat_id=@tbl_name_moshakhasat_id and name_sanad=@name_sanad"
                    command.Parameters.Clear()
                    command.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = ID.ToString
                    command.Parameters.Add("@name_sanad", SqlDbType.NVarChar).Value = name_sanad.ToString
                    command.Parameters.Add("@File_sanad", SqlDbType.Binary).Value = file_sanad

                    connect()
                    command.Connection = con
                    con.Open()
                    command.ExecuteNonQuery()
                    con.Close()
                Catch ex As Exception
                    MessageBox.Show("6628" & error_msg & Environment.NewLine & ex.Message, title_msg_info)
                    MessageBox.Show(ex.Message)
                End Try
            End If

            main.load_data()
            MessageBox.Show("تغییرات نامه با موفقیت ذخیره شد", title_msg_info)
        Catch ex As Exception
            MessageBox.Show("6629خطای زیر در ارتباط با مایکروسافت ورد یافت شد ،مجددا تلاش نمایید" & Environment.NewLine & ex.Message, title_msg_info)
            Try
                Dim count As Integer
                For count = 0 To 8
                    Dim D() As Process
                    D = Process.GetProcessesByName("winword")
                    Dim P As Process
                    For Each P In D
                        P.Kill()
                    Next
                Next
            Catch ex2 As Exception

            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Numbers and locks the letter. After refreshing word2.docx and making sh_nam, it opens
    ''' temp\&lt;id&gt;.docx and fills the tokens {ش}, {ت} and {رونوشت} in every story range. It
    ''' then protects the document as read-only, saves it and copies it to word2.docx again. If
    ''' make_sh_name failed, sh_nam is Nothing and the written number has no counter.
    ''' </summary>
    Private Sub shomare_name()
        word_close_save()

        copy_word_for_save()

        make_sh_name()

        Dim wrdDoc As Word.Document
        Dim wrdApp = New Word.Application
        Try

            Dim filename As String
            Dim apppath As String = My.Application.Info.DirectoryPath

            filename = apppath & "\temp\" & lbl_id.Text & ".docx"
            wrdDoc = wrdApp.Documents.Open(filename)
            wrdDoc.Activate()


            Dim rng As Word.Range
            ' Each story range (main text, headers, footers and the like) is searched separately,
            ' because Find on one story does not reach into the others.
            For Each rng In wrdDoc.StoryRanges
                With rng.Find
                    Try
                        ' The previous pass protected the document, so every pass removes the
                        ' protection again before replacing.
                        wrdDoc.Unprotect("17536")

                    Catch ex As Exception

                    End Try
                    .Text = "{ش}"
                    ' The number is combo_format_name_2, sh_nam, "_", the two-digit year,
                    ' Combo_format_name and lbl_format_sh, the same string that sabt_nahaey
                    ' stores. Example: prefix P, counter 00043, format F and suffix S give P00043_
                    ' followed by the two year digits and FS.
                    .Replacement.Text = combo_format_name_2.Text & sh_nam & "_" & Mid(main.lbl_date.Text, 3, 2) & Combo_format_name.Text & lbl_format_sh.Text
                    .Wrap = Word.WdFindWrap.wdFindContinue
                    .Execute2007(Replace:=Word.WdReplace.wdReplaceAll)

                    .Text = "{ت}"
                    ' lbl_date is read by position as YYYY/MM/DD. Characters 9-10, 6-7 and 1-4
                    ' give DD/MM/YYYY.
                    .Replacement.Text = Mid(main.lbl_date.Text, 9, 2) & "/" & Mid(main.lbl_date.Text, 6, 2) & "/" & Mid(main.lbl_date.Text, 1, 4)
                    .Wrap = Word.WdFindWrap.wdFindContinue
                    .Execute2007(Replace:=Word.WdReplace.wdReplaceAll)

                    Dim rowa As String = ""
                    Dim i As Integer
                    ' For each row checked in column 5, columns 1 to 4 joined by spaces and cut to
                    ' 250 characters replace the token, followed by a new line and the token
                    ' again. Rows therefore stack in grid order: two rows give "row A", "row B"
                    ' and the token, and the leftover token is removed below.
                    For i = 0 To DataGridView2.RowCount - 1
                        If DataGridView2.Item(5, i).Value = "true" Then
                            rowa = DataGridView2.Item(1, i).Value & " " & DataGridView2.Item(2, i).Value & " " & DataGridView2.Item(3, i).Value & " " & DataGridView2.Item(4, i).Value
                            .Text = "{رونوشت}"
                            .Replacement.Text = Mid(rowa, 1, 250) & Environment.NewLine & "{رونوشت}"
                            .Wrap = Word.WdFindWrap.wdFindContinue
                            .Execute2007(Replace:=Word.WdReplace.wdReplaceAll)
                        End If
                    Next i

                    .Text = "{رونوشت}"
                    .Replacement.Text = ""
                    .Wrap = Word.WdFindWrap.wdFindContinue
                    .Execute2007(Replace:=Word.WdReplace.wdReplaceAll)
                    ' Protection type 3 is read-only (wdAllowOnlyReading), set with the same
                    ' password that Unprotect uses.
                    wrdDoc.Protect(3, True, "17536")
                    wrdApp.Documents.Save()

                End With
            Next

            wrdApp.Documents.Save()
            wrdApp.Documents.Save()
            wrdApp.Documents.Close()
            wrdApp.Application.Quit()
            ' Leaves word2.docx identical to the numbered, protected letter.
            word_close_save()
            copy_word_for_save()
            word_close_save()
            ' Exit Sub still runs the Finally block, which drops both references.
            Exit Sub
        Catch ex As Exception
            MessageBox.Show("29331" & ex.Message)
            ' /////////////////delete all process winword in computer//////////////////
            Dim count As Integer
            ' After the message, every winword process on the machine is killed in nine passes.
            For count = 0 To 8
                Dim D() As Process
                D = Process.GetProcessesByName("winword")
                Dim P As Process
                For Each P In D
                    P.Kill()
                Next
            Next
            con.Close()
            MessageBox.Show("2081" & ex.Message)
        Finally
            wrdDoc = Nothing
            wrdApp = Nothing
        End Try

    End Sub
    ''' <summary>
    ''' Performs final registration. shomare_name numbers the document, its bytes replace the stored
    ''' main-text attachment, and the letter row gets the number and main's date in both number/date
    ''' column pairs. edit_erja sets every existing referral row to ER, and each picked recipient
    ''' gets a new DN referral. The two parts have separate Try blocks, so recipients are processed
    ''' even when the first part fails.
    ''' </summary>
    Private Sub sabt_nahaey()
        shomare_name()
        Try
            Dim ID As String = lbl_id.Text

            Dim noe_sanad As String
            noe_sanad = "متن اصلی نامه"
            Dim name_sanad As String
            name_sanad = "word.docx"
            Dim ds As New DataSet
            Dim command As New SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            Dim filename As String
            Dim apppath As String = My.Application.Info.DirectoryPath

            filename = apppath & "\temp\" & lbl_id.Text & ".docx"
            Dim FS1 As FileStream = New FileStream(filename, FileMode.Open, FileAccess.Read)
            Dim BR1 As BinaryReader = New BinaryReader(FS1)
            Dim file_sanad() As Byte = BR1.ReadBytes(Convert.ToInt32(FS1.Length))
            BR1.Close()
            FS1.Close()


            ' Matches on noe_sanad, the main-text type, rather than on name_sanad as the edit
            ' paths do. save_moshakhasat_name sets both columns together.
            command.CommandText = "update tbl_name_zamime set File_sanad=@file_sanad where noe_sanad=@noe_sanad and tbl_name_moshakhasat_id=@tbl_name_moshakhasat_id"
            command.Parameters.Clear()
            command.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = ID.ToString
            command.Parameters.Add("@noe_sanad", SqlDbType.NVarChar).Value = noe_sanad.ToString
            command.Parameters.Add("@File_sanad", SqlDbType.Binary).Value = file_sanad

            connect()
            command.Connection = con
            con.Open()
            command.ExecuteNonQuery()
            con.Close()

            Dim id_name As String = lbl_id.Text
            Dim sanieh As String
            sanieh = main.lbl_date.Text

            ' The same number string that shomare_name wrote into the document. Its ending ("_",
            ' year, formats, suffix) and date_name are what make_sh_name searches to find the next
            ' counter.
            Dim name_final As String = combo_format_name_2.Text & sh_nam & "_" & Mid(main.lbl_date.Text, 3, 2) & Combo_format_name.Text & lbl_format_sh.Text

            command.CommandText = "update tbl_name_moshakhasat set sh_name=@sh_name,date_name=@date_name,sh_dabir_khane=@sh_dabir_khane,date_dabir_khane=@date_dabir_khane where id=@id"
            command.Parameters.Clear()
            command.Parameters.Add("@id", SqlDbType.NVarChar).Value = id_name.ToString
            command.Parameters.Add("@sh_name", SqlDbType.NVarChar).Value = name_final.ToString

            command.Parameters.Add("@date_name", SqlDbType.NVarChar).Value = sanieh.ToString

            command.Parameters.Add("@sh_dabir_khane", SqlDbType.NVarChar).Value = name_final.ToString

            command.Parameters.Add("@date_dabir_khane", SqlDbType.NVarChar).Value = sanieh.ToString

            connect()
            command.Connection = con
            con.Open()
            command.ExecuteNonQuery()
            con.Close()
            ' With 0, every referral row of this letter becomes ER, including its VI draft rows.
            ' This happens before the recipients' DN rows are inserted below, so those rows are
            ' not touched.
            edit_erja("ER", 0)

            MessageBox.Show("نامه شما با شماره : " & name_final & " ثبت شد ")
        Catch ex As Exception
            MessageBox.Show("33001" & ex.Message)
            con.Close()

        End Try
        Try
            Dim id_name As String = lbl_id.Text
            Dim ds As New DataSet
            Dim command As New SqlCommand
            Dim da As New SqlClient.SqlDataAdapter

            ' Besides the recipients the grid holds one empty row: the new row before the first
            ' pick, then the slot that user_search sorts first. So more than one row means at
            ' least one recipient was picked.
            If DataGridView2.RowCount > 1 Then
                ' Row 0 is that empty slot. It is removed before the referral rows are inserted,
                ' and every row left is a recipient.
                DataGridView2.Rows.Remove(DataGridView2.Rows(0))
                Dim i As Integer
                ' After the removal, rows 0 to RowCount-1 are recipients: column 0 holds the user
                ' id and column 4 the note. A null note makes ToString throw and ends the loop,
                ' with the earlier rows already inserted.
                For i = 1 To DataGridView2.RowCount
                    Dim x As Integer
                    x = i - 1
                    Dim name_user As String = DataGridView2.Item(0, x).Value
                    Dim date_erja As String = main.lbl_date.Text
                    Dim time_erja As String = main.lbl_time.Text
                    Dim vaziyat As String = "DN"
                    Dim erja_dahande_id As String = login.txt_user.Text

                    command.CommandText = "INSERT into tbl_name_erja ( tbl_name_moshakhasat_id, tbl_karbar_id, date_erja, time_erja, vaziyat, tozih, erja_dahande_id) values (@tbl_name_moshakhasat_id,@tbl_karbar_id,@date_erja,@time_erja,@vaziyat,@tozih,@erja_dahande_id)"
                    command.Parameters.Clear()
                    command.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = id_name.ToString
                    command.Parameters.Add("@tbl_karbar_id", SqlDbType.NVarChar).Value = name_user.ToString

                    command.Parameters.Add("@date_erja", SqlDbType.NVarChar).Value = date_erja.ToString
                    command.Parameters.Add("@time_erja", SqlDbType.NVarChar).Value = time_erja.ToString
                    command.Parameters.Add("@vaziyat", SqlDbType.NVarChar).Value = vaziyat.ToString
                    command.Parameters.Add("@tozih", SqlDbType.NVarChar).Value = DataGridView2.Item(4, x).Value.ToString
                    command.Parameters.Add("@erja_dahande_id", SqlDbType.NVarChar).Value = erja_dahande_id.ToString

                    connect()
                    command.Connection = con
                    con.Open()
                    command.ExecuteNonQuery()
                    con.Close()
                Next i
                MessageBox.Show("نامه با موفقیت به گیرندگان ارجاع شد", title_msg_info)
            End If


        Catch ex As Exception
            MessageBox.Show("6045" & ex.Message)
            con.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Disables itself and kills every winword process so that no Word instance holds the files,
    ''' then registers. RowCount of 1 or less means only the empty slot row is present, so the user
    ''' is asked first. OK registers without recipients and prints. Cancel opens the recipient
    ''' picker instead. The button stays disabled in every case.
    ''' </summary>
    Private Sub btn_sabt_nahaey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_sabt_nahaey.Click
        btn_sabt_nahaey.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim D() As Process

            D = Process.GetProcessesByName("winword")

            Dim P As Process

            For Each P In D

                P.Kill()
            Next
        Catch ex As Exception
        End Try
        If DataGridView2.RowCount <= 1 Then
            Dim a As Integer = MsgBox("فرد یا افرادی به عنوان ارجاع گیرنده نامه انتخاب نشده اند، آیا ادامه می دهید؟", MsgBoxStyle.OkCancel, title_msg_buzz)
            If a = 1 Then
                sabt_nahaey()
                print_name()
            Else
                btn_girande.PerformClick()
            End If

        Else
            sabt_nahaey()

            print_name()
        End If

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Shows the counter make_sh_name would produce without writing it anywhere.
    ''' </summary>
    Private Sub btn_ersal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        make_sh_name()
        MessageBox.Show(sh_nam)
    End Sub

    ''' <summary>
    ''' Used by someone other than the sender. It stores the details and the current file the way
    ''' btn_edit_Click does. It then moves the draft's VI referral rows to the sender with
    ''' edit_erja, adds a VI row for the current user, closes the form and reloads main. The
    ''' referral steps and the close also run when the subject check fails.
    ''' </summary>
    Private Sub btn_ersal_be_karpooshe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ersal_be_karpooshe.Click

        word_close_save()
        copy_word_for_save()
        word_close_save()

        If txt_mozoo.Text = "" Then
            MessageBox.Show("لطفا اطلاعات را بصورت کامل وارد نمایید", title_msg_buzz)
        Else
            Try
                Dim ID As String = lbl_id.Text
                Dim id_name As String = login.txt_user.Text
                Dim mozoo As String
                mozoo = txt_mozoo.Text

                Dim ferstande As String
                Dim ferstande_id As String
                Dim ferstande_onvan As String
                Dim girande As String
                Dim girande_onvan As String
                Dim noe_name As String

                ferstande = lbl_ferestande.Text
                ferstande_id = lbl_ferestande_id.Text
                ferstande_onvan = lbl_ferestande_onvan.Text
                girande = txt_girande.Text
                girande_onvan = txt_onvan.Text
                noe_name = "SA"
                Dim ds As New DataSet
                Dim command As New SqlCommand
                Dim da As New SqlClient.SqlDataAdapter

                command.CommandText = "update tbl_name_moshakhasat set user_id=@user_id,mozoo=@mozoo,ferestande=@ferestande,ferestande_id=@ferestande_id,ferestande_onvan=@ferestande_onvan,girande=@girande,girande_onvan=@girande_onvan,noe_name=@noe_name where id=@id"
                command.Parameters.Clear()
                command.Parameters.Add("@user_id", SqlDbType.NVarChar).Value = id_name.ToString
                command.Parameters.Add("@mozoo", SqlDbType.NVarChar).Value = mozoo.ToString
                command.Parameters.Add("@ferestande", SqlDbType.NVarChar).Value = ferstande.ToString
                command.Parameters.Add("@ferestande_id", SqlDbType.NVarChar).Value = ferstande_id.ToString
                command.Parameters.Add("@ferestande_onvan", SqlDbType.NVarChar).Value = ferstande_onvan.ToString
                command.Parameters.Add("@girande", SqlDbType.NVarChar).Value = girande.ToString
                command.Parameters.Add("@girande_onvan", SqlDbType.NVarChar).Value = girande_onvan.ToString
                command.Parameters.Add("@noe_name", SqlDbType.NVarChar).Value = noe_name.ToString
                command.Parameters.Add("@id", SqlDbType.NVarChar).Value = ID.ToString

                connect()
                command.Connection = con
                con.Open()
                command.ExecuteNonQuery()
                con.Close()

            Catch ex As Exception
                MessageBox.Show("6630" & error_msg & Environment.NewLine & ex.Message, title_msg_info)

            End Try
            Try
                Dim ID As String = lbl_id.Text
                Dim noe_sanad As String
                noe_sanad = "متن اصلی نامه"
                Dim name_sanad As String
                name_sanad = "word.docx"
                Dim ds As New DataSet
                Dim command As New SqlCommand
                Dim da As New SqlClient.SqlDataAdapter
                Dim filename As String
                Dim apppath As String = My.Application.Info.DirectoryPath
                filename = apppath & "\temp\word2.docx"

                Dim FS1 As FileStream = New FileStream(filename, FileMode.Open, FileAccess.Read)
                Dim BR1 As BinaryReader = New BinaryReader(FS1)

                Dim file_sanad() As Byte = BR1.ReadBytes(Convert.ToInt32(FS1.Length))

                BR1.Close()
                FS1.Close()

                command.CommandText = "update tbl_name_zamime set File_sanad=@File_sanad where tbl_name_moshakhasat_id=@tbl_name_moshakhasat_id and name_sanad=@name_sanad"
                command.Parameters.Clear()
                command.Parameters.Add("@tbl_name_moshakhasat_id", SqlDbType.NVarChar).Value = ID.ToString
                command.Parameters.Add("@name_sanad", SqlDbType.NVarChar).Value = name_sanad.ToString
                command.Parameters.Add("@File_sanad", SqlDbType.Binary).Value = file_sanad

                connect()
                command.Connection = con
                con.Open()
                command.ExecuteNonQuery()
                con.Close()
            Catch ex As Exception
                MessageBox.Show("6631" & error_msg & Environment.NewLine & ex.Message, title_msg_info)
                MessageBox.Show(ex.Message)
            End Try
        End If

        edit_erja("VI", lbl_ferestande_id.Text)

        set_erja("VI", "ایجاد پیشنویس نامه")
        MessageBox.Show("نامه برای تایید به کارپوشه ی فرستنده ارسال شد", title_msg_info)
        Me.Close()
        main.load_data()
    End Sub
    ''' <summary>
    ''' Shared, so it reaches form state through the default instance ersale_name. It reads column 2
    ''' of the first tbl_emza row for the sender when emza is 1, otherwise for the logged-in user.
    ''' Without a row it shows a message, sets vojood_emza to 0 and returns Nothing. An exception
    ''' also returns Nothing.
    ''' </summary>
    Private Shared Function Retrieve_emza(ByVal filename As String) As Byte()
        Try
            If ersale_name.emza = 1 Then

                Dim FirstCmd As SqlCommand
                Dim conn As SqlConnection
                Dim imgData() As Byte
                Dim sqlrd As SqlDataReader


                conn = New SqlConnection(con_str)
                FirstCmd = New SqlCommand("SELECT * From tbl_emza where user_id=@user_id", conn)
                FirstCmd.Parameters.AddWithValue("@user_id", ersale_name.lbl_ferestande_id.Text)

                conn.Open()
                ' SequentialAccess streams the row, so the binary column is read in chunks with
                ' GetBytes and not fetched in one piece.
                sqlrd = FirstCmd.ExecuteReader(CommandBehavior.SequentialAccess)
                If sqlrd.HasRows Then
                    ersale_name.vojood_emza = 1
                    sqlrd.Read()
                    Dim startdata As Long
                    Dim retbyte As Long
                    Dim mstream As New System.IO.MemoryStream

                    startdata = 0
                    Do
                        Dim outbyte(255) As Byte
                        ' GetBytes returns how many bytes it copied, and a short chunk marks the
                        ' end. Example: a 600-byte picture is read as 256, 256 and 88 bytes. When
                        ' the length is an exact multiple of 256, the final call returns 0, writes
                        ' nothing and ends the loop.
                        retbyte = sqlrd.GetBytes(2, startdata, outbyte, 0, 256)
                        mstream.Write(outbyte, 0, retbyte)
                        startdata = startdata + retbyte
                        If retbyte <> 256 Then Exit Do
                    Loop

                    conn.Close()
                    imgData = mstream.ToArray
                    mstream.Dispose()

                    Return imgData
                Else
                    MessageBox.Show("امضای شما در سیستم تعریف نشده است.با مدیر سیستم تماس بگیرید")
                    conn.Close()
                    ersale_name.vojood_emza = 0
                End If
            Else

                Dim FirstCmd As SqlCommand
                Dim conn As SqlConnection
                Dim imgData() As Byte
                Dim sqlrd As SqlDataReader


                conn = New SqlConnection(con_str)
                FirstCmd = New SqlCommand("SELECT * From tbl_emza where user_id=@user_id", conn)
                ' Same read as the branch above, keyed on the logged-in user instead of the
                ' sender.
                FirstCmd.Parameters.AddWithValue("@user_id", login.txt_user.Text)

                conn.Open()
                sqlrd = FirstCmd.ExecuteReader(CommandBehavior.SequentialAccess)
                If sqlrd.HasRows Then
                    ersale_name.vojood_emza = 1
                    sqlrd.Read()
                    Dim startdata As Long
                    Dim retbyte As Long
                    Dim mstream As New System.IO.MemoryStream

                    startdata = 0
                    Do
                        Dim outbyte(255) As Byte
                        retbyte = sqlrd.GetBytes(2, startdata, outbyte, 0, 256)
                        mstream.Write(outbyte, 0, retbyte)
                        startdata = startdata + retbyte
                        If retbyte <> 256 Then Exit Do
                    Loop

                    conn.Close()
                    imgData = mstream.ToArray
                    mstream.Dispose()

                    Return imgData
                Else
                    MessageBox.Show("امضای شما در سیستم تعریف نشده است.با مدیر سیستم تماس بگیرید")
                    conn.Close()
                    ersale_name.vojood_emza = 0
                End If
            End If

        Catch ex As Exception


        End Try
    End Function
    ''' <summary>
    ''' Creates or truncates temp\emza.jpg and writes Retrieve_emza's bytes into it. When no picture
    ''' exists, data is Nothing, Write throws and the Catch swallows it, leaving an empty file.
    ''' Callers therefore decide by vojood_emza, not by the file.
    ''' </summary>
    Private Sub Save_emza()
        Try
            Dim apppath As String = My.Application.Info.DirectoryPath

            Dim FS As New FileStream(apppath & "\temp\emza.jpg", FileMode.Create, FileAccess.Write)

            Dim data() As Byte = Retrieve_emza("emza.jpg")
            FS.Write(data, 0, data.Length)
            FS.Flush()
            FS.Close()


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Writes the signature chosen by emza to temp\emza.jpg and inserts it at the end of the letter
    ''' temp\&lt;id&gt;.docx. Without a stored signature Retrieve_emza has already told the user and
    ''' vojood_emza stays 0. emza is reset, so this button alone inserts the user's own signature.
    ''' </summary>
    Private Sub btn_darj_emza_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Cleared so that a value left from an earlier insert cannot let this one proceed when
            ' no picture is found.
            vojood_emza = 0
            Save_emza()
            If vojood_emza = 1 Then
                Dim wrdApp = New Word.Application
                Dim wrdDoc As Word.Document
                wrdDoc = wrdApp.Documents.Open(My.Application.Info.DirectoryPath & "\temp\" & lbl_id.Text & ".docx")
                wrdDoc.Content.InlineShapes.AddPicture(My.Application.Info.DirectoryPath & "\temp\emza.jpg")
                wrdDoc.Save()
                wrdDoc.Close()
                wrdApp.Quit()
                MessageBox.Show("امضا با موفقیت در نامه درج شد", title_msg_info)
            End If
        Catch ex As Exception
            MessageBox.Show("خطای زیر در ارتباط با مایکروسافت ورد یافت شد ،مجددا تلاش نمایید" & Environment.NewLine & ex.Message, title_msg_info)
        End Try
        emza = 0
    End Sub

    ''' <summary>
    ''' A substitute inserts the sender's signature: emza 1 makes Retrieve_emza read the sender's.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        emza = 1
        btn_darj_emza_Click_1(sender, e)
    End Sub

    ''' <summary>
    ''' Hands the letter id to the attachment form before showing it, so attachments are filed under
    ''' this letter.
    ''' </summary>
    Private Sub btn_add_peyvast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_add_peyvast.Click
        ersale_name_add_peyvast.lbl_moshakhasat_id.Text = lbl_id.Text
        ersale_name_add_peyvast.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        search_girandegan.Show()
    End Sub

    ''' <summary>
    ''' Checking allows recipients to be picked and edited. Unchecking disables them and greys the
    ''' text of DataGridView1.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked Then
            btn_girande.Enabled = True
            DataGridView2.Enabled = True
            DataGridView1.DefaultCellStyle.ForeColor = Color.Black

        Else
            btn_girande.Enabled = False
            DataGridView2.Enabled = False
            DataGridView1.DefaultCellStyle.ForeColor = Color.Gray
        End If
    End Sub

    ''' <summary>
    ''' Opens user_search with lbl_entekhab set to 2 and its extra controls visible. Button1_Click_2
    ''' sets 1 and hides two of them, and btn_ferestande_Click sets 3.
    ''' </summary>
    Private Sub btn_girande_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_girande.Click
        lbl_entekhab.Text = 2
        user_search.CheckBox1.Visible = True
        user_search.Button1.Visible = True
        user_search.Label2.Visible = True
        user_search.ComboBox1.Visible = True

        user_search.Show()
    End Sub

    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        lbl_entekhab.Text = 1
        user_search.Button1.Visible = False
        user_search.CheckBox1.Visible = False
        user_search.Show()
    End Sub


    ''' <summary>
    ''' Toggles the format grid. The button shows "+" while the grid is hidden and "-" while it is
    ''' shown.
    ''' </summary>
    Private Sub Btn_format_name_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_format_name.Click
        If DataGridView1.Visible = True Then
            DataGridView1.Visible = False

            Btn_format_name.Text = "+"
        Else
            DataGridView1.Visible = True

            Btn_format_name.Text = "-"
        End If
    End Sub

    ''' <summary>
    ''' Copies columns 2 and 3 of the clicked group into the two format boxes, using empty text for
    ''' DBNull, then hides the grid. These texts feed make_sh_name, shomare_name and sabt_nahaey.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Dim i = DataGridView1.CurrentRow.Index
        If IsDBNull(DataGridView1.Item(2, i).Value) Then
            Combo_format_name.Text = ""
        Else
            Combo_format_name.Text = DataGridView1.Item(2, i).Value

        End If
        If IsDBNull(DataGridView1.Item(3, i).Value) Then
            combo_format_name_2.Text = ""
        Else
            combo_format_name_2.Text = DataGridView1.Item(3, i).Value

        End If
        DataGridView1.Visible = False
        Btn_format_name.Text = "+"
    End Sub

    Private Sub btn_ferestande_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ferestande.Click
        lbl_entekhab.Text = 3
        user_search.Show()
        user_search.DataGridView1.Columns(0).Visible = False
    End Sub
    ''' <summary>
    ''' Fills txt_mozoo's suggestion list with the subjects of every letter stored under the
    ''' logged-in user, so earlier subjects are offered while typing.
    ''' </summary>
    Public Sub load_auto_complete()
        Try
            Dim ds1 As New DataSet
            Dim command1 As New SqlCommand
            Dim da1 As New SqlClient.SqlDataAdapter
            connect()
            ds1.Clear()
            command1.Parameters.Clear()
            command1.CommandText = "SELECT mozoo From tbl_name_moshakhasat where user_id=@user_id"
            command1.Parameters.Clear()
            command1.Parameters.Add("@user_id", SqlDbType.NVarChar).Value = login.txt_user.Text
            command1.Connection = con
            da1.SelectCommand = command1
            da1.SelectCommand.Connection = con
            con.Open()
            da1.Fill(ds1, "tbl_name_moshakhasat")
            con.Close()
            Dim MyCollection As New AutoCompleteStringCollection
            Dim i As Integer
            For i = 0 To ds1.Tables(0).Rows.Count - 1
                MyCollection.Add(ds1.Tables(0).Rows(i).Item(0).ToString())
            Next i

            txt_mozoo.AutoCompleteSource = AutoCompleteSource.CustomSource
            txt_mozoo.AutoCompleteCustomSource = MyCollection
            txt_mozoo.AutoCompleteMode = AutoCompleteMode.Suggest
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Registers and prints on behalf of the sender. It proceeds only while btn_ersal_be_karpooshe
    ''' is visible, which draft_saved sets for non-senders, so a draft must already be saved. An
    ''' extra DN referral is recorded for the current user. Cancel on the no-recipient question does
    ''' nothing.
    ''' </summary>
    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If btn_ersal_be_karpooshe.Visible Then
            If DataGridView2.RowCount <= 1 Then
                Dim a As Integer = MsgBox("فرد یا افرادی به عنوان ارجاع گیرنده نامه انتخاب نشده اند، آیا ادامه می دهید؟", MsgBoxStyle.OkCancel, title_msg_buzz)
                If a = 1 Then
                    sabt_nahaey()
                    set_erja("DN", "ایجاد نامه صادره")
                    print_name()
                End If

            Else
                sabt_nahaey()
                set_erja("DN", "ایجاد نامه صادره")
                print_name()
            End If
        Else
            MessageBox.Show("ابتدا باید نامه را ثبت نمایید، برای این کار از اولین کلید سمت راست استفاده نمایید")
        End If

    End Sub

    Private Sub DataGridView2_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        Try
            Dim dv As DataGridView = CType(sender, DataGridView)

            If (TypeOf dv.Columns(e.ColumnIndex) Is DataGridViewButtonColumn AndAlso
                e.RowIndex >= 0) Then
                ' A row is removed only when column 0 holds text, so the empty slot row that
                ' sabt_nahaey removes itself cannot be deleted here. Errors are ignored.
                If DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value.ToString.Length > 0 Then
                    DataGridView2.Rows.RemoveAt(DataGridView2.CurrentRow.Index)

                End If


            End If


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Sets column 5 on every row. shomare_name reads that column to decide which rows are copied
    ''' into the letter.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        Dim i As Integer
        For i = 0 To DataGridView2.RowCount - 1 Step 1
            If CheckBox3.Checked Then

                DataGridView2.Item(5, i).Value = True

            Else
                DataGridView2.Item(5, i).Value = False

            End If
        Next
    End Sub

    Private Sub ersale_name_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Example: with column 6 at width 100 and column 5 at width 44, the left edge is 100 +
        ' 44/2.2 = 120.
        CheckBox3.Left = DataGridView2.Columns(6).Width + (DataGridView2.Columns(5).Width / 2.2)
    End Sub
End Class
