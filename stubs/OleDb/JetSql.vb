' Stand-in for the Jet OLE DB provider (Microsoft.Jet.OLEDB.4.0), which can't be had here: this part turns the Jet SQL
' that the programs send into SQLite SQL. Dates are kept as sortable text, yyyy-MM-dd HH:mm:ss.
Option Strict On
Option Explicit On

Imports System.Collections.Generic
Imports System.Globalization
Imports System.Text

Namespace Global.System.Data.OleDb

    Friend Class JetSql
        Private Enum K
            Space
            Str         ' 'text'
            Quoted      ' "text", a string in Jet
            Bracket     ' [name]
            DateLit     ' #date#
            Word
            Num
            Param       ' @name or ?
            Op
        End Enum

        Private Class Tok
            Public Kind As K
            Public Text As String
            Public Sub New(ByVal kind As K, ByVal text As String)
                Me.Kind = kind
                Me.Text = text
            End Sub
        End Class

        Private ReadOnly toks As New List(Of Tok)
        Private ReadOnly colOf As New Dictionary(Of Integer, String)
        Private table As String
        Private isDate As Func(Of String, String, Boolean)

        ''' <summary>The SQLite text; Nothing when the statement has nothing to run.</summary>
        Public Sql As String
        ''' <summary>One entry per placeholder, in order: True when it feeds a Date/Time column.</summary>
        Public ReadOnly DateParams As New List(Of Boolean)

        Public Shared Function Translate(ByVal jet As String, ByVal isDateColumn As Func(Of String, String, Boolean)) As JetSql
            Dim j As New JetSql
            j.isDate = isDateColumn
            j.Tokenize(jet)
            j.Build()
            Return j
        End Function

        Friend Shared Function SqlString(ByVal s As String) As String
            Return "'" & s.Replace("'", "''") & "'"
        End Function

        Friend Shared Function IsoDate(ByVal d As Date) As String
            Return d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        End Function

        ''' <summary>A date written as text in the current culture (Now.ToString), as Jet reads it into a Date/Time column.</summary>
        Friend Shared Function CultureDate(ByVal s As String) As String
            Dim d As Date
            If Date.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, d) Then Return IsoDate(d)
            Return JetDate(s)
        End Function

        ''' <summary>
        ''' The text between #...#: y/M/d when the first part has 3 or more digits, otherwise M/d/y (d/M/y when the month
        ''' can't be one), a 1- or 2-digit year read as 2000-2029 or 1930-1999, an optional time.
        ''' </summary>
        Friend Shared Function JetDate(ByVal s As String) As String
            Dim t As String = s.Trim()
            Dim datePart As String = t, timePart As String = ""
            Dim sp As Integer = t.IndexOf(" "c)
            If sp > 0 Then
                datePart = t.Substring(0, sp)
                timePart = t.Substring(sp + 1).Trim()
            End If
            If datePart.Contains(":") Then
                timePart = t
                datePart = ""
            End If
            Dim d As Date = New Date(1899, 12, 30)
            If datePart <> "" Then
                Dim p() As String = datePart.Split("/"c, "-"c, "."c)
                Dim a, b, c As Integer
                If p.Length = 3 AndAlso Integer.TryParse(p(0), a) AndAlso Integer.TryParse(p(1), b) AndAlso Integer.TryParse(p(2), c) Then
                    Try
                        If p(0).Length >= 3 Then
                            d = New Date(a, b, c)
                        Else
                            If a > 12 AndAlso b <= 12 Then
                                Dim x As Integer = a : a = b : b = x
                            End If
                            If p(2).Length <= 2 Then c += If(c < 30, 2000, 1900)
                            d = New Date(c, a, b)
                        End If
                    Catch ex As ArgumentOutOfRangeException
                        Throw New InvalidOperationException("Syntax error in date in query expression '#" & s & "#'.")
                    End Try
                ElseIf Not Date.TryParse(datePart, CultureInfo.InvariantCulture, DateTimeStyles.None, d) _
                        AndAlso Not Date.TryParse(datePart, CultureInfo.CurrentCulture, DateTimeStyles.None, d) Then
                    Throw New InvalidOperationException("Syntax error in date in query expression '#" & s & "#'.")
                End If
            End If
            If timePart <> "" Then
                Dim tm As Date
                If Not Date.TryParse(timePart, CultureInfo.InvariantCulture, DateTimeStyles.NoCurrentDateDefault, tm) _
                        AndAlso Not Date.TryParse(timePart, CultureInfo.CurrentCulture, DateTimeStyles.NoCurrentDateDefault, tm) Then
                    Throw New InvalidOperationException("Syntax error in date in query expression '#" & s & "#'.")
                End If
                d = d.Date.Add(tm.TimeOfDay)
            End If
            Return IsoDate(d)
        End Function

        Private Shared Function IsWordChar(ByVal c As Char) As Boolean
            Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse (AscW(c) > 127 AndAlso Not Char.IsWhiteSpace(c) AndAlso Not Char.IsPunctuation(c))
        End Function

        Private Sub Tokenize(ByVal s As String)
            Dim i As Integer = 0, n As Integer = s.Length
            While i < n
                Dim c As Char = s(i)
                Dim j As Integer = i + 1
                Dim kind As K
                If Char.IsWhiteSpace(c) Then
                    kind = K.Space
                    While j < n AndAlso Char.IsWhiteSpace(s(j))
                        j += 1
                    End While
                ElseIf c = "'"c OrElse c = """"c Then
                    kind = If(c = "'"c, K.Str, K.Quoted)
                    Do
                        If j >= n Then Throw New InvalidOperationException("Syntax error in string in query expression '" & s.Substring(i) & "'.")
                        If s(j) <> c Then
                            j += 1
                        ElseIf j + 1 < n AndAlso s(j + 1) = c Then
                            j += 2
                        Else
                            j += 1
                            Exit Do
                        End If
                    Loop
                ElseIf c = "["c OrElse c = "#"c Then
                    kind = If(c = "["c, K.Bracket, K.DateLit)
                    j = s.IndexOf(If(c = "["c, "]"c, "#"c), i + 1)
                    If j < 0 Then Throw New InvalidOperationException("Syntax error in query expression '" & s.Substring(i) & "'.")
                    j += 1
                ElseIf c = "?"c OrElse c = "@"c Then
                    kind = K.Param
                    While c = "@"c AndAlso j < n AndAlso IsWordChar(s(j))
                        j += 1
                    End While
                ElseIf Char.IsDigit(c) Then
                    kind = K.Num
                    While j < n AndAlso (Char.IsDigit(s(j)) OrElse s(j) = "."c OrElse
                            ((s(j) = "E"c OrElse s(j) = "e"c) AndAlso j + 1 < n AndAlso (Char.IsDigit(s(j + 1)) OrElse s(j + 1) = "-"c OrElse s(j + 1) = "+"c)) OrElse
                            ((s(j) = "-"c OrElse s(j) = "+"c) AndAlso (s(j - 1) = "E"c OrElse s(j - 1) = "e"c)))
                        j += 1
                    End While
                ElseIf IsWordChar(c) Then
                    kind = K.Word
                    While j < n AndAlso IsWordChar(s(j))
                        j += 1
                    End While
                Else
                    kind = K.Op
                    If j < n AndAlso ((c = "<"c AndAlso (s(j) = "="c OrElse s(j) = ">"c)) OrElse (c = ">"c AndAlso s(j) = "="c)) Then j += 1
                End If
                toks.Add(New Tok(kind, s.Substring(i, j - i)))
                i = j
            End While
        End Sub

        ''' <summary>The next token at or after i that is not a space, or toks.Count.</summary>
        Private Function Nx(ByVal i As Integer) As Integer
            While i < toks.Count AndAlso toks(i).Kind = K.Space
                i += 1
            End While
            Return i
        End Function

        Private Function Is_(ByVal i As Integer, ByVal text As String) As Boolean
            Return i < toks.Count AndAlso (toks(i).Kind = K.Word OrElse toks(i).Kind = K.Op) AndAlso
                String.Equals(toks(i).Text, text, StringComparison.OrdinalIgnoreCase)
        End Function

        ''' <summary>The index of the ")" that closes the "(" at i.</summary>
        Private Function Close(ByVal i As Integer) As Integer
            Dim depth As Integer = 0
            For j As Integer = i To toks.Count - 1
                If Is_(j, "(") Then depth += 1
                If Is_(j, ")") Then
                    depth -= 1
                    If depth = 0 Then Return j
                End If
            Next
            Throw New InvalidOperationException("Syntax error: missing ) in query expression.")
        End Function

        ''' <summary>The parts between the commas of the list in the parentheses at i, as (start, end) pairs.</summary>
        Private Function Items(ByVal open As Integer) As List(Of Integer())
            Dim r As New List(Of Integer())
            Dim last As Integer = Close(open), start As Integer = open + 1, j As Integer = open + 1
            While j < last
                If Is_(j, "(") Then
                    j = Close(j)
                ElseIf Is_(j, ",") Then
                    r.Add(New Integer() {start, j})
                    start = j + 1
                End If
                j += 1
            End While
            r.Add(New Integer() {start, last})
            Return r
        End Function

        Private Function Name(ByVal i As Integer) As String
            Dim t As String = toks(i).Text
            Return If(toks(i).Kind = K.Bracket, t.Substring(1, t.Length - 2), t)
        End Function

        Private Sub Build()
            ' One statement, as Jet runs: a trailing ; is dropped, anything after it is an error.
            For i As Integer = 0 To toks.Count - 1
                If Is_(i, ";") Then
                    If Nx(i + 1) < toks.Count Then Throw New InvalidOperationException("Characters found after end of SQL statement.")
                    toks.RemoveRange(i, toks.Count - i)
                    Exit For
                End If
            Next
            Dim first As Integer = Nx(0)
            If Is_(first, "ALTER") AndAlso Is_(Nx(first + 1), "DATABASE") Then
                AlterDatabase(Nx(first + 1))
                Return
            End If
            NameColumns()
            If Is_(first, "CREATE") AndAlso Is_(Nx(first + 1), "TABLE") Then
                Dim open As Integer = Nx(Nx(Nx(first + 1) + 1) + 1)
                Dim defs As List(Of Integer()) = Items(open)
                For k As Integer = defs.Count - 1 To 0 Step -1
                    ColumnDef(defs(k)(0), defs(k)(1))
                Next
            ElseIf Is_(first, "ALTER") AndAlso Is_(Nx(first + 1), "TABLE") Then
                Dim add As Integer = Nx(Nx(Nx(first + 1) + 1) + 1)
                If Is_(add, "ADD") Then
                    If Is_(Nx(add + 1), "COLUMN") Then add = Nx(add + 1)
                    ColumnDef(add + 1, toks.Count)
                End If
            ElseIf Is_(first, "INSERT") Then
                Targets(first)
            ElseIf Is_(first, "UPDATE") Then
                Targets(first)
            End If
            Sql = Emit(0, toks.Count)
        End Sub

        ''' <summary>
        ''' A select item written table.column is named as Jet names it: column, or table.column where two items share the
        ''' name. SQLite would call it column:1 when its table sits in a parenthesised join on the right of a RIGHT JOIN.
        ''' </summary>
        Private Sub NameColumns()
            For i As Integer = toks.Count - 1 To 0 Step -1
                If Not Is_(i, "SELECT") Then Continue For
                Dim j As Integer = Nx(i + 1)
                If Is_(j, "DISTINCT") OrElse Is_(j, "DISTINCTROW") OrElse Is_(j, "ALL") Then j = Nx(j + 1)
                If Is_(j, "TOP") Then j = Nx(Nx(j + 1) + 1)
                Dim start As Integer = j
                Dim cols As New List(Of Integer())
                Do
                    If j >= toks.Count OrElse Is_(j, ",") OrElse Is_(j, "FROM") OrElse Is_(j, ")") Then
                        Dim a As Integer = Nx(start), c As Integer = Nx(Nx(a + 1) + 1)
                        If c < j AndAlso Nx(c + 1) >= j AndAlso Is_(Nx(a + 1), ".") AndAlso
                                (toks(a).Kind = K.Word OrElse toks(a).Kind = K.Bracket) AndAlso (toks(c).Kind = K.Word OrElse toks(c).Kind = K.Bracket) Then
                            cols.Add(New Integer() {a, c})
                        End If
                        If Not Is_(j, ",") Then Exit Do
                        start = j + 1
                    ElseIf Is_(j, "(") Then
                        j = Close(j)
                    End If
                    j += 1
                Loop
                Dim names As List(Of String) = cols.ConvertAll(Function(x) Name(x(1)).ToUpperInvariant())
                For n As Integer = cols.Count - 1 To 0 Step -1
                    Dim tc As Integer() = cols(n)
                    Dim same As Boolean = names.IndexOf(names(n)) <> names.LastIndexOf(names(n))
                    toks.Insert(tc(1) + 1, New Tok(K.Word, " AS [" & If(same, Name(tc(0)) & ".", "") & Name(tc(1)) & "]"))
                Next
            Next
        End Sub

        ''' <summary>
        ''' ALTER DATABASE PASSWORD new old. The data file holds no password, so only "old" = NULL matches it; a stand-in
        ''' over SQLite can't protect the file with a new one.
        ''' </summary>
        Private Sub AlterDatabase(ByVal db As Integer)
            Dim pw As Integer = Nx(db + 1), newPw As Integer = Nx(pw + 1), oldPw As Integer = Nx(newPw + 1)
            Dim ok As Boolean = Is_(pw, "PASSWORD") AndAlso Nx(oldPw + 1) = toks.Count
            For Each i As Integer In New Integer() {newPw, oldPw}
                ok = ok AndAlso i < toks.Count AndAlso (toks(i).Kind = K.Word OrElse toks(i).Kind = K.Bracket)
            Next
            If Not ok Then Throw New InvalidOperationException("Syntax error in ALTER DATABASE statement.")
            ' In this stub, ALTER DATABASE PASSWORD works only when both the old and the new
            ' password are NULL, and a non-NULL new password throws NotSupportedException. Jet
            ' itself sets, changes or clears a database password with this statement.
            If Not Is_(oldPw, "NULL") Then Throw New InvalidOperationException("Not a valid password.")
            If Not Is_(newPw, "NULL") Then Throw New NotSupportedException("This data file can't be given a password.")
            Sql = Nothing
        End Sub

        ''' <summary>A column in Access DDL: AUTOINCREMENT/COUNTER(seed,step) becomes an SQLite AUTOINCREMENT key, text compares without case.</summary>
        Private Sub ColumnDef(ByVal a As Integer, ByVal b As Integer)
            Dim typ As Integer = Nx(Nx(a) + 1)
            If typ >= b OrElse toks(typ).Kind <> K.Word Then Return
            Dim u As String = toks(typ).Text.ToUpperInvariant()
            Dim last As Integer = typ
            If Is_(Nx(typ + 1), "(") Then last = Close(Nx(typ + 1))
            If u = "AUTOINCREMENT" OrElse u = "COUNTER" Then
                For j As Integer = typ + 1 To last
                    toks(j) = New Tok(K.Space, "")
                Next
                toks(typ).Text = "INTEGER"
                For j As Integer = last + 1 To b - 1
                    If Is_(j, "KEY") Then toks(j).Text &= " AUTOINCREMENT"
                Next
            ElseIf Array.IndexOf(New String() {"TEXT", "CHAR", "VARCHAR", "MEMO", "LONGTEXT", "STRING"}, u) >= 0 Then
                toks.Insert(last + 1, New Tok(K.Word, " COLLATE NOCASE"))
            End If
        End Sub

        ''' <summary>For INSERT (cols) VALUES (...) and UPDATE ... SET col = v: which column each lone value feeds.</summary>
        Private Sub Targets(ByVal first As Integer)
            If Is_(first, "INSERT") Then
                Dim t As Integer = Nx(Nx(first + 1) + 1)
                Dim open As Integer = Nx(t + 1)
                If t >= toks.Count OrElse Not Is_(open, "(") Then Return
                table = Name(t)
                Dim cols As List(Of Integer()) = Items(open)
                Dim values As Integer = Nx(Close(open) + 1)
                If Not Is_(values, "VALUES") OrElse Not Is_(Nx(values + 1), "(") Then Return
                Dim vals As List(Of Integer()) = Items(Nx(values + 1))
                For k As Integer = 0 To Math.Min(cols.Count, vals.Count) - 1
                    Dim v As Integer = Nx(vals(k)(0))
                    If Nx(v + 1) = vals(k)(1) Then colOf(v) = Name(Nx(cols(k)(0)))
                Next
            Else
                Dim t As Integer = Nx(first + 1)
                If t >= toks.Count Then Return
                table = Name(t)
                Dim p As Integer = Nx(t + 1)
                If Not Is_(p, "SET") Then Return
                Do
                    Dim col As Integer = Nx(p + 1), eq As Integer = Nx(col + 1), v As Integer = Nx(eq + 1), after As Integer = Nx(v + 1)
                    If v >= toks.Count OrElse Not Is_(eq, "=") Then Return
                    If after = toks.Count OrElse Is_(after, ",") OrElse Is_(after, "WHERE") Then colOf(v) = Name(col)
                    p = after
                    While p < toks.Count AndAlso Not Is_(p, ",") AndAlso Not Is_(p, "WHERE")
                        p = If(Is_(p, "("), Close(p) + 1, p + 1)
                    End While
                    If Not Is_(p, ",") Then Return
                Loop
            End If
        End Sub

        Private Function FeedsDate(ByVal i As Integer) As Boolean
            Return colOf.ContainsKey(i) AndAlso isDate IsNot Nothing AndAlso isDate(table, colOf(i))
        End Function

        Private Function Emit(ByVal a As Integer, ByVal b As Integer) As String
            Dim sb As New StringBuilder
            Dim depth As Integer = 0
            Dim limits As New Stack(Of KeyValuePair(Of Integer, String))
            Dim i As Integer = a
            While i < b
                Dim t As Tok = toks(i)
                Dim s As String = t.Text
                Select Case t.Kind
                    Case K.DateLit
                        s = SqlString(JetDate(s.Substring(1, s.Length - 2)))
                    Case K.Quoted
                        s = SqlString(s.Substring(1, s.Length - 2).Replace("""""", """"))
                    Case K.Str
                        If FeedsDate(i) Then s = SqlString(CultureDate(s.Substring(1, s.Length - 2).Replace("''", "'")))
                    Case K.Param
                        s = "?"
                        DateParams.Add(FeedsDate(i))
                    Case K.Bracket
                        s = s.Replace(".", "].[")
                    Case K.Word
                        Dim u As String = s.ToUpperInvariant()
                        If u = "SELECT" Then
                            ' Jet's TOP n becomes a LIMIT at the end of this SELECT.
                            Dim j As Integer = Nx(i + 1)
                            If Is_(j, "DISTINCTROW") Then toks(j).Text = "DISTINCT"
                            If Is_(j, "DISTINCT") OrElse Is_(j, "ALL") Then j = Nx(j + 1)
                            ' In this stub, TOP n becomes LIMIT n, which stops at exactly n rows.
                            ' Jet's TOP also returns rows tied with the last one on the ORDER BY
                            ' columns. TOP n PERCENT is not turned into a row count here: only the
                            ' number is removed, and PERCENT stays in the text.
                            If Is_(j, "TOP") AndAlso Nx(j + 1) < b AndAlso toks(Nx(j + 1)).Kind = K.Num Then
                                limits.Push(New KeyValuePair(Of Integer, String)(depth, toks(Nx(j + 1)).Text))
                                For x As Integer = j To Nx(j + 1)
                                    toks(x) = New Tok(K.Space, If(x = j, " ", ""))
                                Next
                            End If
                        ElseIf u = "FORMAT" AndAlso Is_(Nx(i + 1), "(") Then
                            ' Format(date, "yyyy-MM") becomes strftime('%Y-%m', date).
                            Dim open As Integer = Nx(i + 1)
                            Dim args As List(Of Integer()) = Items(open)
                            Dim f As Integer = Nx(args(args.Count - 1)(0))
                            ' In this stub, only Format(value, 'literal') with date letters is
                            ' translated, and any other argument count or a non-literal format
                            ' throws NotSupportedException. Jet's Format also formats numbers and
                            ' takes computed format arguments.
                            If args.Count <> 2 OrElse (toks(f).Kind <> K.Str AndAlso toks(f).Kind <> K.Quoted) Then
                                Throw New NotSupportedException("Format is only known here with a date and a literal date format.")
                            End If
                            s = "strftime(" & SqlString(DateFormat(toks(f).Text.Substring(1, toks(f).Text.Length - 2))) & "," &
                                Emit(args(0)(0), args(0)(1)) & ")"
                            i = Close(open)
                        ElseIf i + 4 < b AndAlso Is_(i + 1, ".") AndAlso toks(i + 2).Kind = K.Word AndAlso Is_(i + 3, ".") AndAlso
                                (toks(i + 4).Kind = K.Word OrElse toks(i + 4).Kind = K.Bracket) Then
                            ' query.table.column: the saved query's column named "table.column".
                            s = s & ".[" & toks(i + 2).Text & "." & Name(i + 4) & "]"
                            i += 4
                        End If
                    Case K.Op
                        ' "-" + "-5" is minus minus five in Jet, a comment in SQLite.
                        If sb.Length > 0 AndAlso ((s = "-" AndAlso sb(sb.Length - 1) = "-"c) OrElse (s = "*" AndAlso sb(sb.Length - 1) = "/"c)) Then sb.Append(" ")
                        If s = "(" Then depth += 1
                        If s = ")" Then
                            If limits.Count > 0 AndAlso limits.Peek().Key = depth Then sb.Append(" LIMIT " & limits.Pop().Value)
                            depth -= 1
                        End If
                End Select
                sb.Append(s)
                i += 1
            End While
            While limits.Count > 0
                sb.Append(" LIMIT " & limits.Pop().Value)
            End While
            Return sb.ToString()
        End Function

        ''' <summary>Jet's date format letters (yyyy, mm, dd, hh, nn, ss; mm after hh is minutes) as strftime's.</summary>
        Private Shared Function DateFormat(ByVal f As String) As String
            Dim sb As New StringBuilder
            Dim i As Integer = 0
            Dim afterHour As Boolean = False
            While i < f.Length
                Dim c As Char = Char.ToLowerInvariant(f(i))
                Dim run As Integer = 1
                While i + run < f.Length AndAlso Char.ToLowerInvariant(f(i + run)) = c
                    run += 1
                End While
                ' In this stub, the length of a run of letters is ignored, unlike Jet's Format.
                ' Here yy gives a four-digit year, mmm gives the month number rather than its
                ' abbreviated name, and d gives a zero-padded day where Jet gives no leading zero.
                ' Letters not listed, such as w or q, are copied unchanged.
                Select Case c
                    Case "y"c : sb.Append("%Y") : afterHour = False
                    Case "m"c : sb.Append(If(afterHour, "%M", "%m")) : afterHour = False
                    Case "d"c : sb.Append("%d") : afterHour = False
                    Case "h"c : sb.Append("%H") : afterHour = True
                    Case "n"c : sb.Append("%M")
                    Case "s"c : sb.Append("%S")
                    Case Else : sb.Append(f, i, run)
                End Select
                i += run
            End While
            Return sb.ToString()
        End Function
    End Class
End Namespace
