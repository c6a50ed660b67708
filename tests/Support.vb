Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Threading
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the programs' code on one UI thread: their default form instances (My.Forms) belong to the thread
''' that first asks for them. Message boxes block under Mono, so a timer on that thread answers each one
''' (with Answer) and keeps its text in Messages; Expect runs a step on a form once it is open.
''' </summary>
Public Module Ui
    Private host As Form
    Public ReadOnly Messages As New List(Of String)
    Public Answer As DialogResult = DialogResult.Yes
    Private ReadOnly waiting As New List(Of KeyValuePair(Of String, Action(Of Form)))

    Private Sub Start()
        If host IsNot Nothing Then Return
        Dim ready As New ManualResetEvent(False)
        Dim t As New Thread(Sub()
                                host = New Form()
                                Dim h = host.Handle
                                Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
                                AddHandler timer.Tick, AddressOf Tick
                                timer.Start()
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
    End Sub

    Private Sub Tick(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Dim text = String.Join(" ", f.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).
                    Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) CStr(x.GetValue(f))))
                Messages.Add(f.Text & ": " & text)
                Dim buttons = f.Controls.OfType(Of Button)().ToList()
                Dim b = If(buttons.FirstOrDefault(Function(x) x.DialogResult = Answer), buttons.FirstOrDefault())
                If b IsNot Nothing Then b.PerformClick() Else f.Close()
            ElseIf f.Visible Then
                Dim w = waiting.FirstOrDefault(Function(x) x.Key = f.Name OrElse x.Key = f.GetType().Name)
                If w.Value IsNot Nothing Then
                    waiting.Remove(w)
                    host.BeginInvoke(w.Value, f)
                End If
            End If
        Next
    End Sub

    ''' <summary>Runs the step on the UI thread and waits for it; an exception comes back to the test.</summary>
    Public Sub Run(action As Action)
        Start()
        Dim err As Exception = Nothing
        Dim done = host.BeginInvoke(New MethodInvoker(Sub()
                                                          Try
                                                              action()
                                                          Catch ex As Exception
                                                              err = ex
                                                          End Try
                                                      End Sub))
        If Not done.AsyncWaitHandle.WaitOne(60000) Then
            Throw New TimeoutException("UI step blocked; open windows: " & String.Join(", ", Application.OpenForms.Cast(Of Form)().Select(Function(f) f.Name & If(f.Visible, "*", ""))))
        End If
        If err IsNot Nothing Then Throw New Exception(err.ToString(), err)
    End Sub

    Public Function [Get](Of T)(f As Func(Of T)) As T
        Dim r As T
        Run(Sub() r = f())
        Return r
    End Function

    ''' <summary>Clicks a button on one of main's tab pages: it acts only while its page is selected.</summary>
    Public Sub Press(b As Button)
        DirectCast(b.Parent.Parent, TabControl).SelectedTab = DirectCast(b.Parent, TabPage)
        b.PerformClick()
    End Sub

    ''' <summary>Makes the cell current and raises the grid's cell event (OnCellClick, OnCellDoubleClick) as a click does.</summary>
    Public Sub ClickCell(g As DataGridView, col As Integer, row As Integer, Optional evt As String = "OnCellClick")
        g.CurrentCell = g.Item(col, row)
        GetType(DataGridView).GetMethod(evt, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(g, {New DataGridViewCellEventArgs(col, row)})
    End Sub

    ''' <summary>The index of the first grid row whose cell in column col reads value.</summary>
    Public Function RowOf(g As DataGridView, col As Integer, value As Object) As Integer
        Return g.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(col).Value) = CStr(value)).Index
    End Function

    ''' <summary>Double-clicks this user's row (id in column 1) in the open user_search.</summary>
    Public Sub PickUser(id As String)
        Dim g = Office_auto.My.Forms.user_search.DataGridView1
        ClickCell(g, 1, RowOf(g, 1, id), "OnCellDoubleClick")
    End Sub

    ''' <summary>main's work folder reloaded and the row whose cell in column col reads value double-clicked, as a letter is opened.</summary>
    Public Sub OpenFromWorkFolder(col As Integer, value As String)
        Office_auto.My.Forms.main.load_data()
        Dim g = Office_auto.My.Forms.main.DataGridView1
        ClickCell(g, 5, RowOf(g, col, value), "OnCellDoubleClick")
    End Sub

    ''' <summary>Clicks a control that has no PerformClick (a label, a picture box), through its Click event.</summary>
    Public Sub Click(c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>When a form of this name is shown (also inside ShowDialog), runs the step on it.</summary>
    Public Sub Expect(formName As String, action As Action(Of Form))
        Run(Sub() waiting.Add(New KeyValuePair(Of String, Action(Of Form))(formName, action)))
    End Sub

    ''' <summary>Answers the next file dialog (Mono's DialogForm) as a user typing the path and pressing Open/Save.</summary>
    Public Sub ChooseFile(path As String)
        ' Mono's dialog draws thumbnails of the images in its folder on a thread that waits for the UI thread,
        ' and pressing Open meanwhile deadlocks; so the answer comes once the dialog has been open a second.
        Dim opened As Date = Nothing
        Dim answer As Action(Of Form) = Nothing
        answer = Sub(f)
                     If opened = Nothing Then opened = Now
                     If Now < opened.AddSeconds(1) Then
                         waiting.Insert(0, New KeyValuePair(Of String, Action(Of Form))("DialogForm", answer))
                         Return
                     End If
                     f.Controls.OfType(Of ComboBox)().Where(Function(c) c.GetType() Is GetType(ComboBox)).Last().Text = path
                     f.Controls.OfType(Of Button)().First(Function(b) b.Text <> "Cancel" AndAlso b.Text <> "Help").PerformClick()
                 End Sub
        Expect("DialogForm", answer)
    End Sub

    ''' <summary>Lets the UI thread work (timers, message boxes) for a while.</summary>
    Public Sub Wait(Optional ms As Integer = 300)
        Thread.Sleep(ms)
        Run(Sub() Application.DoEvents())
    End Sub

    ''' <summary>Lets the UI thread work until the condition holds (at most 10 s).</summary>
    Public Function WaitFor(condition As Func(Of Boolean)) As Boolean
        For i = 1 To 100
            If [Get](condition) Then Return True
            Thread.Sleep(100)
        Next
        Return False
    End Function

    ''' <summary>The messages shown since the last call.</summary>
    Public Function TakeMessages() As String
        Dim s As String = ""
        Run(Sub()
                s = String.Join(Environment.NewLine, Messages)
                Messages.Clear()
            End Sub)
        Return s
    End Function

    ''' <summary>Closes every window but main and login, as a user ending a job would.</summary>
    Public Sub CloseAll()
        Run(Sub()
                waiting.Clear()
                For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If f IsNot host AndAlso f.Name <> "main" AndAlso f.Name <> "login" AndAlso f.GetType().Assembly IsNot GetType(Ui).Assembly Then f.Close()
                Next
            End Sub)
    End Sub
End Module

''' <summary>
''' The database: the stand-in SQL Server (started by tests/run.sh on this machine's default port) and the
''' schema built once by the setup program's own button, then set activated as an activated install has.
''' </summary>
Public Module Db
    Public CreatorLog As String
    Public CreatorErrors As String
    Public CreatorProgress As Integer
    Private built As Boolean

    Public Sub Ready()
        If built Then Return
        Ui.Run(Sub()
                   Dim f = database_creator.My.Forms.Form1
                   f.Show()
                   f.Button1.PerformClick()
                   CreatorLog = f.txt_amaliyat.Text
                   CreatorErrors = f.txt_errore.Text
                   CreatorProgress = f.ProgressBar1.Value
                   f.Hide()
               End Sub)
        built = True
        Try
            Exec("update tbl_base_data set vaz='ok'")
        Catch ex As Exception
            Throw New Exception(ex.Message & Environment.NewLine & CreatorErrors, ex)
        End Try
    End Sub

    Public ReadOnly Property ConStr As String
        Get
            Return "Data Source=.;Initial Catalog=office_auto;user id=" & Office_auto.My.Settings.userid & ";password=" & Office_auto.My.Settings.pass
        End Get
    End Property

    Public Function Table(sql As String, ParamArray args() As Object) As DataTable
        Ready()
        Using con As New SqlConnection(ConStr), cmd As New SqlCommand(sql, con)
            For i = 0 To args.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, args(i))
            Next
            Dim dt As New DataTable()
            Call New SqlDataAdapter(cmd).Fill(dt)
            Return dt
        End Using
    End Function

    Public Function Scalar(sql As String, ParamArray args() As Object) As Object
        Dim dt = Table(sql, args)
        Return If(dt.Rows.Count = 0, Nothing, dt.Rows(0)(0))
    End Function

    ''' <summary>A user as user_manage makes one (with the admin's picture); returns its ID.</summary>
    Public Function NewUser(name As String, pass As String, Optional permission As String = "00000000000000000000") As String
        Exec("insert into tbl_users (name,family,semat,mafogh_id,pass,permission,grp,picture) select @p0,N'آزمون',N'کارشناس','000',@p1,@p2,'0',picture from tbl_users where id=1", name, pass, permission)
        Return CStr(Scalar("select max(id) from tbl_users"))
    End Function

    Public Sub Exec(sql As String, ParamArray args() As Object)
        Table(sql, args)
    End Sub
End Module

''' <summary>Signs in and out through the program's own login form and main's sign-out button.</summary>
Public Module Session
    Public Sub SignIn(Optional user As String = "1", Optional pass As String = "1")
        Db.Ready()
        Ui.CloseAll()
        Dim signedIn = Ui.Get(Function() Office_auto.My.Forms.main.Visible AndAlso Office_auto.My.Forms.login.txt_user.Text = user)
        If signedIn Then Return
        SignOut()
        Ui.Expect("peygiri_ersali", Sub(f) f.Close())
        Ui.Run(Sub()
                   Dim l = Office_auto.My.Forms.login
                   l.Show()
                   l.txt_server_address.Text = "."
                   l.txt_user.Text = user
                   l.txt_pass.Text = pass
                   l.Button1.PerformClick()
               End Sub)
        Ui.WaitFor(Function() Not Office_auto.My.Forms.login.Visible OrElse Ui.Messages.Count > 0 OrElse Office_auto.My.Forms.act.Visible)
    End Sub

    Public Sub SignOut()
        Ui.CloseAll()
        If Not Ui.Get(Function() Application.OpenForms.Cast(Of Form)().Any(Function(f) f.Name = "main" AndAlso f.Visible)) Then Return
        Ui.Run(Sub() Office_auto.My.Forms.main.BtnLogOff1.PerformClick())
        If Not Ui.WaitFor(Function() Office_auto.My.Forms.login.Visible) Then Throw New Exception("sign-out failed: " & Ui.TakeMessages())
    End Sub
End Module

''' <summary>
''' This test assembly run on its own (the update test starts it): the office program from its start, signed in as
''' the admin by a helper thread that answers its message boxes. Started with "3", as update_soft starts update.exe,
''' it stands for the updater and only writes its argument to the file that $OFFICEAUTO_UPDATED names.
''' </summary>
Public Module Program
    Public Sub Main(args As String())
        If args.Length = 1 Then
            IO.File.WriteAllText(Environment.GetEnvironmentVariable("OFFICEAUTO_UPDATED"), args(0))
        Else
            Office() ' a method of its own: the updater, started from the program's folder by a backslashed path, finds no other assembly
        End If
    End Sub

    Private Sub Office()
        Dim user As New Thread(Sub()
                                   Do
                                       Thread.Sleep(200)
                                       For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                           Dim l = TryCast(f, Office_auto.login)
                                           If f.GetType().Name = "MessageBoxForm" Then
                                               f.BeginInvoke(New MethodInvoker(Sub() f.Controls.OfType(Of Button)().First().PerformClick()))
                                           ElseIf l IsNot Nothing AndAlso l.Visible AndAlso l.txt_pass.Text = "" Then
                                               l.BeginInvoke(New MethodInvoker(Sub()
                                                                                   l.txt_server_address.Text = "."
                                                                                   l.txt_user.Text = "1"
                                                                                   l.txt_pass.Text = "1"
                                                                                   l.Button1.PerformClick()
                                                                               End Sub))
                                           End If
                                       Next
                                   Loop
                               End Sub) With {.IsBackground = True}
        user.Start()
        Office_auto.My.MyApplication.Main({})
    End Sub
End Module
