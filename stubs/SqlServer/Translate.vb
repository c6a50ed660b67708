' Stand-in for SQL Server (TDS over SQLite) for this project's runs and tests.
' This file rewrites the T-SQL that the two programs send into SQLite's dialect. The programs' SQL stays as
' written; only the forms they use are handled here (see "The stand-in SQL Server" in the design notes).
Imports System.Text

Friend Enum TK
    Ws
    Word
    Str
    QId
    Num
    Param
    Sym
End Enum

Friend Class Tok
    Public Kind As TK
    Public Text As String

    Sub New(kind As TK, text As String)
        Me.Kind = kind
        Me.Text = text
    End Sub

    ''' <summary>An identifier without its [brackets] or "quotes"; a string literal without its quotes.</summary>
    ReadOnly Property Name As String
        Get
            Select Case Kind
                Case TK.QId
                    Dim q = Text(0)
                    Dim body = Text.Substring(1, Text.Length - 2)
                    Return If(q = "["c, body.Replace("]]", "]"), body.Replace("""""", """"))
                Case TK.Str
                    Return Text.Substring(1, Text.Length - 2).Replace("''", "'")
                Case Else
                    Return Text
            End Select
        End Get
    End Property

    Function IsWord(w As String) As Boolean
        Return Kind = TK.Word AndAlso String.Equals(Text, w, StringComparison.OrdinalIgnoreCase)
    End Function

    ReadOnly Property IsIdent As Boolean
        Get
            Return Kind = TK.Word OrElse Kind = TK.QId
        End Get
    End Property
End Class

Friend Module Tsql

    Function Lex(sql As String) As List(Of Tok)
        Dim res As New List(Of Tok)
        Dim i = 0
        Dim n = sql.Length
        While i < n
            Dim c = sql(i)
            Dim st = i
            If Char.IsWhiteSpace(c) Then
                While i < n AndAlso Char.IsWhiteSpace(sql(i)) : i += 1 : End While
                res.Add(New Tok(TK.Ws, " "))
            ElseIf c = "-"c AndAlso i + 1 < n AndAlso sql(i + 1) = "-"c Then
                While i < n AndAlso sql(i) <> ControlChars.Lf : i += 1 : End While
                res.Add(New Tok(TK.Ws, " "))
            ElseIf c = "/"c AndAlso i + 1 < n AndAlso sql(i + 1) = "*"c Then
                Dim e = sql.IndexOf("*/", i + 2, StringComparison.Ordinal)
                i = If(e < 0, n, e + 2)
                res.Add(New Tok(TK.Ws, " "))
            ElseIf c = "'"c OrElse c = "["c OrElse c = """"c Then
                ' A string or a quoted name: up to its closing mark, a doubled one standing for itself.
                Dim close = If(c = "["c, "]"c, c)
                i += 1
                ' A quote with no closing mark takes the rest of the batch as its token, whereas
                ' SQL Server rejects such a batch with an unclosed quotation mark error.
                While i < n
                    If sql(i) = close Then
                        If i + 1 < n AndAlso sql(i + 1) = close Then
                            i += 2
                            Continue While
                        End If
                        i += 1
                        Exit While
                    End If
                    i += 1
                End While
                res.Add(New Tok(If(c = "'"c, TK.Str, TK.QId), sql.Substring(st, i - st)))
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(sql(i + 1))) Then
                While i < n AndAlso (Char.IsDigit(sql(i)) OrElse sql(i) = "."c) : i += 1 : End While
                res.Add(New Tok(TK.Num, sql.Substring(st, i - st)))
            ElseIf c = "@"c Then
                i += 1
                While i < n AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse sql(i) = "_"c OrElse sql(i) = "@"c OrElse sql(i) = "#"c) : i += 1 : End While
                res.Add(New Tok(TK.Param, sql.Substring(st, i - st)))
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c Then
                While i < n AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse sql(i) = "_"c OrElse sql(i) = "#"c OrElse sql(i) = "$"c) : i += 1 : End While
                res.Add(New Tok(TK.Word, sql.Substring(st, i - st)))
            Else
                Dim two = If(i + 1 < n, sql.Substring(i, 2), "")
                If two = "<>" OrElse two = "<=" OrElse two = ">=" OrElse two = "!=" OrElse two = "||" Then
                    i += 2
                    res.Add(New Tok(TK.Sym, two))
                Else
                    i += 1
                    res.Add(New Tok(TK.Sym, c.ToString()))
                End If
            End If
        End While
        Return res
    End Function

    ''' <summary>Splits a batch on the semicolons outside quotes and brackets; empty statements are dropped.</summary>
    Function SplitStatements(toks As List(Of Tok)) As List(Of List(Of Tok))
        Dim res As New List(Of List(Of Tok))
        Dim cur As New List(Of Tok)
        For Each t In toks
            If t.Kind = TK.Sym AndAlso t.Text = ";" Then
                If Words(cur).Count > 0 Then res.Add(cur)
                cur = New List(Of Tok)
            Else
                cur.Add(t)
            End If
        Next
        If Words(cur).Count > 0 Then res.Add(cur)
        Return res
    End Function

    Function Words(toks As List(Of Tok)) As List(Of Tok)
        Return toks.Where(Function(t) t.Kind <> TK.Ws).ToList()
    End Function

    Function Join(toks As IEnumerable(Of Tok)) As String
        Dim sb As New StringBuilder
        For Each t In toks : sb.Append(t.Text) : Next
        Return sb.ToString().Trim()
    End Function

    Private Function PrevSolid(res As List(Of Tok)) As Tok
        For k = res.Count - 1 To 0 Step -1
            If res(k).Kind <> TK.Ws Then Return res(k)
        Next
        Return Nothing
    End Function

    Private Function NextSolid(toks As List(Of Tok), i As Integer) As Integer
        While i < toks.Count AndAlso toks(i).Kind = TK.Ws : i += 1 : End While
        Return i
    End Function

    ''' <summary>
    ''' The rewrites every statement gets: N'…' → '…', dbo./sys. prefixes dropped, + between strings → ||,
    ''' parameter names in lower case (they match case-insensitively), TOP n → LIMIT n, TOP (100) PERCENT dropped,
    ''' SCOPE_IDENTITY() → last_insert_rowid() (the session's last insert).
    ''' </summary>
    Function Common(toks As List(Of Tok)) As List(Of Tok)
        Dim res As New List(Of Tok)
        Dim limit As String = Nothing
        Dim i = 0
        While i < toks.Count
            Dim t = toks(i)
            If t.Kind = TK.Word AndAlso (t.Text = "N" OrElse t.Text = "n") AndAlso i + 1 < toks.Count AndAlso toks(i + 1).Kind = TK.Str Then
                i += 1
                Continue While
            End If
            If t.IsIdent AndAlso (t.Name.Equals("dbo", StringComparison.OrdinalIgnoreCase) OrElse t.Name.Equals("sys", StringComparison.OrdinalIgnoreCase)) _
               AndAlso i + 1 < toks.Count AndAlso toks(i + 1).Text = "." Then
                i += 2
                Continue While
            End If
            ' + becomes || unless both neighbours are numeric literals, so a sum of numeric
            ' columns or parameters is turned into string concatenation here, while SQL Server
            ' adds them.
            If t.Kind = TK.Sym AndAlso t.Text = "+" Then
                Dim p = PrevSolid(res)
                Dim j = NextSolid(toks, i + 1)
                Dim bothNumbers = p IsNot Nothing AndAlso p.Kind = TK.Num AndAlso j < toks.Count AndAlso toks(j).Kind = TK.Num
                res.Add(If(bothNumbers, t, New Tok(TK.Sym, "||")))
                i += 1
                Continue While
            End If
            If t.Kind = TK.Param Then
                res.Add(New Tok(TK.Param, t.Text.ToLowerInvariant()))
                i += 1
                Continue While
            End If
            If t.IsWord("SCOPE_IDENTITY") Then
                res.Add(New Tok(TK.Word, "last_insert_rowid"))
                i += 1
                Continue While
            End If
            If t.IsWord("TOP") Then
                Dim p = PrevSolid(res)
                If p IsNot Nothing AndAlso (p.IsWord("SELECT") OrElse p.IsWord("DISTINCT")) Then
                    Dim j = NextSolid(toks, i + 1)
                    Dim num As String = Nothing
                    If j < toks.Count AndAlso toks(j).Kind = TK.Num Then
                        num = toks(j).Text
                        j += 1
                    ElseIf j < toks.Count AndAlso toks(j).Text = "(" Then
                        Dim k = NextSolid(toks, j + 1)
                        Dim k2 = NextSolid(toks, k + 1)
                        If k < toks.Count AndAlso toks(k).Kind = TK.Num AndAlso k2 < toks.Count AndAlso toks(k2).Text = ")" Then
                            num = toks(k).Text
                            j = k2 + 1
                        End If
                    End If
                    If num IsNot Nothing Then
                        Dim k = NextSolid(toks, j)
                        ' TOP n PERCENT is dropped whatever n is, so every row comes back, where
                        ' SQL Server returns only that percentage of the rows.
                        If k < toks.Count AndAlso toks(k).IsWord("PERCENT") Then
                            j = k + 1
                        ElseIf limit Is Nothing Then
                            limit = num
                        End If
                        i = j
                        Continue While
                    End If
                End If
            End If
            res.Add(t)
            i += 1
        End While
        OrderByColumn(res)
        ' Only the first TOP is kept, and its LIMIT goes at the end of the whole statement, so a
        ' TOP inside a subquery limits the outer result here rather than the subquery as in SQL
        ' Server.
        If limit IsNot Nothing Then
            res.Add(New Tok(TK.Ws, " "))
            res.Add(New Tok(TK.Word, "LIMIT"))
            res.Add(New Tok(TK.Ws, " "))
            res.Add(New Tok(TK.Num, limit))
        End If
        Return res
    End Function

    ''' <summary>
    ''' ORDER BY a bare name: SQL Server takes the select-list column of that name (t.id), SQLite finds it
    ''' ambiguous when several joined tables have it; it gets the qualifier of the first t.name before it.
    ''' </summary>
    Private Sub OrderByColumn(res As List(Of Tok))
        For i = 0 To res.Count - 1
            If Not res(i).IsIdent Then Continue For
            Dim solid = res.Take(i).Where(Function(t) t.Kind <> TK.Ws).ToList()
            If solid.Count < 2 OrElse Not solid(solid.Count - 1).IsWord("BY") OrElse Not solid(solid.Count - 2).IsWord("ORDER") Then Continue For
            Dim j = NextSolid(res, i + 1)
            If j < res.Count AndAlso res(j).Text = "." Then Continue For
            For k = 2 To i - 1
                If res(k).IsIdent AndAlso res(k).Name.Equals(res(i).Name, StringComparison.OrdinalIgnoreCase) AndAlso res(k - 1).Text = "." AndAlso res(k - 2).IsIdent Then
                    res.InsertRange(i, {res(k - 2), res(k - 1)})
                    Exit Sub
                End If
            Next
        Next
    End Sub

    ''' <summary>Splits the tokens on the commas at parenthesis depth 0.</summary>
    Function SplitCommas(toks As List(Of Tok)) As List(Of List(Of Tok))
        Dim res As New List(Of List(Of Tok))
        Dim cur As New List(Of Tok)
        Dim depth = 0
        For Each t In toks
            If t.Kind = TK.Sym AndAlso t.Text = "(" Then depth += 1
            If t.Kind = TK.Sym AndAlso t.Text = ")" Then depth -= 1
            If depth = 0 AndAlso t.Kind = TK.Sym AndAlso t.Text = "," Then
                res.Add(cur)
                cur = New List(Of Tok)
            Else
                cur.Add(t)
            End If
        Next
        If Words(cur).Count > 0 Then res.Add(cur)
        Return res
    End Function

    Function IsTextType(typeName As String) As Boolean
        Dim t = typeName.ToLowerInvariant()
        Return t.Contains("char") OrElse t.Contains("text")
    End Function

    ''' <summary>
    ''' One column definition: bracketed type names unbracketed, (max) dropped, INT IDENTITY(…) → INTEGER PRIMARY KEY
    ''' AUTOINCREMENT, text columns COLLATE NOCASE (SQL Server's default collation compares case-insensitively).
    ''' </summary>
    Function ColumnDef(item As List(Of Tok)) As String
        Dim w = Words(item)
        If w.Count < 2 OrElse w(0).IsWord("CONSTRAINT") OrElse w(0).IsWord("PRIMARY") OrElse w(0).IsWord("UNIQUE") OrElse w(0).IsWord("FOREIGN") OrElse w(0).IsWord("CHECK") Then
            Return Join(item)
        End If
        Dim colName = w(0).Text
        Dim typeName = w(1).Name
        Dim k = 2
        Dim args = ""
        If k < w.Count AndAlso w(k).Text = "(" Then
            Dim sb As New StringBuilder("(")
            Dim isMax = False
            k += 1
            While k < w.Count AndAlso w(k).Text <> ")"
                If w(k).IsWord("MAX") Then isMax = True
                sb.Append(w(k).Text)
                k += 1
            End While
            k += 1
            sb.Append(")")
            args = If(isMax, "", sb.ToString())
        End If
        Dim rest = w.Skip(k).ToList()
        ' Any IDENTITY column becomes SQLite's rowid key counting from 1 by 1, and its type and
        ' other constraints are dropped. SQL Server honours IDENTITY(seed, increment) and does not
        ' make the column a primary key by itself.
        If rest.Any(Function(t) t.IsWord("IDENTITY")) Then
            Return colName & " INTEGER PRIMARY KEY AUTOINCREMENT"
        End If
        Dim def = colName & " " & typeName & args
        ' SQLite's NOCASE folds only ASCII letters, so non-ASCII text still compares
        ' case-sensitively, unlike SQL Server's default case-insensitive collation.
        If IsTextType(typeName) Then def &= " COLLATE NOCASE"
        If rest.Count > 0 Then def &= " " & String.Join(" ", rest.Select(Function(t) t.Text))
        Return def
    End Function

    ''' <summary>CREATE TABLE name ( column, … ) [ON [PRIMARY]] → SQLite's CREATE TABLE.</summary>
    Function CreateTable(toks As List(Of Tok)) As String
        Dim c = Common(toks)
        Dim open = c.FindIndex(Function(t) t.Kind = TK.Sym AndAlso t.Text = "(")
        If open < 0 Then Return Join(c)
        Dim depth = 0
        Dim close = -1
        For k = open To c.Count - 1
            If c(k).Text = "(" AndAlso c(k).Kind = TK.Sym Then depth += 1
            If c(k).Text = ")" AndAlso c(k).Kind = TK.Sym Then
                depth -= 1
                If depth = 0 Then
                    close = k
                    Exit For
                End If
            End If
        Next
        If close < 0 Then close = c.Count
        Dim body = c.GetRange(open + 1, close - open - 1)
        Dim defs = SplitCommas(body).Select(Function(x) ColumnDef(x))
        Return Join(c.GetRange(0, open)) & " (" & String.Join(", ", defs) & ")"
    End Function

    ''' <summary>ALTER TABLE t ADD a …, b … → one ALTER TABLE t ADD COLUMN … per column.</summary>
    Function AlterAdd(toks As List(Of Tok)) As List(Of String)
        Dim c = Common(toks)
        Dim addAt = c.FindIndex(Function(t) t.IsWord("ADD"))
        Dim head = Join(c.GetRange(0, addAt))
        Dim items = SplitCommas(c.GetRange(addAt + 1, c.Count - addAt - 1))
        Return items.Select(Function(x) head & " ADD COLUMN " & ColumnDef(x)).ToList()
    End Function

    ''' <summary>
    ''' CREATE VIEW: a column made with || (SQL Server's + between strings) gets COLLATE NOCASE, so that = on it
    ''' compares case-insensitively as SQL Server's default collation does (table columns get it in ColumnDef).
    ''' </summary>
    Function CreateView(toks As List(Of Tok)) As String
        Dim c = Common(toks)
        Dim sel = c.FindIndex(Function(t) t.IsWord("SELECT"))
        If sel < 0 Then Return Join(c)
        Dim depth = 0
        Dim fin = c.Count
        For k = sel + 1 To c.Count - 1
            If c(k).Kind = TK.Sym AndAlso c(k).Text = "(" Then depth += 1
            If c(k).Kind = TK.Sym AndAlso c(k).Text = ")" Then depth -= 1
            If depth = 0 AndAlso c(k).IsWord("FROM") Then
                fin = k
                Exit For
            End If
        Next
        Dim items As New List(Of String)
        For Each item In SplitCommas(c.GetRange(sel + 1, fin - sel - 1))
            Dim asAt = item.FindLastIndex(Function(t) t.IsWord("AS"))
            If asAt > 0 AndAlso item.Any(Function(t) t.Text = "||") Then
                items.Add("(" & Join(item.Take(asAt)) & ") COLLATE NOCASE " & Join(item.Skip(asAt)))
            Else
                items.Add(Join(item))
            End If
        Next
        Return Join(c.Take(sel + 1)) & " " & String.Join(", ", items) & " " & Join(c.Skip(fin))
    End Function

    ''' <summary>
    ''' The columns of a view that are plain references table.column: view column name (lower case) → (table, column).
    ''' </summary>
    Function ViewColumns(viewSql As String) As Dictionary(Of String, String())
        Dim res As New Dictionary(Of String, String())(StringComparer.OrdinalIgnoreCase)
        Dim w = Words(Lex(viewSql))
        Dim sel = w.FindIndex(Function(t) t.IsWord("SELECT"))
        If sel < 0 Then Return res
        Dim depth = 0
        Dim fin = w.Count
        For k = sel + 1 To w.Count - 1
            If w(k).Text = "(" Then depth += 1
            If w(k).Text = ")" Then depth -= 1
            If depth = 0 AndAlso w(k).IsWord("FROM") Then
                fin = k
                Exit For
            End If
        Next
        For Each item In SplitCommas(w.GetRange(sel + 1, fin - sel - 1))
            Dim x = Words(item)
            Dim aliasName As String = Nothing
            If x.Count >= 2 AndAlso x(x.Count - 2).IsWord("AS") Then
                aliasName = x(x.Count - 1).Name
                x = x.GetRange(0, x.Count - 2)
            End If
            If x.Count = 3 AndAlso x(0).IsIdent AndAlso x(1).Text = "." AndAlso x(2).IsIdent Then
                res(If(aliasName, x(2).Name)) = {x(0).Name, x(2).Name}
            ElseIf x.Count = 1 AndAlso x(0).IsIdent Then
                res(If(aliasName, x(0).Name)) = {Nothing, x(0).Name}
            End If
        Next
        Return res
    End Function

    ''' <summary>
    ''' UPDATE view SET c = … WHERE … → UPDATE base SET basecol = … WHERE ID IN (SELECT idcol FROM view WHERE …),
    ''' where base is the one table the set columns come from (as SQL Server does for a join view).
    ''' Returns Nothing when the view cannot be updated that way.
    ''' </summary>
    Function ViewUpdate(toks As List(Of Tok), viewName As String, viewSql As String) As String
        Dim c = Common(toks)
        Dim cols = ViewColumns(viewSql)
        Dim iSet = c.FindIndex(Function(t) t.IsWord("SET"))
        If iSet < 0 Then Return Nothing
        Dim iWhere = -1
        Dim depth = 0
        For k = iSet + 1 To c.Count - 1
            If c(k).Text = "(" AndAlso c(k).Kind = TK.Sym Then depth += 1
            If c(k).Text = ")" AndAlso c(k).Kind = TK.Sym Then depth -= 1
            If depth = 0 AndAlso c(k).IsWord("WHERE") Then
                iWhere = k
                Exit For
            End If
        Next
        Dim setToks = c.GetRange(iSet + 1, If(iWhere < 0, c.Count, iWhere) - iSet - 1)
        Dim whereText = If(iWhere < 0, "", " WHERE " & Join(c.GetRange(iWhere + 1, c.Count - iWhere - 1)))
        Dim baseTable As String = Nothing
        Dim parts As New List(Of String)
        For Each assign In SplitCommas(setToks)
            Dim a = Words(assign)
            If a.Count < 3 OrElse Not a(0).IsIdent OrElse a(1).Text <> "=" Then Return Nothing
            Dim m As String() = Nothing
            If Not cols.TryGetValue(a(0).Name, m) OrElse m(0) Is Nothing Then Return Nothing
            If baseTable Is Nothing Then baseTable = m(0)
            If Not String.Equals(baseTable, m(0), StringComparison.OrdinalIgnoreCase) Then Return Nothing
            Dim eq = assign.FindIndex(Function(t) t.Kind = TK.Sym AndAlso t.Text = "=")
            parts.Add("[" & m(1) & "] = " & Join(assign.Skip(eq + 1)))
        Next
        ' The rewrite needs the view to expose an id column of the base table, and without one it
        ' yields Nothing. SQL Server can update a view over one base table without such a column.
        Dim keyCol = cols.FirstOrDefault(Function(kv) kv.Value(0) IsNot Nothing AndAlso
                                             String.Equals(kv.Value(0), baseTable, StringComparison.OrdinalIgnoreCase) AndAlso
                                             String.Equals(kv.Value(1), "id", StringComparison.OrdinalIgnoreCase)).Key
        If baseTable Is Nothing OrElse keyCol Is Nothing Then Return Nothing
        Return "UPDATE [" & baseTable & "] SET " & String.Join(", ", parts) &
               " WHERE ID IN (SELECT [" & keyCol & "] FROM [" & viewName & "]" & whereText & ")"
    End Function
End Module
