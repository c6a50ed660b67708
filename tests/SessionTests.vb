Imports Xunit
Imports Office_auto.My

''' <summary>Sign in, licence gate, sign out and in again, change of own password, software update.</summary>
Public Class SessionTests

    ''' <summary>
    ''' Reads OpenForms on the UI thread and looks for a visible form named "main", so the check
    ''' never creates main's default instance the way touching Forms.main would.
    ''' </summary>
    Private Shared Function MainVisible() As Boolean
        Return Ui.Get(Function() Application.OpenForms.Cast(Of Form)().Any(Function(f) f.Name = "main" AndAlso f.Visible))
    End Function

    <Fact>
    Public Sub Admin_signs_in_and_the_sign_in_is_logged()
        Session.SignOut()
        ' The count is taken before signing in, so the assertion below proves that exactly one row
        ' was added for user 1.
        Dim before = CInt(Db.Scalar("select count(*) from tbl_user_log where user_id='1'"))
        Session.SignIn("1", "1")
        Assert.True(MainVisible())
        Assert.False(Ui.Get(Function() Forms.login.Visible))
        Assert.Equal(before + 1, CInt(Db.Scalar("select count(*) from tbl_user_log where user_id='1'")))
        ' The newest log row's vorood value is split at " - ", and its first part must match the
        ' date label on main.
        Assert.Equal(Ui.Get(Function() Forms.main.lbl_date.Text), Split(CStr(Db.Scalar("select vorood from tbl_user_log where user_id='1' order by id desc")), " - ")(0))
    End Sub

    <Fact>
    Public Sub Wrong_password_and_disabled_user_are_refused()
        Session.SignOut()
        Dim disabled = Db.NewUser("غیرفعال", "")
        ' Clears messages left by earlier steps, so the next Contains sees only this sign-in's
        ' messages.
        Ui.TakeMessages()
        Session.SignIn("1", "wrong")
        Assert.Contains("اشتباه", Ui.TakeMessages())
        Assert.False(MainVisible())
        Session.SignIn(disabled, "")
        Assert.Contains("غیرفعال", Ui.TakeMessages())
        Assert.False(MainVisible())
        Ui.Run(Sub() ' a server address with no server behind it fails, and the corrected one is used next
                   Forms.login.txt_server_address.Text = "127.0.0.1,1"
                   Forms.login.txt_user.Text = "1" : Forms.login.txt_pass.Text = "1"
                   Forms.login.Button1.PerformClick()
               End Sub)
        Assert.False(MainVisible())
        ' SignIn sets the server address back to ".", so this sign-in uses the working server.
        Session.SignIn("1", "1")
        ' The collected messages become the failure text if main is not shown.
        Assert.True(MainVisible(), Ui.TakeMessages())
    End Sub

    <Fact>
    Public Sub Not_activated_install_shows_act_which_refuses_a_wrong_code()
        Session.SignOut()
        ' Any vaz other than 'ok' counts as not activated. Db.Ready sets 'ok' only once, so the
        ' Finally block must restore it for the tests that follow.
        Db.Exec("update tbl_base_data set vaz='-'")
        Try
            Session.SignIn("1", "1")
            Assert.False(MainVisible())
            Assert.True(Ui.Get(Function() Forms.act.Visible))
            Ui.Run(Sub()
                       Forms.act.TextBox1.Text = "12345"
                       Forms.act.Button1.PerformClick()
                   End Sub)
            ' Label4 becoming visible is how act reports the refused code.
            Assert.True(Ui.Get(Function() Forms.act.Label4.Visible))
            Assert.False(MainVisible())
            Assert.NotEqual("ok", CStr(Db.Scalar("select vaz from tbl_base_data")))
        Finally
            Db.Exec("update tbl_base_data set vaz='ok'")
            Ui.CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub Sign_out_is_logged_and_a_second_user_signs_in()
        ' NewUser copies the admin's picture, and the next line removes it.
        Dim second = Db.NewUser("مریم", "2")
        Db.Exec("update tbl_users set picture=null where id=@p0", second) ' a user with no picture signs in too
        Session.SignIn("1", "1")
        Session.SignOut()
        Assert.False(MainVisible())
        ' Signing out must leave the password box empty.
        Assert.Equal("", Ui.Get(Function() Forms.login.txt_pass.Text))
        Assert.Equal("0", CStr(Db.Scalar("select vorood from tbl_user_log where user_id='1' order by id desc")))
        Session.SignIn(second, "2")
        Assert.True(MainVisible(), Ui.TakeMessages())
        ' login keeps the last user's ID, which SignIn compares to decide whether that user is
        ' already signed in.
        Assert.Equal(second, Ui.Get(Function() Forms.login.txt_user.Text))
    End Sub

    <Fact>
    Public Sub User_changes_own_password_after_the_old_one_is_checked()
        ' This user gets a permission string other than the all-zero default.
        Dim user = Db.NewUser("علی", "old", "01000000000000000000")
        Session.SignIn(user, "old")
        ' Registered before the click, because change_password may block in ShowDialog. The Tick
        ' timer runs the step once the form is visible, trying a wrong old password, then an empty
        ' new one, then a valid pair.
        Ui.Expect("change_password", Sub(f)
                                         Dim c = DirectCast(f, Office_auto.change_password)
                                         c.txt_old.Text = "bad"
                                         c.txt_new.Text = "new"
                                         c.Button1.PerformClick()
                                         c.txt_old.Text = "old"
                                         c.txt_new.Text = ""
                                         c.Button1.PerformClick()
                                         c.txt_new.Text = "new"
                                         c.Button1.PerformClick()
                                     End Sub)
        ' Run returns only after the dialog's step has finished and the form has closed.
        Ui.Run(Sub() Forms.main.BtnChangePass1.PerformClick())
        Dim shown = Ui.TakeMessages()
        Assert.Contains("رمز فعلی صحیح نمی باشد", shown)
        Assert.Contains("رمز جدید را وارد نمایید", shown)
        Assert.Equal("new", CStr(Db.Scalar("select pass from tbl_users where id=@p0", user)))
    End Sub

    <Fact>
    Public Sub Newer_version_in_tbl_update_is_written_out_and_started_and_the_program_ends()
        ' Run with one argument, this assembly writes that argument to the file named by
        ' OFFICEAUTO_UPDATED.
        Dim self = GetType(Program).Assembly.Location
        Dim started = IO.Path.GetTempFileName()
        Db.Exec("update tbl_update set ver='7.3', file_up=@p0", IO.File.ReadAllBytes(self)) ' this program stands for the updater
        ' With no argument, the child runs Program.Office and signs in as the admin; the variable
        ' tells the child, acting as updater, where to write.
        Dim office As New ProcessStartInfo("mono", """" & self & """") With {.UseShellExecute = False}
        office.EnvironmentVariables("OFFICEAUTO_UPDATED") = started
        Dim run = Process.Start(office)
        Try
            Assert.True(run.WaitForExit(60000), "the program is still running")
            ' "3" in the file shows the updater was started with that argument.
            Assert.Equal("3", IO.File.ReadAllText(started))
        Finally
            ' A child still running is killed, and ver is reset even when an assertion fails.
            If Not run.HasExited Then run.Kill()
            Db.Exec("update tbl_update set ver='7.2'")
        End Try
    End Sub
End Class
