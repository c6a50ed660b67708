' Stand-in for SQL Server (TDS over SQLite) for this project's runs and tests.
' This file runs the statements: one SQLite file per catalog in the data folder, logins kept in master,
' the server-level statements (CREATE DATABASE, CREATE LOGIN, BACKUP/RESTORE, ...) done here, the rest handed
' to SQLite after Translate.vb, and SQLite's failures given SQL Server's error numbers and texts.
Imports System.IO
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite

''' <summary>A failure that goes to the client as an ERROR token.</summary>
Friend Class DbError
    Inherits Exception
    Public Number As Integer
    Public Cls As Byte

    Sub New(number As Integer, message As String, Optional cls As Byte = 16)
        MyBase.New(message)
        Me.Number = number
        Me.Cls = cls
    End Sub
End Class

''' <summary>What one statement gave: rows (Columns/Rows), a row count, or an error.</summary>
Friend Class StmtResult
    Public Columns As List(Of String)
    Public Types As List(Of String)
    Public Rows As List(Of Object())
    Public Count As Long = -1
    Public CurCmd As Integer = 0
    Public Err As DbError
End Class

Friend Module Engine
    Public DataDir As String
    ''' <summary>One statement at a time over the whole server: plain, and no SQLite busy waits.</summary>
    Public ReadOnly Gate As New Object

    Sub Init(dir As String)
        DataDir = Path.GetFullPath(dir)
        Directory.CreateDirectory(DataDir)
        Using m = Open("master")
            Run(m, "CREATE TABLE IF NOT EXISTS sys_logins (name TEXT PRIMARY KEY COLLATE NOCASE, password TEXT)")
        End Using
    End Sub

    Function CatalogFile(name As String) As String
        Return Path.Combine(DataDir, name.ToLowerInvariant() & ".sqlite")
    End Function

    Function CatalogExists(name As String) As Boolean
        Return File.Exists(CatalogFile(name))
    End Function

    Function OpenFile(file As String) As SqliteConnection
        Dim c As New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = file, .Pooling = False}.ToString())
        c.Open()
        Run(c, "PRAGMA legacy_alter_table = ON")
        Return c
    End Function

    Function Open(catalog As String) As SqliteConnection
        Return OpenFile(CatalogFile(catalog))
    End Function

    Sub Run(c As SqliteConnection, sql As String, ParamArray args As Object())
        Using cmd = c.CreateCommand()
            cmd.CommandText = sql
            For k = 0 To args.Length - 1
                cmd.Parameters.AddWithValue("$p" & k, If(args(k), DBNull.Value))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Function Scalar(c As SqliteConnection, sql As String, ParamArray args As Object()) As Object
        Using cmd = c.CreateCommand()
            cmd.CommandText = sql
            For k = 0 To args.Length - 1
                cmd.Parameters.AddWithValue("$p" & k, If(args(k), DBNull.Value))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Function LoginExists(name As String) As Boolean
        SyncLock Gate
            Using m = Open("master")
                Return Scalar(m, "SELECT count(*) FROM sys_logins WHERE name = $p0", name) > 0
            End Using
        End SyncLock
    End Function

    Function CheckLogin(name As String, password As String) As Boolean
        SyncLock Gate
            Using m = Open("master")
                Dim pw = Scalar(m, "SELECT password FROM sys_logins WHERE name = $p0", name)
                Return TypeOf pw Is String AndAlso CStr(pw) = password
            End Using
        End SyncLock
    End Function

    ''' <summary>A path as the Windows programs write it (c:\x\y.bck) → the same file here (/x/y.bck), as MONO_IOMAP does.</summary>
    Function HostPath(p As String) As String
        p = p.Trim()
        If Regex.IsMatch(p, "^[A-Za-z]:[\\/]") Then p = p.Substring(2)
        Return p.Replace("\"c, "/"c)
    End Function

    ''' <summary>SQLite's failure → SQL Server's number and text.</summary>
    Function MapError(ex As SqliteException) As DbError
        Dim msg = ex.Message
        Dim m = Regex.Match(msg, "^SQLite Error \d+: '(.*)'\.?$", RegexOptions.Singleline)
        If m.Success Then msg = m.Groups(1).Value
        m = Regex.Match(msg, "no such table: (?:main\.)?(\S+)")
        If m.Success Then Return New DbError(208, "Invalid object name '" & m.Groups(1).Value & "'.")
        m = Regex.Match(msg, "no such column: (\S+)")
        If m.Success Then Return New DbError(207, "Invalid column name '" & m.Groups(1).Value.Split("."c).Last() & "'.")
        m = Regex.Match(msg, "(?:table|view|index) ""?([^""\s]+)""? already exists")
        If m.Success Then Return New DbError(2714, "There is already an object named '" & m.Groups(1).Value & "' in the database.")
        m = Regex.Match(msg, "duplicate column name: (\S+)")
        If m.Success Then Return New DbError(2705, "Column names in each table must be unique. Column name '" & m.Groups(1).Value & "' is specified more than once.")
        m = Regex.Match(msg, "near ""(.*?)"": syntax error")
        If m.Success Then Return New DbError(102, "Incorrect syntax near '" & m.Groups(1).Value & "'.", 15)
        ' Any SQLite failure not matched above keeps SQLite's own text under number 50000, which
        ' SQL Server uses for messages raised with RAISERROR rather than for engine errors.
        Return New DbError(50000, msg)
    End Function
End Module

''' <summary>The database side of one client connection: its current catalog and SQLite connection.</summary>
Friend Class DbSession
    Public Catalog As String
    Public LoginName As String
    Private conn As SqliteConnection

    Sub New(catalog As String, loginName As String)
        Me.Catalog = catalog
        Me.LoginName = loginName
        conn = Engine.Open(catalog)
    End Sub

    ''' <summary>The client's local transaction (BeginTransaction … Commit/Rollback), kept open in SQLite across batches.</summary>
    Sub Begin()
        SyncLock Engine.Gate
            Engine.Run(conn, "BEGIN")
            inTransaction = True
        End SyncLock
    End Sub

    Sub Commit()
        EndTransaction("COMMIT")
    End Sub

    Sub Rollback()
        EndTransaction("ROLLBACK")
    End Sub

    Private inTransaction As Boolean

    Private Sub EndTransaction(verb As String)
        SyncLock Engine.Gate
            If inTransaction Then Engine.Run(conn, verb)
            inTransaction = False
        End SyncLock
    End Sub

    Sub Close()
        conn?.Dispose()
        conn = Nothing
    End Sub

    ''' <summary>Runs a batch statement by statement; stops at the first failing one, whose result carries the error.</summary>
    Function Execute(sql As String, pars As Dictionary(Of String, Object)) As List(Of StmtResult)
        Dim res As New List(Of StmtResult)
        SyncLock Engine.Gate
            For Each stmt In Tsql.SplitStatements(Tsql.Lex(sql))
                Try
                    res.Add(RunStatement(stmt, pars))
                Catch ex As DbError
                    res.Add(New StmtResult With {.Err = ex})
                Catch ex As SqliteException
                    res.Add(New StmtResult With {.Err = Engine.MapError(ex)})
                Catch ex As Exception
                    res.Add(New StmtResult With {.Err = New DbError(50000, ex.Message)})
                End Try
                If res.Last().Err IsNot Nothing Then
                    Console.Error.WriteLine("sql error " & res.Last().Err.Number & ": " & res.Last().Err.Message & " <- " & Tsql.Join(stmt))
                    ' The batch ends at the first failing statement. In SQL Server, many runtime
                    ' errors, such as a constraint violation, end only that statement, and the
                    ' later statements in the batch still run.
                    Exit For
                End If
            Next
        End SyncLock
        Return res
    End Function

    Private Shared Function Done() As StmtResult
        Return New StmtResult
    End Function

    Private Function ObjectType(name As String) As String
        Return TryCast(Engine.Scalar(conn, "SELECT type FROM sqlite_master WHERE name = $p0 COLLATE NOCASE AND type IN ('table','view')", name), String)
    End Function

    Private Function RunStatement(stmt As List(Of Tok), pars As Dictionary(Of String, Object)) As StmtResult
        Dim w = Tsql.Words(Tsql.Common(stmt))
        Dim k0 = w(0).Text.ToUpperInvariant()
        Dim k1 = If(w.Count > 1, w(1).Text.ToUpperInvariant(), "")

        If k0 = "CREATE" AndAlso k1 = "DATABASE" Then
            Dim name = w(2).Name
            If Engine.CatalogExists(name) Then Throw New DbError(1801, "Database '" & name & "' already exists. Choose a different database name.")
            ' This creates only an empty SQLite file. No size, file or collation options are read,
            ' and nothing is copied from the model database as SQL Server does.
            Engine.Open(name).Dispose()
            Return Done()
        End If
        If k0 = "ALTER" AndAlso k1 = "DATABASE" Then
            Dim name = w(2).Name
            If Not Engine.CatalogExists(name) Then Throw New DbError(5011, "User does not have permission to alter database '" & name & "', the database does not exist, or the database is not in a state that allows access checks.", 14)
            ' Any other ALTER DATABASE option, such as the recovery model, collation or a rename,
            ' is also accepted and ignored, where SQL Server would apply it.
            Return Done()   ' SINGLE_USER / MULTI_USER: one statement runs at a time here anyway
        End If
        If k0 = "CREATE" AndAlso k1 = "LOGIN" Then
            Dim name = w(2).Name
            Dim pw = w.FindIndex(Function(t) t.IsWord("PASSWORD"))
            If pw < 0 OrElse pw + 2 >= w.Count OrElse w(pw + 2).Kind <> TK.Str Then Throw New DbError(102, "Incorrect syntax near '" & name & "'.", 15)
            If Engine.LoginExists(name) Then Throw New DbError(15025, "The server principal '" & name & "' already exists.")
            Using m = Engine.Open("master")
                Engine.Run(m, "INSERT INTO sys_logins (name, password) VALUES ($p0, $p1)", name, w(pw + 2).Name)
            End Using
            Return Done()
        End If
        If k0 = "CREATE" AndAlso k1 = "USER" Then
            ' No user is recorded, so creating the same user twice succeeds here, while SQL Server
            ' refuses a user that already exists in the database. Without a LOGIN word, no check
            ' is made at all.
            Dim forAt = w.FindIndex(Function(t) t.IsWord("LOGIN"))
            If forAt > 0 AndAlso forAt + 1 < w.Count AndAlso Not Engine.LoginExists(w(forAt + 1).Name) Then
                Throw New DbError(15007, "'" & w(forAt + 1).Name & "' is not a valid login or you do not have permission.")
            End If
            Return Done()
        End If
        If k0 = "EXEC" OrElse k0 = "EXECUTE" OrElse k0.StartsWith("SP_") Then
            Dim p = If(k0.StartsWith("SP_"), 0, 1)
            Dim proc = w(p).Name.ToLowerInvariant()
            Dim args = w.Skip(p + 1).Where(Function(t) t.Kind = TK.Str).Select(Function(t) t.Name).ToList()
            Select Case proc
                Case "sp_addsrvrolemember"
                    ' The role argument is ignored and no membership is stored, while SQL Server
                    ' rejects an unknown role name and records the membership.
                    If args.Count > 0 AndAlso Not Engine.LoginExists(args(0)) Then
                        Throw New DbError(15007, "'" & args(0) & "' is not a valid login or you do not have permission.")
                    End If
                    Return Done()
                Case "sp_rename"
                    ' Only tables can be renamed. SQL Server's sp_rename also renames columns,
                    ' indexes and other objects through @objtype; here those calls end in error
                    ' 15248.
                    If args.Count < 2 OrElse ObjectType(args(0)) <> "table" Then
                        Throw New DbError(15248, "Either the parameter @objname is ambiguous or the claimed @objtype (object) is wrong.", 11)
                    End If
                    Engine.Run(conn, "ALTER TABLE [" & args(0) & "] RENAME TO [" & args(1) & "]")
                    Return Done()
                Case Else
                    Throw New DbError(2812, "Could not find stored procedure '" & w(p).Name & "'.")
            End Select
        End If
        If (k0 = "BACKUP" OrElse k0 = "RESTORE") AndAlso k1 = "DATABASE" Then
            Dim name = w(2).Name
            Dim eq = w.FindIndex(Function(t) t.Text = "=")
            Dim target As String = Nothing
            If eq > 0 AndAlso eq + 1 < w.Count Then
                Dim v = w(eq + 1)
                If v.Kind = TK.Str Then target = v.Name
                If v.Kind = TK.Param AndAlso pars.ContainsKey(v.Text) Then target = CStr(pars(v.Text))
            End If
            ' Only the DISK target is read. WITH options such as INIT, REPLACE or MOVE are
            ' ignored.
            If target Is Nothing Then Throw New DbError(102, "Incorrect syntax near 'DISK'.", 15)
            Dim file = Engine.HostPath(target)
            If Not Engine.CatalogExists(name) AndAlso k0 = "BACKUP" Then
                Throw New DbError(911, "Database '" & name & "' does not exist. Make sure that the name is entered correctly.")
            End If
            If k0 = "BACKUP" Then
                ' The backup is a plain SQLite copy that replaces the file's whole content,
                ' whereas SQL Server by default (NOINIT) appends another backup set to an existing
                ' device.
                Using src = Engine.Open(name), dst = Engine.OpenFile(file)
                    src.BackupDatabase(dst)
                End Using
            Else
                If Not IO.File.Exists(file) Then
                    Throw New DbError(3201, "Cannot open backup device '" & target & "'. Operating system error 2(The system cannot find the file specified.).")
                End If
                ' RESTORE overwrites the named catalog, or creates it, from any file SQLite can
                ' open. SQL Server checks the database recorded in the backup and refuses to
                ' overwrite a different existing database unless WITH REPLACE is given.
                Using src = Engine.OpenFile(file), dst = Engine.Open(name)
                    src.BackupDatabase(dst)
                End Using
            End If
            Return Done()
        End If
        If k0 = "CREATE" AndAlso k1 = "TABLE" Then
            Return Exec(Tsql.CreateTable(stmt), pars)
        End If
        If k0 = "ALTER" AndAlso k1 = "TABLE" AndAlso w.Any(Function(t) t.IsWord("ADD")) Then
            If ObjectType(w(2).Name) <> "table" Then Throw New DbError(4902, "Cannot find the object """ & w(2).Name & """ because it does not exist or you do not have permissions.")
            Try
                InSavepoint(Sub()
                                For Each s In Tsql.AlterAdd(stmt)
                                    Engine.Run(conn, s)
                                Next
                            End Sub)
            Catch ex As SqliteException
                Dim e = Engine.MapError(ex)
                If e.Number = 2705 Then e = New DbError(2705, e.Message.Replace("' is specified", "' in table '" & w(2).Name & "' is specified"))
                Throw e
            End Try
            Return Done()
        End If
        If k0 = "ALTER" AndAlso k1 = "VIEW" Then
            Dim name = w(2).Name
            If ObjectType(name) <> "view" Then Throw New DbError(208, "Invalid object name '" & name & "'.")
            Dim c = New List(Of Tok)(stmt)
            c(c.FindIndex(Function(t) t.IsWord("ALTER"))) = New Tok(TK.Word, "CREATE")
            InSavepoint(Sub()
                            Engine.Run(conn, "DROP VIEW [" & name & "]")
                            Engine.Run(conn, Tsql.CreateView(c))
                        End Sub)
            Return Done()
        End If
        If k0 = "CREATE" AndAlso k1 = "VIEW" Then
            Return Exec(Tsql.CreateView(stmt), pars)
        End If
        If k0 = "UPDATE" AndAlso ObjectType(w(1).Name) = "view" Then
            Dim viewSql = CStr(Engine.Scalar(conn, "SELECT sql FROM sqlite_master WHERE type = 'view' AND name = $p0 COLLATE NOCASE", w(1).Name))
            Dim s = Tsql.ViewUpdate(stmt, w(1).Name, viewSql)
            If s Is Nothing Then Throw New DbError(4405, "View or function '" & w(1).Name & "' is not updatable because the modification affects multiple base tables.")
            Return Exec(s, pars, "UPDATE")
        End If
        Return Exec(Tsql.Join(Tsql.Common(stmt)), pars, k0)
    End Function

    Private Sub InSavepoint(work As Action)
        Engine.Run(conn, "SAVEPOINT standin")
        Try
            work()
            Engine.Run(conn, "RELEASE standin")
        Catch
            Engine.Run(conn, "ROLLBACK TO standin")
            Engine.Run(conn, "RELEASE standin")
            Throw
        End Try
    End Sub

    ''' <summary>Hands one translated statement to SQLite, binding the parameters it names.</summary>
    Private Function Exec(sql As String, pars As Dictionary(Of String, Object), Optional verb As String = "") As StmtResult
        Dim res As New StmtResult
        Using cmd = conn.CreateCommand()
            cmd.CommandText = sql
            For Each t In Tsql.Lex(sql).Where(Function(x) x.Kind = TK.Param).Select(Function(x) x.Text).Distinct()
                If t.StartsWith("@@") Then Continue For
                If pars Is Nothing OrElse Not pars.ContainsKey(t) Then Throw New DbError(137, "Must declare the scalar variable """ & t & """.", 15)
                Dim v = If(pars(t), DBNull.Value)
                ' SQL Server compares an int with a numeric string as numbers; SQLite does so only where a column
                ' gives it that affinity, so a whole number passed as text is bound as a number (text columns
                ' turn it back into text).
                If TypeOf v Is String AndAlso Text.RegularExpressions.Regex.IsMatch(v, "^(0|-?[1-9][0-9]{0,17})$") Then v = Long.Parse(v)
                cmd.Parameters.AddWithValue(t, v)
            Next
            Using r = cmd.ExecuteReader()
                If r.FieldCount > 0 Then
                    Dim n = r.FieldCount
                    res.Columns = New List(Of String)
                    res.Types = New List(Of String)
                    For k = 0 To n - 1
                        res.Columns.Add(r.GetName(k))
                        Dim tn As String = Nothing
                        Try
                            tn = r.GetDataTypeName(k)
                        Catch
                        End Try
                        res.Types.Add(tn)
                    Next
                    ' The declared type wins; an expression column takes its type from its first non-null value.
                    Dim settled(n - 1) As Boolean
                    res.Rows = New List(Of Object())
                    While r.Read()
                        Dim row(n - 1) As Object
                        For k = 0 To n - 1
                            Dim v = r.GetValue(k)
                            row(k) = If(v Is DBNull.Value, Nothing, v)
                            If Not settled(k) AndAlso row(k) IsNot Nothing Then
                                res.Types(k) = r.GetDataTypeName(k)
                                settled(k) = True
                            End If
                        Next
                        res.Rows.Add(row)
                    End While
                    For k = 0 To n - 1
                        If Not settled(k) AndAlso String.Equals(res.Types(k), "BLOB", StringComparison.OrdinalIgnoreCase) Then res.Types(k) = ""
                    Next
                    res.Count = res.Rows.Count
                    res.CurCmd = &HC1
                Else
                    Select Case verb
                        Case "INSERT" : res.CurCmd = &HC3
                        Case "DELETE" : res.CurCmd = &HC4
                        Case "UPDATE" : res.CurCmd = &HC5
                    End Select
                    If res.CurCmd <> 0 Then res.Count = Math.Max(r.RecordsAffected, 0)
                End If
            End Using
        End Using
        Return res
    End Function
End Class
