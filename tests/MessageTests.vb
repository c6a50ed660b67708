' Drives the message, follow-up and note forms end to end. Each test seeds rows through Db, signs
' in, closes open forms, performs clicks inside Ui.Run, then checks both form state and the rows
' written. Modal forms and InputBox prompts are answered by handlers registered with Ui.Expect
' before the click that opens them. NewMessage and Refer insert a message and a referral of it and
' return the new id, and Today builds the Persian-calendar date string that follow-up rows store.
' Setting a Forms member to Nothing disposes that default instance, so the next access creates a
' fresh form.
Imports Xunit
Imports Office_auto.My

''' <summary>Follow-ups sent and acted on, a message sent or set as a follow-up, a received message read,
''' sent messages, notes and reminders.</summary>
Public Class MessageTests

    ''' <summary>Raises a grid cell event (OnCellClick, OnCellDoubleClick) on the row's first visible cell.</summary>
    Private Shared Sub Raise(grid As DataGridView, row As Integer, Optional evt As String = "OnCellDoubleClick")
        ' Column 0 of a grid can be hidden, so the first visible cell's column is used. For
        ' example, with column 0 hidden and column 1 shown, the event is raised on column 1 of the
        ' given row.
        Ui.ClickCell(grid, grid.Rows(row).Cells.Cast(Of DataGridViewCell)().First(Function(c) c.Visible).ColumnIndex, row, evt)
    End Sub

    ''' <summary>Answers the next InputBox (Mono's: an unnamed form with a text box and OK).</summary>
    Private Shared Sub AnswerInputBox(text As String)
        ' The empty name matches the unnamed InputBox form. The handler must be registered before
        ' the click that shows the prompt, which is why callers run AnswerInputBox ahead of
        ' Ui.Run.
        Ui.Expect("", Sub(f)
                          f.Controls.OfType(Of TextBox)().First().Text = text
                          f.Controls.OfType(Of Button)().First(Function(b) b.DialogResult = DialogResult.OK).PerformClick()
                      End Sub)
    End Sub

    ''' <summary>Picks the person named in user_search (opened by the form under test) by double-click.</summary>
    Private Shared Sub PickUser(name As String)
        ' The test relies on row 0 of DataGridView1 being the named person once the text is set.
        ' The double-click then makes that pick in the form that opened user_search.
        Dim us = Forms.user_search
        us.TextBox1.Text = name
        Raise(us.DataGridView1, 0)
    End Sub

    Private Shared Function NewMessage(from As String, subject As String, kind As String) As String
        ' @p0 fills both user_id and ferestande_id, so the sender is also the owner. Sender title
        ' and the '-' recipient fields are fixed values.
        Db.Exec("insert into tbl_name_moshakhasat (user_id,mozoo,ferestande,ferestande_id,ferestande_onvan,girande,girande_onvan,noe_name) values (@p0,@p1,N'فرستنده',@p0,N'کارشناس','-','-',@p2)", from, subject, kind)
        ' max(id) is taken as the row just inserted. It is returned as a string because tests
        ' compare it with label and cell text.
        Return CStr(Db.Scalar("select max(id) from tbl_name_moshakhasat"))
    End Function

    Private Shared Function Refer(message As String, from As String, toUser As String, text As String) As String
        ' The arguments are passed as message, toUser, text, from, so @p3 is the referring user
        ' even though it is the last column. Every referral starts with status DN.
        Db.Exec("insert into tbl_name_erja (tbl_name_moshakhasat_id,tbl_karbar_id,date_erja,time_erja,vaziyat,tozih,erja_dahande_id) values (@p0,@p1,'1403/01/01','10:00:00','DN',@p2,@p3)", message, toUser, text, from)
        Return CStr(Db.Scalar("select max(id) from tbl_name_erja"))
    End Function

    Private Shared Function Today() As String
        Dim p As New Globalization.PersianCalendar
        ' Each part is zero-padded to match stored deadlines: month 2 and day 3 give "02" and
        ' "03".
        Return String.Format("{0:0000}/{1:00}/{2:00}", p.GetYear(Now), p.GetMonth(Now), p.GetDayOfMonth(Now))
    End Function

    Private Shared Function NewRtf(since As Date) As String
        ' Returns the newest *.RTF in the application's temp folder written at or after since. If
        ' there is none, it returns Nothing and the caller's ReadAllText throws.
        Return IO.Directory.GetFiles(IO.Path.Combine(Application.Info.DirectoryPath, "temp"), "*.RTF").
            Where(Function(x) IO.File.GetLastWriteTime(x) >= since).OrderBy(Function(x) IO.File.GetLastWriteTime(x)).LastOrDefault()
    End Function

    <Fact>
    Public Sub Message_with_an_attachment_is_sent_to_the_chosen_recipient()
        Dim r = Db.NewUser("گیرنده۲۳", "r")
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "peyvast23.txt")
        IO.File.WriteAllText(file, "attached")
        Session.SignIn()
        Ui.CloseAll()
        Ui.Run(Sub()
                   Forms.main.BtnSendMsg.PerformClick()
                   Forms.ersal_payam.txt_mozoo.Text = "موضوع۲۳"
                   Forms.ersal_payam.RichTextBox1.Text = "متن۲۳"
                   ' Button1 saves the message header, which gives the form a message id before
                   ' attachments or recipients are added.
                   Forms.ersal_payam.Button1.PerformClick()
               End Sub)
        Dim m = CStr(Db.Scalar("select id from tbl_name_moshakhasat where mozoo=N'موضوع۲۳' and noe_name='PA' and user_id='1'"))
        Assert.Equal(m, Ui.Get(Function() Forms.ersal_payam.lbl_moshakhasat_id.Text))
        ' The file choice is queued before Button3, so the file dialog that Button3 opens receives
        ' this path.
        Ui.ChooseFile(file)
        Ui.Run(Sub() Forms.ersal_payam.Button3.PerformClick())
        ' Column 3 of the attachment grid holds the file name.
        Assert.Equal("peyvast23.txt", Ui.Get(Function() Forms.ersal_payam.DataGridView2.Item(3, 0).Value))
        Ui.Run(Sub()
                   ' Button2 opens user_search for PickUser, and Button4 then sends to whoever was
                   ' picked.
                   Forms.ersal_payam.Button2.PerformClick()
                   PickUser("گیرنده۲۳")
                   Forms.ersal_payam.Button4.PerformClick()
               End Sub)
        Assert.Contains("پیام ها ارسال شد", Ui.TakeMessages())
        Dim sent = Db.Table("select tbl_karbar_id,vaziyat,tozih from tbl_name_erja where tbl_name_moshakhasat_id=@p0", m)
        Assert.Equal(1, sent.Rows.Count)
        Assert.Equal(r, CStr(sent.Rows(0)(0)))
        ' Status and referral text are joined so one assertion covers both. The text must equal
        ' what was typed in RichTextBox1.
        Assert.Equal("DN|متن۲۳", sent.Rows(0)(1) & "|" & sent.Rows(0)(2))
        Assert.Equal("peyvast23.txt", CStr(Db.Scalar("select name_sanad from tbl_name_zamime where tbl_name_moshakhasat_id=@p0", m)))
        ' Compares the stored bytes with the file's bytes, not just the name.
        Assert.Equal(IO.File.ReadAllBytes(file), DirectCast(Db.Scalar("select File_sanad from tbl_name_zamime where tbl_name_moshakhasat_id=@p0", m), Byte()))
    End Sub

    <Fact>
    Public Sub Send_with_no_recipient_picked_shows_the_error_and_sends_nothing()
        Session.SignIn()
        Ui.CloseAll()
        ' Drains messages left by earlier steps, so the assertion below sees only this test's
        ' output.
        Ui.TakeMessages()
        Ui.Run(Sub()
                   Forms.main.BtnSendMsg.PerformClick()
                   Forms.ersal_payam.txt_mozoo.Text = "بی گیرنده"
                   Forms.ersal_payam.Button1.PerformClick()
                   Forms.ersal_payam.Button4.PerformClick()
                   Forms.ersal_payam = Nothing
               End Sub)
        Assert.Contains("توضیحات ارجاع را وارد نمایید", Ui.TakeMessages())
        ' Messages are matched by subject, so this counts referrals of this test's message only.
        Assert.Equal(0, CInt(Db.Scalar("select count(*) from tbl_name_erja e join tbl_name_moshakhasat m on m.id=e.tbl_name_moshakhasat_id where m.mozoo=N'بی گیرنده'")))
    End Sub

    <Fact>
    Public Sub Message_set_as_a_follow_up_is_stored_open_with_a_padded_deadline()
        Dim r = Db.NewUser("پیگیرشونده۲۳", "r")
        Session.SignIn()
        Ui.CloseAll()
        Ui.Run(Sub()
                   Forms.main.BtnSendMsg.PerformClick()
                   Forms.ersal_payam.txt_mozoo.Text = "پیگیری۲۳"
                   Forms.ersal_payam.RichTextBox1.Text = "لطفا پاسخ دهید"
                   Forms.ersal_payam.Button1.PerformClick()
                   Forms.ersal_payam.Button6.PerformClick()
                   Dim p = Forms.peygiri_set
                   Assert.Equal("پیگیری۲۳", p.lbl_name_moshakhasat.Text)
                   p.Button1.PerformClick()
                   PickUser("پیگیرشونده۲۳")
                   ' The picked deadline is stored as text with month and day padded to two
                   ' digits.
                   p.PersianDateTimePicker1.Value = New FreeControls.PersianDate(1404, 2, 3)
                   p.Button2.PerformClick()
               End Sub)
        Dim m = CStr(Db.Scalar("select id from tbl_name_moshakhasat where mozoo=N'پیگیری۲۳'"))
        Dim row = Db.Table("select peygir_shode_id,peygir_shavande_id,mohlat_date,vaziyat,peygiri_date,tozihate_peygiri from tbl_peygiri where tbl_name_moshakhasat_id=@p0", m).Rows(0)
        ' ItemArray follows the select list order. peygir_shode_id is expected to be 1, the user
        ' Session.SignIn() signs in by default, and peygiri_date is the current Persian date from
        ' Today.
        Assert.Equal("1|" & r & "|1404/02/03|ACT|" & Today() & "|لطفا پاسخ دهید", String.Join("|", row.ItemArray))
    End Sub

    <Fact>
    Public Sub Follow_ups_sent_are_grouped_ended_repeated_printed_and_their_answer_files_saved()
        Dim u = Db.NewUser("پیگیر۲۱", "p", "00000110001000000000")
        Dim v = Db.NewUser("پاسخگو۲۱", "v")
        Dim m = NewMessage(u, "نامه۲۱", "SA")
        ' All three follow-ups share the message, both users, the start date and the answer text.
        ' Only the deadline, description and status differ.
        Dim add = Sub(mohlat As String, text As String, vaz As String) Db.Exec("insert into tbl_peygiri (tbl_name_moshakhasat_id,peygir_shode_id,peygir_shavande_id,peygiri_date,mohlat_date,tozihate_peygiri,pasokh_tozihat,pasokh_date,vaziyat) values (@p0,@p1,@p2,'1403/01/01',@p3,@p4,N'پاسخ۲۱','1403/01/02',@p5)", m, u, v, mohlat, text, vaz)
        add("1403/01/10", "پاسخ داده شده", "REP")
        add(Today(), "سررسید امروز", "ACT")
        add("1499/12/29", "در انتظار", "ACT")
        Dim answerFile = Text.Encoding.ASCII.GetBytes("answer file")
        Db.Exec("insert into tbl_peygiri_zamime (tbl_name_moshakhasat_id,noe_sanad,name_sanad,File_sanad) values (@p0,N'فایل پاسخ','answer.txt',@p1)", m, answerFile)
        ' The cast lets the description be compared for equality with the parameter. Each
        ' description is unique, so it identifies one row.
        Dim idOf = Function(text As String) CStr(Db.Scalar("select id from tbl_peygiri where cast(tozihate_peygiri as nvarchar(100))=@p0", text))
        Dim vazOf = Function(id As String) CStr(Db.Scalar("select vaziyat from tbl_peygiri where id=@p0", id))
        Dim answered = idOf("پاسخ داده شده"), overdue = idOf("سررسید امروز"), pending = idOf("در انتظار")
        Db.Exec("update tbl_peygiri set pasokh_tozihat=NULL where id=@p0", overdue) ' ended below without an answer
        Session.SignIn(u, "p")
        Ui.CloseAll()
        Dim saved = IO.Path.Combine(IO.Path.GetTempPath(), "answer21.txt")
        Ui.Run(Sub()
                   Press(Forms.main.BtnSentP)
                   Dim f = Forms.peygiri_ersali
                   ' Expects exactly one id in each grid, in order: the answered one, the one due
                   ' today, and the one with a far deadline. Column 0 holds the follow-up id.
                   Assert.Equal({answered, overdue, pending}, {f.DataGridView1, f.DataGridView2, f.DataGridView3}.Select(Function(g) String.Join(",", g.Rows.Cast(Of DataGridViewRow)().Select(Function(x) CStr(x.Cells(0).Value)))))
                   ' Selecting the row loads its answer into RichTextBox1.
                   Raise(f.DataGridView1, 0, "OnCellClick")
                   Assert.Equal("پاسخ۲۱", f.RichTextBox1.Text)
                   f.Button2.PerformClick()
                   Dim a = Forms.open_peyvast_peygiri
                   Assert.Equal(1, a.DataGridView1.RowCount)
                   a.DataGridView1.CurrentCell = a.DataGridView1.Item(2, 0)
                   ' Calling save_file with a path writes the selected cell's file without a save
                   ' dialog.
                   a.save_file(saved)
                   a.Close()
               End Sub)
        Assert.Equal(answerFile, IO.File.ReadAllBytes(saved))
        ' Queued before Button4 so its prompt receives the new request text.
        AnswerInputBox("دوباره بررسی شود")
        Ui.Run(Sub() Forms.peygiri_ersali.Button4.PerformClick())
        ' Repeating an answered follow-up sets it back to ACT and replaces its description with
        ' the prompt text.
        Assert.Equal("ACT", vazOf(answered))
        Assert.Equal("دوباره بررسی شود", CStr(Db.Scalar("select tozihate_peygiri from tbl_peygiri where id=@p0", answered)))
        Ui.Run(Sub()
                   Dim f = Forms.peygiri_ersali
                   ' RowOf finds the row whose column 0 equals the id, so the click does not
                   ' depend on grid order.
                   Raise(f.DataGridView2, Ui.RowOf(f.DataGridView2, 0, overdue), "OnCellClick")
                   f.Button3.PerformClick()
               End Sub)
        Assert.Equal("DAC", vazOf(overdue))
        ' Backing off one second keeps a file written in the same second as since from being
        ' missed.
        Dim since = Now.AddSeconds(-1)
        Ui.Run(Sub()
                   Dim f = Forms.peygiri_ersali
                   Raise(f.DataGridView3, Ui.RowOf(f.DataGridView3, 0, pending), "OnCellClick")
                   f.Button5.PerformClick()
                   ' Disposes the form so later steps and tests open a new instance.
                   Forms.peygiri_ersali = Nothing
               End Sub)
        ' Mono's RichTextBox writes a *.RTF path as plain text with '?' for Persian letters; .NET writes RTF.
        Assert.StartsWith(" <<", IO.File.ReadAllText(NewRtf(since)))
        ' Acted on (DAC): listed in peygiri_eghdam_shode, sent again with a new request, printed.
        AnswerInputBox("پیگیری مجدد")
        ' Starts at -1 so the assertion fails if the handler never runs.
        Dim listed = -1
        ' Registered before BtnDoneP is pressed, because that press opens peygiri_eghdam_shode and
        ' the handler works inside it.
        Ui.Expect("peygiri_eghdam_shode", Sub(f)
                                              Dim e = DirectCast(f, Office_auto.peygiri_eghdam_shode)
                                              listed = e.DataGridView1.RowCount
                                              Raise(e.DataGridView1, 0, "OnCellClick")
                                              e.Button4.PerformClick()
                                              f.Close()
                                          End Sub)
        Ui.Run(Sub() Press(Forms.main.BtnDoneP))
        Assert.Equal(1, listed)
        ' Sending an acted-on follow-up again returns it to ACT with the new request as its
        ' description.
        Assert.Equal("ACT", vazOf(overdue))
        Assert.Equal("پیگیری مجدد", CStr(Db.Scalar("select tozihate_peygiri from tbl_peygiri where id=@p0", overdue)))
        ' Forcing the pending row to DAC makes it the row listed in peygiri_eghdam_shode for the
        ' print step.
        Db.Exec("update tbl_peygiri set vaziyat='DAC' where id=@p0", pending)
        since = Now.AddSeconds(-1)
        Ui.Expect("peygiri_eghdam_shode", Sub(f)
                                              Dim e = DirectCast(f, Office_auto.peygiri_eghdam_shode)
                                              Raise(e.DataGridView1, 0, "OnCellClick")
                                              e.Button3.PerformClick()
                                              f.Close()
                                          End Sub)
        Ui.Run(Sub() Press(Forms.main.BtnDoneP))
        ' Line feeds are removed before the prefix check, so line breaks in the printed text do
        ' not affect it.
        Assert.StartsWith("..........", IO.File.ReadAllText(NewRtf(since)).Replace(vbLf, ""))
    End Sub

    <Fact>
    Public Sub Received_message_is_read_its_files_listed_tagged_replied_forwarded_and_archived()
        Dim s = Db.NewUser("فرستنده۲۴", "s")
        Dim m = NewMessage(s, "پیام۲۴", "PA")
        ' The referral goes to user "1", the user signed in below, so the message arrives in that
        ' user's work folder.
        Dim e = Refer(m, s, "1", "متن پیام۲۴")
        Db.Exec("insert into tbl_name_zamime (tbl_name_moshakhasat_id,noe_sanad,name_sanad,File_sanad) values (@p0,N'فایل ضمیمه','a.txt',@p1)", m, New Byte() {1, 2})
        Db.Exec("insert into tbl_barchasb (tbl_users_id,barchasb) values (1,N'مهم۲۴')")
        Session.SignIn()
        Ui.CloseAll()
        Ui.Run(Sub()
                   ' Opens referral e in payam_view. The form must be visible, and show the
                   ' referral text and the sender's id.
                   Ui.OpenFromWorkFolder(12, e)
                   Dim v = Forms.payam_view
                   Assert.True(v.Visible)
                   Assert.Equal("متن پیام۲۴", v.RichTextBox1.Text)
                   Assert.Equal(s, v.lbl_ferestande_id.Text)
                   ' Button2 lists attachments, with the name in column 3. Button3 opens link,
                   ' where the tag entered earlier is saved for this message.
                   v.Button2.PerformClick()
                   Assert.Equal("a.txt", Forms.open_table_payvast.DataGridView1.Item(3, 0).Value)
                   v.Button3.PerformClick()
                   Forms.link.lbl_onvan.Text = "مهم۲۴"
                   Forms.link.btn_save.PerformClick()
                   ' Button7 starts a reply whose subject is built from the original and whose
                   ' recipient grid includes the sender.
                   v.Button7.PerformClick()
                   Assert.Equal("پاسخ پیام۲۴", Forms.ersal_payam.txt_mozoo.Text)
                   Assert.Contains(s, Forms.ersal_payam.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(x) CStr(x.Cells(0).Value)))
                   ' Disposing the reply form first makes Button6 open a fresh ersal_payam for the
                   ' forward.
                   Forms.ersal_payam = Nothing
                   ' The forward hides the view, reuses the same message id, prefixes the body and
                   ' leaves Button4 enabled for sending.
                   v.Button6.PerformClick()
                   Assert.False(v.Visible)
                   Assert.Equal(m, Forms.ersal_payam.lbl_moshakhasat_id.Text)
                   Assert.StartsWith("***ارسال مجدد توسط", Forms.ersal_payam.RichTextBox1.Text)
                   Assert.True(Forms.ersal_payam.Button4.Enabled)
                   Forms.ersal_payam = Nothing
                   Forms.open_table_payvast = Nothing
                   Forms.link = Nothing
               End Sub)
        ' After the view is read and acted on, the referral's status is BS, and the saved tag is
        ' linked to this message for user 1.
        Assert.Equal("BS", CStr(Db.Scalar("select vaziyat from tbl_name_erja where id=@p0", e)))
        Assert.Equal("مهم۲۴", CStr(Db.Scalar("select barchasb_onvan from tbl_barchasb_sabt where tbl_users_id=1 and tbl_name_moshakhasat_id=@p0", m)))
        Ui.Run(Sub()
                   ' Reopening the referral and pressing Button4 moves its status to BA.
                   Ui.OpenFromWorkFolder(12, e)
                   Forms.payam_view.Button4.PerformClick()
               End Sub)
        Assert.Equal("BA", CStr(Db.Scalar("select vaziyat from tbl_name_erja where id=@p0", e)))
        Assert.DoesNotContain("99020", Ui.TakeMessages())
    End Sub

    <Fact>
    Public Sub Sent_message_shows_its_recipients_and_text_and_is_forwarded()
        Dim r1 = Db.NewUser("اول۲۵", "x"), r2 = Db.NewUser("دوم۲۵", "x")
        ' The message is sent by user 1 and referred to two recipients with the same text.
        Dim m = NewMessage("1", "ارسالی۲۵", "PA")
        Refer(m, "1", r1, "متن۲۵")
        Refer(m, "1", r2, "متن۲۵")
        Session.SignIn()
        Ui.CloseAll()
        Dim seen As New List(Of String)
        Ui.Expect("payam_ersal_shode", Sub(f)
                                           Dim p = DirectCast(f, Office_auto.payam_ersal_shode)
                                           Raise(p.DataGridView1, Ui.RowOf(p.DataGridView1, 0, m), "OnCellClick")
                                           ' Recipient names are sorted, so the check does not
                                           ' depend on grid order.
                                           seen.Add(String.Join(",", p.DataGridView2.Rows.Cast(Of DataGridViewRow)().Select(Function(x) CStr(x.Cells(0).Value)).OrderBy(Function(x) x)))
                                           seen.Add(p.lbl_mozoo.Text & "|" & p.lbl_matn.Text)
                                           ' Button2 forwards the sent message. ersal_payam must
                                           ' carry the same id, subject and text.
                                           p.Button2.PerformClick()
                                           Dim ep = Forms.ersal_payam
                                           seen.Add(ep.lbl_moshakhasat_id.Text & "|" & ep.txt_mozoo.Text & "|" & ep.RichTextBox1.Text)
                                           Forms.ersal_payam = Nothing
                                           f.Close()
                                       End Sub)
        ' Pressing the main button opens payam_ersal_shode, which runs the handler registered
        ' above.
        Ui.Run(Sub() Press(Forms.main.BtnSentMsg))
        Assert.Equal({"اول۲۵,دوم۲۵", "ارسالی۲۵|متن۲۵", m & "|ارسالی۲۵|متن۲۵"}, seen)
    End Sub

    <Fact>
    Public Sub Notes_of_a_day_are_saved_listed_and_deleted_and_later_ones_shown()
        ' A note on a later day, which the form is expected to list in DataGridView2 after a date
        ' is picked.
        Db.Exec("insert into tbl_rminder (user_id,date_sabt,matn) values ('1','1404/05/20',N'بعدی۲۶')")
        Session.SignIn()
        Ui.CloseAll()
        Dim seen As New List(Of String)
        Ui.Expect("yaddasht", Sub(f)
                                  Dim y = DirectCast(f, Office_auto.yaddasht)
                                  ' Picking the date fills txt_date and the later-notes grid that
                                  ' the next line reads.
                                  y.PersianDateTimePicker1.Value = New FreeControls.PersianDate(1404, 5, 6)
                                  seen.Add(y.txt_date.Text & "|" & CStr(y.DataGridView2.Item(3, 0).Value))
                                  y.RichTextBox1.Text = "یادداشت۲۶"
                                  y.Button1.PerformClick()
                                  seen.Add(CStr(y.DataGridView1.Item(3, 0).Value))
                                  ' The text is cleared first, so the row click alone must reload
                                  ' the note into RichTextBox1.
                                  y.RichTextBox1.Text = ""
                                  Raise(y.DataGridView1, 0, "OnCellClick")
                                  seen.Add(y.RichTextBox1.Text)
                                  ' Button2 deletes the selected note, leaving the day's grid
                                  ' empty and no rows for that day in tbl_rminder.
                                  y.Button2.PerformClick()
                                  seen.Add(CStr(y.DataGridView1.RowCount))
                                  f.Close()
                              End Sub)
        Ui.Run(Sub() Press(Forms.main.BtnRmindr))
        Assert.Equal({"1404/05/06|بعدی۲۶", "یادداشت۲۶", "یادداشت۲۶", "0"}, seen)
        Assert.Equal(0, CInt(Db.Scalar("select count(*) from tbl_rminder where date_sabt='1404/05/06'")))
    End Sub

    <Fact>
    Public Sub Dated_reminder_is_sent_to_the_chosen_person_only_once_one_is_chosen()
        Dim r = Db.NewUser("یادآور۲۶", "x")
        Session.SignIn()
        Ui.CloseAll()
        Ui.Expect("yaddasht_send", Sub(f)
                                       Dim y = DirectCast(f, Office_auto.yaddasht_send)
                                       y.RichTextBox1.Text = "جلسه ساعت ده"
                                       y.PersianDateTimePicker1.Value = New FreeControls.PersianDate(1404, 7, 1)
                                       ' This first press comes before any recipient is picked, so
                                       ' it only shows the error asked for below and saves
                                       ' nothing.
                                       y.Button1.PerformClick()
                                       y.Button2.PerformClick()
                                       PickUser("یادآور۲۶")
                                       ' The second press, after a pick, saves exactly one
                                       ' reminder row.
                                       y.Button1.PerformClick()
                                       f.Close()
                                   End Sub)
        Ui.Run(Sub() Press(Forms.main.BtnSndRmind))
        Assert.Contains("گیرنده یادداشت را انتخاب نمایید", Ui.TakeMessages())
        Dim rows = Db.Table("select user_id,date_sabt,matn from tbl_rminder where date_sabt='1404/07/01'")
        Assert.Equal(1, rows.Rows.Count)
        ' The stored text is the typed text, a line break, and a sender line added by the form.
        Assert.Equal(r & "|1404/07/01|جلسه ساعت ده" & Environment.NewLine & "فرستنده: admin admin", String.Join("|", rows.Rows(0).ItemArray))
    End Sub
End Class
