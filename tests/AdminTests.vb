Imports Xunit
Imports Office_auto.My

''' <summary>Users, signatures, groups, referral lists, deputies, settings, contacts, activity lists, backup.</summary>
Public Class AdminTests
    ''' <summary>
    ''' Collects exceptions thrown inside form steps. Dialog clears it before each trigger and
    ''' rethrows its first entry; the groups test clears it by hand because it registers a step
    ''' through Expect alone.
    ''' </summary>
    Private Shared ReadOnly errors As New List(Of Exception)

    ''' <summary>When the form is shown (modal too), runs the step on it and closes it; an error is kept.</summary>
    Private Shared Sub Expect(name As String, stepOn As Action(Of Form))
        ' The step is wrapped so that its exception is caught and kept, and f.Close still runs
        ' after a failure; closing ends a modal dialog, so the code that opened it can return.
        Ui.Expect(name, Sub(f)
                            Try
                                stepOn(f)
                            Catch ex As Exception
                                errors.Add(ex)
                            End Try
                            f.Close()
                        End Sub)
    End Sub

    ''' <summary>Opens a modal form with the trigger and runs the step on it; an error in it comes back here.</summary>
    Private Shared Sub Dialog(name As String, trigger As Action, stepOn As Action(Of Form))
        ' Cleared first so that an error left over from an earlier test is not reported against
        ' this one.
        errors.Clear()
        Expect(name, stepOn)
        Ui.Run(trigger)
        ' Only the first caught exception is rethrown, with its full ToString (stack trace
        ' included) as the message and the exception itself as the inner one, so the failing line
        ' inside the form step stays visible.
        If errors.Count > 0 Then Throw New Exception(errors(0).ToString(), errors(0))
    End Sub

    Private Shared Sub Choose(c As ComboBox, id As String)
        ' Finds the item whose ValueMember column, read through its DataRowView, equals id. First
        ' throws when no item matches, so a missing group fails the test instead of leaving the
        ' old selection in place.
        c.SelectedIndex = Enumerable.Range(0, c.Items.Count).First(Function(i) CStr(CType(c.Items(i), DataRowView)(c.ValueMember)) = id)
    End Sub

    Private Shared Function Width(bytes As Object) As Integer
        ' Decodes the stored image bytes and returns the pixel width; this tells apart the bitmaps
        ' the tests create, which are 40, 20 or 30 pixels wide.
        Return Image.FromStream(New IO.MemoryStream(CType(bytes, Byte()))).Width
    End Function

    Private Shared Sub Users(stepOn As Action(Of Office_auto.user_manage))
        ' Opens user_manage by clicking the users button on main, then casts the form that is
        ' shown and hands it to the step.
        Dialog("user_manage", Sub() Forms.main.BtnUsers1.PerformClick(), Sub(f) stepOn(DirectCast(f, Office_auto.user_manage)))
    End Sub

    <Fact>
    Public Sub Users_added_with_permissions_photo_edited_printed_disabled_deleted()
        Session.SignIn()
        ' A click where the users button is drawn reaches it, not the user's photo beside it.
        Assert.True(Ui.Get(Function()
                               ' The button's centre is in tool strip coordinates; adding the
                               ' strip's location turns it into TabPage1 coordinates. The page's
                               ' hit test must land on the strip, and the strip's own hit test
                               ' must land on the users button.
                               Dim m = Forms.main, b = m.BtnUsers1.Bounds, at = New Point(b.X + b.Width \ 2, b.Y + b.Height \ 2)
                               Return m.TabPage1.GetChildAtPoint(at + CType(m.ToolStrip1.Location, Size)) Is m.ToolStrip1 AndAlso m.ToolStrip1.GetItemAt(at) Is m.BtnUsers1
                           End Function))
        ' Called only to take the messages left by sign-in, so the save message asserted later
        ' comes from this test.
        Ui.TakeMessages()
        Dim id As String = Nothing, printed = 0, edited = ""
        Ui.Run(Sub() Forms.user_manage = Nothing) ' a fresh window: its check boxes start as the designer sets them, not as another test left them
        Users(Sub(u)
                  u.txt_name.Text = "رضا" : u.txt_family.Text = "کریمی" : u.txt_semat.Text = "منشی" : u.txt_ramz.Text = "5"
                  Ui.Click(u.CheckBox1)
                  u.CheckBox16.Checked = True
                  u.PictureBox1.Image = New Bitmap(40, 30)
                  u.btn_save.PerformClick()
                  ' max(id) picks the user just saved. The grid row whose column 0 holds that id
                  ' is then clicked to load the user for editing.
                  id = CStr(Db.Scalar("select max(id) from tbl_users"))
                  Ui.ClickCell(u.DataGridView1, 0, Ui.RowOf(u.DataGridView1, 0, id))
                  u.txt_semat.Text = "مدیر"
                  u.btn_edit.PerformClick()
                  edited = CStr(Db.Scalar("select semat from tbl_users where id=@p0", id))
                  ' Button7 opens users_print. The row count of its binding source is compared
                  ' below with the number of users, so the printout must list every user.
                  u.Button7.PerformClick()
                  printed = Forms.users_print.tbl_usersBindingSource.Count
                  Forms.users_print.Close()
                  Ui.ClickCell(u.DataGridView1, 0, Ui.RowOf(u.DataGridView1, 0, id))
                  ' Disabling is checked below only by the user's pass column being empty.
                  u.btn_disable.PerformClick()
              End Sub)
        Assert.Contains(Office_auto.msg_str.save_msg, Ui.TakeMessages())
        Assert.Equal("مدیر", edited)
        ' Only the first 16 characters of the stored permission string are compared, so anything
        ' after them does not matter to this test.
        Assert.Equal("1100111100100001", CStr(Db.Scalar("select permission from tbl_users where id=@p0", id)).Substring(0, 16))
        ' A width of 40 shows that the 40 by 30 bitmap put into PictureBox1 was stored as the
        ' user's picture.
        Assert.Equal(40, Width(Db.Scalar("select picture from tbl_users where id=@p0", id)))
        Assert.Equal(CInt(Db.Scalar("select count(*) from tbl_users")), printed)
        Assert.Equal("", CStr(Db.Scalar("select pass from tbl_users where id=@p0", id)))
        ' A second opening of user_manage deletes the same user, and the count of 0 below confirms
        ' that the row is gone.
        Users(Sub(u)
                  Ui.ClickCell(u.DataGridView1, 0, Ui.RowOf(u.DataGridView1, 0, id))
                  u.btn_del.PerformClick()
              End Sub)
        Assert.Equal(0, CInt(Db.Scalar("select count(*) from tbl_users where id=@p0", id)))
    End Sub

    <Fact>
    Public Sub Permission_string_enables_mains_buttons_by_position()
        ' The permission string has a 1 at its first and sixteenth characters and 0 at the other
        ' eighteen. The asserts give the buttons that this string is expected to enable or
        ' disable.
        Dim user = Db.NewUser("پرسنل", "p", "10000000000000010000")
        Session.SignIn(user, "p")
        Assert.True(Ui.Get(Function() Forms.main.BtnUsers1.Enabled))
        Assert.False(Ui.Get(Function() Forms.main.BtnChangePass1.Enabled))
        Assert.False(Ui.Get(Function() Forms.main.BtnBeginInfo.Enabled))
        Assert.True(Ui.Get(Function() Forms.main.BtnKarkerd.Enabled AndAlso Forms.main.BtnGrups.Enabled AndAlso Forms.main.BtnInOut.Enabled))
    End Sub

    <Fact>
    Public Sub Signature_saved_then_replaced()
        Session.SignIn()
        Dim user = Db.NewUser("امضا", "e")
        Ui.TakeMessages()
        Dim sizes As New List(Of Integer), shown = ""
        Users(Sub(u)
                  ' Button3 opens sabt_emza. The same user is selected and saved twice, first with
                  ' a 20-pixel-wide bitmap and then with a 30-pixel-wide one, and the stored width
                  ' is read after each save.
                  u.Button3.PerformClick()
                  Dim s = Forms.sabt_emza
                  For Each w In {20, 30}
                      Ui.ClickCell(s.DataGridView1, 0, Ui.RowOf(s.DataGridView1, 0, user))
                      s.PictureBox1.Image = New Bitmap(w, 10)
                      s.Button1.PerformClick()
                      sizes.Add(Width(Db.Scalar("select pic from tbl_emza where user_id=@p0", user)))
                  Next
                  ' Reloading and then reselecting the user makes the picture box show what the
                  ' database holds, not the bitmap assigned last.
                  s.load_data()
                  Ui.ClickCell(s.DataGridView1, 0, Ui.RowOf(s.DataGridView1, 0, user))
                  shown = s.DataGridView1.Columns(4).HeaderText & s.PictureBox1.Image.Width
                  s.Close()
              End Sub)
        Assert.Equal({20, 30}, sizes)
        Assert.Equal("تصویر امضا30", shown) ' the stored signature is shown
        ' One row after two saves shows that the second save replaced the signature instead of
        ' adding a row; the edit_msg checked next is expected from that second save.
        Assert.Equal(1, CInt(Db.Scalar("select count(*) from tbl_emza where user_id=@p0", user)))
        Assert.Contains(Office_auto.msg_str.edit_msg, Ui.TakeMessages())
    End Sub

    <Fact>
    Public Sub Groups_made_users_put_in_and_out_and_listed_by_group()
        Session.SignIn()
        Dim a = Db.NewUser("عضو", "g"), b = Db.NewUser("عضو۲", "g")
        Dim grp As String = Nothing, byGroup As String = Nothing
        ' Cleared by hand because this step is registered with Expect alone. The Users call below
        ' runs Dialog, which clears errors again before its trigger and then rethrows an error
        ' from either step.
        errors.Clear()
        ' grp is set only by this step and is read by Choose inside the Users step, so the groups
        ' form has to open during that step, before Choose runs.
        Expect("groups", Sub(f)
                             Dim g = DirectCast(f, Office_auto.groups)
                             g.txt_group.Text = "مالی" : g.txt_sh_name.Text = "M" : g.txt_sh_pas.Text = ""
                             g.btn_save.PerformClick()
                             g.txt_group.Text = "اداری" : g.txt_sh_name.Text = "E"
                             g.btn_save.PerformClick()
                             ' The second group's id is looked up by its name, its grid row is
                             ' clicked, and the group is renamed; the first assert after the Users
                             ' step checks the new name.
                             grp = CStr(Db.Scalar("select id from tbl_group where grp=@p0", "اداری"))
                             Ui.ClickCell(g.DataGridView1, 0, Ui.RowOf(g.DataGridView1, 0, grp))
                             g.txt_group.Text = "اداری۲"
                             g.btn_edit.PerformClick()
                         End Sub)
        Users(Sub(u)
                  u.Button4.PerformClick()
                  Dim ug = Forms.user_group
                  ug.Button3.PerformClick()
                  Choose(ug.ComboBox1, grp)
                  ' Users are set through the user id label rather than by picking a grid row. a
                  ' goes through Button2 once and b twice; the asserts then expect a stored as the
                  ' id between commas and b left at 0.
                  ug.lbl_user_id.Text = a
                  ug.Button2.PerformClick()
                  ug.lbl_user_id.Text = b
                  ug.Button2.PerformClick()
                  ug.Button2.PerformClick()
                  ug.Button4.PerformClick()
                  ug.Button1.PerformClick()
                  Forms.user_search.CheckBox2.Checked = True ' the first group by name is grp
                  Dim g = Forms.user_search.DataGridView1
                  ' Column 1 of every row in the filtered search grid is joined with commas. Only
                  ' a is expected, because b ended outside the group.
                  byGroup = String.Join(",", Enumerable.Range(0, g.RowCount).Select(Function(i) CStr(g.Item(1, i).Value)))
                  Forms.user_search.Close()
                  ug.Close()
              End Sub)
        Assert.Equal("اداری۲", CStr(Db.Scalar("select grp from tbl_group where id=@p0", grp)))
        Assert.Equal("," & grp & ",", CStr(Db.Scalar("select grp from tbl_users where id=@p0", a)))
        Assert.Equal("0", CStr(Db.Scalar("select grp from tbl_users where id=@p0", b)))
        Assert.Equal(a, byGroup)
        Dim rows = -1
        ' group_post lists the group chosen in ComboBox2 once Button1 is pressed, and exactly one
        ' row is expected.
        Dialog("group_post", Sub() Ui.Press(Forms.main.BtnGrups),
               Sub(f)
                   Dim p = DirectCast(f, Office_auto.group_post)
                   Choose(p.ComboBox2, grp)
                   p.Button1.PerformClick()
                   rows = p.group_sematBindingSource.Count
               End Sub)
        Assert.Equal(1, rows)
    End Sub
    <Fact>
    Public Sub Allowed_referral_list_and_deputy_set_and_removed()
        Session.SignIn()
        Dim x = Db.NewUser("محدود", "x"), y = Db.NewUser("مجاز", "y")
        Users(Sub(u)
                  Ui.ClickCell(u.DataGridView1, 0, Ui.RowOf(u.DataGridView1, 0, x))
                  ' With CheckBox15 cleared, Button6 opens user_erja. y's row is ticked in column
                  ' 0 of the search grid and confirmed with Button1, which should store y in x's
                  ' allowed list.
                  u.CheckBox15.Checked = False
                  u.Button6.PerformClick()
                  Forms.user_erja.Button1.PerformClick()
                  Dim g = Forms.user_search.DataGridView1
                  g.Item(0, Enumerable.Range(0, g.RowCount).First(Function(i) CStr(g.Item(1, i).Value) = y)).Value = True
                  Forms.user_search.Button1.PerformClick()
                  Forms.user_erja.Close()
              End Sub)
        Assert.Equal(y, CStr(Db.Scalar("select user_id from tbl_user_erja where user_set_id=@p0", x)))
        Dim listed = 0
        Ui.TakeMessages()
        Dialog("janeshin", Sub() Forms.main.BtnJaneshin.PerformClick(),
               Sub(f)
                   Dim j = DirectCast(f, Office_auto.janeshin)
                   j.btn_save.PerformClick()
                   ' The sender is picked by double-clicking y's row in the search grid before the
                   ' second save. The dialog's grid must then hold one row.
                   j.btn_ferestande.PerformClick()
                   Dim g = Forms.user_search.DataGridView1
                   Ui.ClickCell(g, 1, Ui.RowOf(g, 1, y), "OnCellDoubleClick")
                   j.btn_save.PerformClick()
                   listed = j.DataGridView1.RowCount
                   ' Double-clicking the listed row removes the deputy; the last assert expects no
                   ' tbl_janeshin rows left for karbar_id 1.
                   Ui.ClickCell(j.DataGridView1, 1, 0, "OnCellDoubleClick")
               End Sub)
        Assert.Equal(1, listed)
        Assert.Contains("بصورت کامل", Ui.TakeMessages())
        Assert.Equal(0, CInt(Db.Scalar("select count(*) from tbl_janeshin where karbar_id='1'")))
    End Sub

    <Fact>
    Public Sub Base_data_mail_and_fax_settings_saved()
        Session.SignIn()
        Dim smtp = ""
        Dialog("base_data", Sub() Ui.Press(Forms.main.BtnBeginInfo),
               Sub(f)
                   Dim b = DirectCast(f, Office_auto.base_data)
                   ' The value 7 in NumericUpDown1 is stored as file_size and checked below,
                   ' together with the short name and the company name.
                   b.txt_f_sh_name.Text = "ND" : b.txt_name.Text = "شرکت نمونه" : b.NumericUpDown1.Value = 7
                   b.Button1.PerformClick()
                   b.Button8.PerformClick()
                   Dim m = Forms.mail_setting
                   m.txt_mail.Text = "office@gmail.com"
                   ' The SMTP box is read after only the address has been typed, and the assert
                   ' expects smtp.gmail.com, so the form must fill in the server from the gmail
                   ' address.
                   smtp = m.txt_smtp.Text
                   m.txt_pass.Text = "pw" : m.txt_port.Text = "587"
                   m.Button1.PerformClick()
                   m.Close()
                   b.Button5.PerformClick()
                   Dim x = Forms.fax_setting
                   x.txt_sh_fax_sherkat.Text = "02188776655" : x.txt_address.Text = "تهران"
                   x.Button1.PerformClick()
                   x.Close()
               End Sub)
        Dim bd = Db.Table("select f_sh_name, name_sherkat, file_size from tbl_base_data").Rows(0)
        Assert.Equal({"ND", "شرکت نمونه", "7"}, bd.ItemArray.Select(Function(v) CStr(v)).ToArray())
        Assert.Equal("smtp.gmail.com", smtp)
        Assert.Equal("office@gmail.com|smtp.gmail.com|587", String.Join("|", Db.Table("select mail, smtp, port from tbl_mail_setting").Rows(0).ItemArray))
        Assert.Equal("02188776655|تهران", String.Join("|", Db.Table("select sh_fax_sherkat, address from tbl_fax_setting").Rows(0).ItemArray))
    End Sub

    <Fact>
    Public Sub Outside_contacts_added_edited_deleted_and_picked_by_search()
        Session.SignIn()
        Dim id As String = Nothing, edited = "", picked = ""
        Dialog("base_data", Sub() Ui.Press(Forms.main.BtnBeginInfo),
               Sub(f)
                   DirectCast(f, Office_auto.base_data).Button2.PerformClick()
                   Dim g = Forms.girandegan
                   g.txt_name.Text = "کامران" : g.txt_family.Text = "بیرونی" : g.txt_semat.Text = "مدیرعامل"
                   g.btn_save.PerformClick()
                   ' The newest id is the contact just saved; that row is reselected and its title
                   ' is edited.
                   id = CStr(Db.Scalar("select max(id) from tbl_girandegan"))
                   Ui.ClickCell(g.DataGridView1, 0, Ui.RowOf(g.DataGridView1, 0, id))
                   g.txt_semat.Text = "رئیس هیئت مدیره"
                   g.btn_edit.PerformClick()
                   edited = CStr(Db.Scalar("select semat from tbl_girandegan where id=@p0", id))
                   ' A second contact is saved and then deleted by its max(id), which leaves the
                   ' first contact for the search below; the count by family afterwards must be 0.
                   g.txt_name.Text = "موقت" : g.txt_family.Text = "حذفی"
                   g.btn_save.PerformClick()
                   Ui.ClickCell(g.DataGridView1, 0, Ui.RowOf(g.DataGridView1, 0, CStr(Db.Scalar("select max(id) from tbl_girandegan"))))
                   g.btn_del.PerformClick()
                   g.Close()
               End Sub)
        Assert.Equal("رئیس هیئت مدیره", edited)
        Assert.Equal(0, CInt(Db.Scalar("select count(*) from tbl_girandegan where family=@p0", "حذفی")))
        Ui.Run(Sub()
                   ' name_varede is shown first, because picking a row in search_girandegan is
                   ' expected to write the contact's full name and title into its sender boxes.
                   Forms.name_varede.Show()
                   Dim s = Forms.search_girandegan
                   s.Show()
                   ' Typing part of the family name filters the grid. Its first row must be the
                   ' edited contact, read back as name and family together with the new title.
                   s.txt_family.Text = "بیرون"
                   Ui.ClickCell(s.DataGridView1, 0, 0)
                   picked = Forms.name_varede.txt_ferestande.Text & "|" & Forms.name_varede.txt_ferestande_onvan.Text
                   Forms.name_varede.Hide()
               End Sub)
        Assert.Equal("کامران بیرونی|رئیس هیئت مدیره", picked)
    End Sub

    <Fact>
    Public Sub Phone_book_entry_saved_edited_deleted_and_guarded()
        Session.SignIn()
        Dim Book = Sub(stepOn As Action(Of Office_auto.phone_book)) Dialog("phone_book", Sub() Ui.Press(Forms.main.BtnPhoneBook), Sub(f) stepOn(DirectCast(f, Office_auto.phone_book)))
        Dim id As String = Nothing
        Book(Sub(p)
                 p.txt_name.Text = "انبار" : p.txt_phone.Text = "0311" : p.txt_fax.Text = "0312" : p.txt_mobile.Text = "c@d.ir"
                 p.btn_save.PerformClick() ' listed first, so the entry below is not the grid's first row
                 p.txt_name.Text = "دفتر مرکزی" : p.txt_phone.Text = "0211" : p.txt_fax.Text = "0212" : p.txt_mobile.Text = "a@b.ir"
                 p.btn_save.PerformClick()
                 id = CStr(Db.Scalar("select max(id) from tbl_phonebook"))
                 ' Double-clicking column 2 of the entry's row loads it for editing; the phone is
                 ' then changed to 0219 and saved with btn_edit.
                 Ui.ClickCell(p.DataGridView1, 2, Ui.RowOf(p.DataGridView1, 0, id), "OnCellDoubleClick")
                 p.txt_phone.Text = "0219"
                 p.btn_edit.PerformClick()
             End Sub)
        ' The entry is expected to belong to user 1, the user signed in by the default sign-in,
        ' with the edited phone and the original fax and mobile.
        Assert.Equal("1|0219|0212|a@b.ir", String.Join("|", Db.Table("select user_id, phone, fax, mobile from tbl_phonebook where id=@p0", id).Rows(0).ItemArray))
        ' A user with every permission off opens the same entry, and a message containing the
        ' phrase asserted below is expected.
        Dim other = Db.NewUser("همکار", "h", "00000000000000000000")
        Session.SignIn(other, "h")
        Ui.TakeMessages()
        Book(Sub(p)
                 Ui.ClickCell(p.DataGridView1, 2, Ui.RowOf(p.DataGridView1, 0, id), "OnCellDoubleClick")
             End Sub)
        Assert.Contains("مجوز لازم", Ui.TakeMessages())
        ' Signing in again as the default user, who owns the entry, lets the delete go through.
        Session.SignIn()
        Book(Sub(p)
                 Ui.ClickCell(p.DataGridView1, 2, Ui.RowOf(p.DataGridView1, 0, id), "OnCellDoubleClick")
                 p.btn_del.PerformClick()
             End Sub)
        Assert.Equal(0, CInt(Db.Scalar("select count(*) from tbl_phonebook where id=@p0", id)))
    End Sub

    <Fact>
    Public Sub Activity_counts_letters_by_kind_and_login_list_shows_in_and_out()
        Dim x = Db.NewUser("کارمند", "k")
        ' Two SA letters and one VA letter, dated inside the searched month, are inserted for x.
        ' The activity grid should show their count and kind in columns 5 and 6, giving the two
        ' entries asserted below.
        For Each kind In {"SA", "SA", "VA"}
            Db.Exec("insert into tbl_name_moshakhasat (user_id, noe_name, date_name) values (@p0, @p1, '1402/03/05')", x, kind)
        Next
        ' Signing x in and then signing the default user back in should put both x's sign-in and
        ' sign-out into today's login list.
        Session.SignIn(x, "k")
        Session.SignIn()
        ' Today's date is taken from main's label; with its slashes removed, it fills both masked
        ' boxes so that the login list covers today only.
        Dim today = Ui.Get(Function() Forms.main.lbl_date.Text)
        Dim counts = "", log = ""
        Dialog("karkard", Sub() Ui.Press(Forms.main.BtnKarkerd),
               Sub(f)
                   Dim k = DirectCast(f, Office_auto.karkard)
                   ' The range 14020301 to 14020330 takes in the inserted date 1402/03/05.
                   k.MaskedTextBox1.Text = "14020301" : k.MaskedTextBox2.Text = "14020330"
                   k.Button1.PerformClick()
                   For i = 0 To k.DataGridView1.RowCount - 1
                       If CStr(k.DataGridView1.Item(0, i).Value) = x Then counts &= k.DataGridView1.Item(5, i).Value & k.DataGridView1.Item(6, i).Value & ";"
                   Next
               End Sub)
        Assert.Equal("2نامه صادره;1نامه وارده;", counts)
        Dialog("login_list", Sub() Ui.Press(Forms.main.BtnInOut),
               Sub(f)
                   Dim l = DirectCast(f, Office_auto.login_list)
                   l.MaskedTextBox1.Text = today.Replace("/", "") : l.MaskedTextBox2.Text = today.Replace("/", "")
                   l.Button1.PerformClick()
                   For i = 0 To l.DataGridView1.RowCount - 1
                       If CStr(l.DataGridView1.Item(1, i).Value) = "کارمند" Then log &= l.DataGridView1.Item(6, i).Value & ";"
                   Next
               End Sub)
        Assert.Equal("ورود به سیستم;خروج از سیستم;", log)
    End Sub

    <Fact>
    Public Sub Backup_is_written_and_restore_brings_the_database_back_to_it()
        Session.SignIn()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "office_auto_test.bck")
        ' Any file left from an earlier run is deleted first, so the length check afterwards
        ' proves that this backup wrote the file.
        IO.File.Delete(path)
        Ui.TakeMessages()
        Dialog("backup_restore", Sub() Forms.main.تهیهپشتیبانToolStripMenuItem.PerformClick(), Sub(f) DirectCast(f, Office_auto.backup_restore).backup(path))
        Assert.Contains("با موفقیت", Ui.TakeMessages())
        Assert.True(New IO.FileInfo(path).Length > 0)
        ' This user is added after the backup, so it must be absent once the backup is restored.
        Dim after = Db.NewUser("پس از پشتیبان", "9")
        ' The backup path is handed to Ui.ChooseFile before the restore menu item is clicked, so
        ' it serves as the file the restore asks for.
        Ui.ChooseFile(path)
        Ui.Run(Sub() Forms.main.بازسازیاطلاعاتToolStripMenuItem.PerformClick())
        Assert.Contains("بازسازی اطلاعات موفقیت آمیز بود", Ui.TakeMessages())
        Assert.Equal(0, CInt(Db.Scalar("select count(*) from tbl_users where id=@p0", after)))
        Session.SignOut()
    End Sub
End Class
