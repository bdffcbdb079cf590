' Part of the stand-in for the Jet 4.0 OLE DB provider (System.Data.OleDb): the Jet connection
' string and the Jet SQL dialect, translated for SQLite (Mono.Data.Sqlite). Only the Jet forms
' the program sends are handled:
'  - #MM/dd/yyyy[ hh:mm:ss]# date literals -> 'yyyy-MM-dd HH:mm:ss' (the stored date form);
'  - "text" string literals -> 'text'; in LIKE 'patterns' * and ? -> % and _;
'  - SELECT TOP n ... -> SELECT ... LIMIT n;
'  - CINT/CLNG(x) -> CAST(x AS INTEGER), CDBL/CSNG(x) -> CAST(x AS REAL), UCASE/LCASE -> UPPER/LOWER,
'    DATE() -> today at midnight, First(x) -> the aggregate FIRST registered below;
'  - the bare column name Default -> [Default];
'  - parameter markers ? and @name (the name may hold dots, e.g. @Operazioni.RN) -> @p0, @p1, ...
'    bound by position;
'  - a result column name that repeats in the SELECT list (Titoli.RN, Operazioni.RN) is named
'    "Table.Column", as Jet names it.
' Text comparison is case-insensitive through COLLATE NOCASE in the schema (src/Schema/*.sql).
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class JetSql

        Private Shared funzioniRegistrate As Boolean

        ' The file path of "Data Source=" in a Jet connection string; the other keys are ignored.
        Friend Shared Function DataSource(ByVal connectionString As String) As String
            For Each parte As String In connectionString.Split(";"c)
                Dim i As Integer = parte.IndexOf("="c)
                If i > 0 AndAlso String.Equals(parte.Substring(0, i).Trim(), "Data Source", StringComparison.OrdinalIgnoreCase) Then
                    Return PercorsoFile(parte.Substring(i + 1).Trim().Trim(""""c))
                End If
            Next
            Throw New InvalidOperationException("Data Source mancante: " & connectionString)
        End Function

        ' SQLite opens files natively, outside MONO_IOMAP: backslashes become the system separator
        ' and a file name that differs only in case is taken as it is on disk.
        Friend Shared Function PercorsoFile(ByVal percorso As String) As String
            If IO.Path.DirectorySeparatorChar = "/"c Then percorso = percorso.Replace("\"c, "/"c)
            Dim cartella As String = IO.Path.GetDirectoryName(percorso)
            If cartella = "" Then cartella = "."
            If Not IO.Directory.Exists(cartella) Then Return percorso
            Dim nome As String = IO.Path.GetFileName(percorso)
            Dim trovato As String = Nothing
            For Each f As String In IO.Directory.GetFiles(cartella)
                If IO.Path.GetFileName(f) = nome Then Return percorso
                If trovato Is Nothing AndAlso String.Equals(IO.Path.GetFileName(f), nome, StringComparison.OrdinalIgnoreCase) Then trovato = IO.Path.GetFileName(f)
            Next
            If trovato Is Nothing Then Return percorso
            Return IO.Path.Combine(IO.Path.GetDirectoryName(percorso), trovato)
        End Function

        ' Jet's First() aggregate, registered once for every connection opened afterwards.
        Friend Shared Sub RegistraFunzioni()
            If funzioniRegistrate Then Exit Sub
            SqliteFunction.RegisterFunction(GetType(FunzioneFirst))
            funzioniRegistrate = True
        End Sub

        ' The SQLite text of a Jet statement; nParametri receives the number of parameter markers.
        Friend Shared Function Traduci(ByVal sql As String, ByRef nParametri As Integer) As String
            Dim o As New StringBuilder(sql.Length + 32)
            ' For each open parenthesis, the text to write before its closing one.
            Dim chiusure As New Stack(Of String)
            Dim limite As String = Nothing
            ' The last word written (upper case), "" after any other symbol.
            Dim ultimaParola As String = ""
            Dim n As Integer = sql.Length
            Dim i As Integer = 0
            Dim j As Integer
            nParametri = 0
            While i < n
                Dim ch As Char = sql(i)
                If ch = "'"c OrElse ch = """"c Then
                    j = FineStringa(sql, i)
                    Dim testo As String = sql.Substring(i + 1, j - i - 1).Replace(New String(ch, 2), ch)
                    If ultimaParola = "LIKE" Then testo = testo.Replace("*"c, "%"c).Replace("?"c, "_"c)
                    o.Append("'"c).Append(testo.Replace("'", "''")).Append("'"c)
                    i = j + 1
                    ultimaParola = ""
                ElseIf ch = "#"c Then
                    j = sql.IndexOf("#"c, i + 1)
                    If j < 0 Then Throw New InvalidOperationException("Data non chiusa da # in: " & sql)
                    o.Append("'"c).Append(DataJet(sql.Substring(i + 1, j - i - 1))).Append("'"c)
                    i = j + 1
                    ultimaParola = ""
                ElseIf ch = "["c Then
                    j = sql.IndexOf("]"c, i + 1)
                    If j < 0 Then j = n - 1
                    o.Append(sql, i, j - i + 1)
                    i = j + 1
                    ultimaParola = ""
                ElseIf ch = "?"c OrElse (ch = "@"c AndAlso i + 1 < n AndAlso (Char.IsLetter(sql(i + 1)) OrElse sql(i + 1) = "_"c)) Then
                    j = i + 1
                    If ch = "@"c Then
                        While j < n AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c OrElse sql(j) = "."c)
                            j += 1
                        End While
                    End If
                    o.Append("@p").Append(nParametri)
                    nParametri += 1
                    i = j
                    ultimaParola = ""
                ElseIf ch = "("c Then
                    chiusure.Push("")
                    o.Append(ch)
                    i += 1
                    ultimaParola = ""
                ElseIf ch = ")"c Then
                    If chiusure.Count > 0 Then o.Append(chiusure.Pop())
                    o.Append(ch)
                    i += 1
                    ultimaParola = ""
                ElseIf Char.IsLetter(ch) OrElse ch = "_"c Then
                    j = i
                    While j < n AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c)
                        j += 1
                    End While
                    Dim parola As String = sql.Substring(i, j - i)
                    Dim p As String = parola.ToUpperInvariant()
                    Dim dopoPunto As Boolean = o.Length > 0 AndAlso o(o.Length - 1) = "."c
                    Dim k As Integer = Salta(sql, j)
                    If Not dopoPunto AndAlso k < n AndAlso sql(k) = "("c AndAlso (p = "CINT" OrElse p = "CLNG" OrElse p = "CDBL" OrElse p = "CSNG") Then
                        o.Append("CAST(")
                        chiusure.Push(If(p = "CINT" OrElse p = "CLNG", " AS INTEGER", " AS REAL"))
                        i = k + 1
                    ElseIf Not dopoPunto AndAlso k < n AndAlso sql(k) = "("c AndAlso p = "DATE" AndAlso Salta(sql, k + 1) < n AndAlso sql(Salta(sql, k + 1)) = ")"c Then
                        o.Append("strftime('%Y-%m-%d 00:00:00','now','localtime')")
                        i = Salta(sql, k + 1) + 1
                    ElseIf p = "TOP" AndAlso (ultimaParola = "SELECT" OrElse ultimaParola = "DISTINCT") AndAlso k < n AndAlso Char.IsDigit(sql(k)) Then
                        j = k
                        While j < n AndAlso Char.IsDigit(sql(j))
                            j += 1
                        End While
                        limite = sql.Substring(k, j - k)
                        i = j
                    Else
                        If Not dopoPunto AndAlso k < n AndAlso sql(k) = "("c AndAlso p = "UCASE" Then
                            o.Append("UPPER")
                        ElseIf Not dopoPunto AndAlso k < n AndAlso sql(k) = "("c AndAlso p = "LCASE" Then
                            o.Append("LOWER")
                        ElseIf Not dopoPunto AndAlso p = "DEFAULT" Then
                            o.Append("[Default]")
                        Else
                            o.Append(parola)
                        End If
                        i = j
                    End If
                    ultimaParola = p
                Else
                    o.Append(ch)
                    i += 1
                    If Not Char.IsWhiteSpace(ch) Then ultimaParola = ""
                End If
            End While
            Dim risultato As String = o.ToString()
            If limite IsNot Nothing Then risultato = risultato.TrimEnd(" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf, ";"c) & " LIMIT " & limite
            Return NomiColonneJet(risultato)
        End Function

        ' Index of the quote that closes the literal opened at i (a doubled quote is part of it).
        Private Shared Function FineStringa(ByVal sql As String, ByVal i As Integer) As Integer
            Dim q As Char = sql(i)
            Dim j As Integer = i + 1
            While j < sql.Length
                If sql(j) = q Then
                    If j + 1 < sql.Length AndAlso sql(j + 1) = q Then
                        j += 2
                        Continue While
                    End If
                    Return j
                End If
                j += 1
            End While
            Throw New InvalidOperationException("Stringa non chiusa in: " & sql)
        End Function

        ' First non-blank position from i.
        Private Shared Function Salta(ByVal sql As String, ByVal i As Integer) As Integer
            While i < sql.Length AndAlso Char.IsWhiteSpace(sql(i))
                i += 1
            End While
            Return i
        End Function

        ' A Jet date literal (without the #): month first, as Jet reads it (day first when the
        ' first number is over 12), year first when it has four digits; separators / . -; two-digit
        ' years 00-29 are 20xx; optional time with AM/PM; a time alone falls on 12/30/1899.
        Friend Shared Function DataJet(ByVal testo As String) As String
            Dim giorno As Date = New Date(1899, 12, 30)
            Dim ora As TimeSpan = TimeSpan.Zero
            Dim parti() As String = testo.Trim().Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            For x As Integer = 0 To parti.Length - 1
                Dim parte As String = parti(x)
                If parte.Contains(":") Then
                    Dim hms() As String = parte.Split(":"c)
                    Dim h As Integer = CInt(hms(0))
                    If x + 1 < parti.Length Then
                        Dim ampm As String = parti(x + 1).ToUpperInvariant()
                        If ampm = "PM" AndAlso h < 12 Then h += 12
                        If ampm = "AM" AndAlso h = 12 Then h = 0
                    End If
                    ora = New TimeSpan(h, CInt(hms(1)), If(hms.Length > 2, CInt(Val(hms(2))), 0))
                ElseIf Char.IsDigit(parte(0)) Then
                    Dim num() As String = parte.Split("/"c, "."c, "-"c)
                    Dim a As Integer = CInt(num(0)), b As Integer = CInt(num(1)), c As Integer = CInt(num(2))
                    Dim anno, mese, gg As Integer
                    If num(0).Length = 4 Then
                        anno = a : mese = b : gg = c
                    Else
                        mese = a : gg = b : anno = c
                        If mese > 12 Then mese = b : gg = a
                        If num(2).Length <= 2 Then anno = If(anno < 30, 2000 + anno, 1900 + anno)
                    End If
                    giorno = New Date(anno, mese, gg)
                End If
            Next
            Return giorno.Add(ora).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        End Function

        ' A select-list item that is a plain column, optionally qualified by its table.
        Private Shared ReadOnly colonna As New Regex("^(?:(\[[^\]]+\]|\w+)\.)?(\[[^\]]+\]|\w+)$")

        ' In a SELECT, a column whose name repeats in the list (two tables' RN) gets the alias
        ' "Table.Column", which is the name Jet gives it; other Table.Column items get Column.
        Private Shared Function NomiColonneJet(ByVal sql As String) As String
            Dim m As Match = Regex.Match(sql, "^\s*SELECT\s+(DISTINCT\s+)?", RegexOptions.IgnoreCase)
            If Not m.Success Then Return sql
            ' Items of the select list at parenthesis depth 0, up to FROM.
            Dim inizi As New List(Of Integer), fini As New List(Of Integer)
            Dim livello As Integer = 0
            Dim i As Integer = m.Length
            inizi.Add(i)
            While i < sql.Length
                Dim ch As Char = sql(i)
                If ch = "'"c Then
                    i = FineStringa(sql, i)
                ElseIf ch = "["c Then
                    i = sql.IndexOf("]"c, i)
                    If i < 0 Then Return sql
                ElseIf ch = "("c Then
                    livello += 1
                ElseIf ch = ")"c Then
                    livello -= 1
                ElseIf livello = 0 AndAlso ch = ","c Then
                    fini.Add(i)
                    inizi.Add(i + 1)
                ElseIf livello = 0 AndAlso (i = 0 OrElse Not (Char.IsLetterOrDigit(sql(i - 1)) OrElse sql(i - 1) = "_"c OrElse sql(i - 1) = "."c)) AndAlso
                       String.Compare(sql, i, "FROM", 0, 4, StringComparison.OrdinalIgnoreCase) = 0 AndAlso
                       (i + 4 >= sql.Length OrElse Not (Char.IsLetterOrDigit(sql(i + 4)) OrElse sql(i + 4) = "_"c)) Then
                    Exit While
                End If
                i += 1
            End While
            fini.Add(i)
            ' Base name of each item: the alias, or the column name without its table.
            Dim basi(inizi.Count - 1) As String
            Dim qualificati(inizi.Count - 1) As Boolean
            Dim conteggio As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
            For x As Integer = 0 To inizi.Count - 1
                Dim voce As String = sql.Substring(inizi(x), fini(x) - inizi(x)).Trim()
                Dim conAlias As Match = Regex.Match(voce, "\sAS\s+(\[[^\]]+\]|\w+)$", RegexOptions.IgnoreCase)
                Dim mc As Match = colonna.Match(voce)
                If conAlias.Success Then
                    basi(x) = conAlias.Groups(1).Value.Trim("["c, "]"c)
                ElseIf mc.Success Then
                    basi(x) = mc.Groups(2).Value.Trim("["c, "]"c)
                    qualificati(x) = mc.Groups(1).Success
                Else
                    Continue For
                End If
                conteggio(basi(x)) = If(conteggio.ContainsKey(basi(x)), conteggio(basi(x)), 0) + 1
            Next
            ' Every Table.Column item gets its name as an alias: SQLite would otherwise name the
            ' columns of a parenthesised join "Tipo:1".
            For x As Integer = inizi.Count - 1 To 0 Step -1
                If qualificati(x) Then
                    Dim voce As String = sql.Substring(inizi(x), fini(x) - inizi(x)).Trim()
                    Dim fine As Integer = inizi(x) + sql.Substring(inizi(x), fini(x) - inizi(x)).TrimEnd().Length
                    If conteggio(basi(x)) > 1 Then
                        sql = sql.Insert(fine, " AS [" & voce.Replace("[", "").Replace("]", "") & "]")
                    Else
                        sql = sql.Insert(fine, " AS [" & basi(x) & "]")
                    End If
                End If
            Next
            Return sql
        End Function

    End Class

    ' Jet's First(x): the value of the first row of the group.
    <SqliteFunction(Name:="FIRST", Arguments:=1, FuncType:=FunctionType.Aggregate)>
    Friend Class FunzioneFirst
        Inherits SqliteFunction

        Public Overrides Sub [Step](ByVal args() As Object, ByVal stepNumber As Integer, ByRef contextData As Object)
            If stepNumber = 1 Then contextData = args(0)
        End Sub

        Public Overrides Function Final(ByVal contextData As Object) As Object
            Return contextData
        End Function

    End Class

End Namespace
