' Stand-in for the Yahoo Finance quote web services the download code of MMain calls (the old
' ichart "table.csv" history, the download.finance "quotes.csv" end-of-day quotes and the
' biz.yahoo "cpi" basket pages), which can no longer be had. A small HTTP server on 127.0.0.1
' that computes every answer from the quote files of its data folder:
'
'   QuoteServer.exe <port> <data folder>
'
' Quote files: "<TICKER>.csv" in the data folder or in a basket sub-folder ("<folder>\FTSEMIB\
' ENI.MI.csv" is ENI.MI of the basket FTSEMIB). An optional first line "# <name>" gives the name
' of the title; then the header Date,Open,High,Low,Close,Volume and one row per day (yyyy-MM-dd,
' "." decimals), in any order.
'
' Requests (the path is matched by its end, so any prefix of the URL preferences works):
'   .../table.csv?s=T&a=&b=&c=&d=&e=&f=   history of T from c-(a+1)-b to f-(d+1)-e, Yahoo's layout
'                                          (Date,Open,High,Low,Close,Volume,Adj Close, newest first)
'   .../quotes.csv?s=T1+T2&f=<letters>     one CSV line per ticker, its last day, the fields in the
'                                          order of the letters (s n l1 d1 t1 c1 p2 p o h g v)
'   .../cpi/index.html                     the baskets (sub-folders), links to their pages
'   .../cpi/<basket>.html                  table of ticker and name rows of the basket's files
'   .../q?s=T                              page of the title: name and last quote
' An unknown ticker gets what an empty result gives: the history header alone, "N/A" fields in
' the quotes, an empty table for an unknown basket.
Imports System.Globalization
Imports System.Net
Imports System.Text

Module QuoteServer

    Private cartella As String
    Private ReadOnly inv As CultureInfo = CultureInfo.InvariantCulture

    ' One day of a quote file.
    Private Class Giorno
        Public Data As Date
        Public Apertura, Massimo, Minimo, Chiusura, Volume As Double
    End Class

    Function Main(ByVal args() As String) As Integer
        If args.Length < 2 Then
            Console.Error.WriteLine("Uso: QuoteServer <porta> <cartella dati>")
            Return 2
        End If
        cartella = Path.GetFullPath(args(1))
        Dim ascolto As New HttpListener()
        ascolto.Prefixes.Add("http://127.0.0.1:" & CInt(args(0)) & "/")
        ascolto.Start()
        Console.WriteLine("QuoteServer in ascolto su http://127.0.0.1:" & args(0) & "/ dati in " & cartella)
        Do
            Dim ctx As HttpListenerContext = ascolto.GetContext()
            Try
                Rispondi(ctx)
            Catch ex As Exception
                Console.Error.WriteLine(ex.ToString())
                Try
                    ctx.Response.StatusCode = 500
                    ctx.Response.Close()
                Catch
                End Try
            End Try
        Loop
    End Function

    Private Sub Rispondi(ByVal ctx As HttpListenerContext)
        Dim percorso As String = ctx.Request.Url.AbsolutePath
        Dim q As Specialized.NameValueCollection = ctx.Request.QueryString
        Console.WriteLine(ctx.Request.HttpMethod & " " & ctx.Request.Url.PathAndQuery)
        Dim testo As String
        Dim tipo As String = "text/plain"
        If percorso.EndsWith("/table.csv", StringComparison.OrdinalIgnoreCase) Then
            testo = Storico(If(q("s"), ""), q)
        ElseIf percorso.EndsWith("/quotes.csv", StringComparison.OrdinalIgnoreCase) Then
            testo = Quotazioni(If(q("s"), ""), If(q("f"), "sl1d1t1c1ohgv"))
        ElseIf percorso.EndsWith("/cpi/index.html", StringComparison.OrdinalIgnoreCase) Then
            testo = IndicePanieri() : tipo = "text/html"
        ElseIf percorso.IndexOf("/cpi/", StringComparison.OrdinalIgnoreCase) >= 0 AndAlso percorso.EndsWith(".html", StringComparison.OrdinalIgnoreCase) Then
            testo = Paniere(Path.GetFileNameWithoutExtension(Uri.UnescapeDataString(percorso))) : tipo = "text/html"
        ElseIf percorso.EndsWith("/q", StringComparison.OrdinalIgnoreCase) Then
            testo = PaginaTitolo(If(q("s"), "")) : tipo = "text/html"
        Else
            ctx.Response.StatusCode = 404
            testo = "Not Found"
        End If
        Dim dati() As Byte = Encoding.UTF8.GetBytes(testo)
        ctx.Response.ContentType = tipo & "; charset=utf-8"
        ctx.Response.ContentLength64 = dati.Length
        ctx.Response.OutputStream.Write(dati, 0, dati.Length)
        ctx.Response.Close()
    End Sub

    ' The quote file of ticker, in the folder or a basket sub-folder; Nothing when unknown.
    Private Function FileTicker(ByVal ticker As String) As String
        ticker = Trim(ticker)
        If ticker = "" OrElse ticker.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 Then Return Nothing
        For Each f As String In Directory.GetFiles(cartella, "*.csv", SearchOption.AllDirectories)
            If String.Equals(Path.GetFileNameWithoutExtension(f), ticker, StringComparison.OrdinalIgnoreCase) Then Return f
        Next
        Return Nothing
    End Function

    ' Name ("# name" first line) and days of a quote file, oldest first.
    Private Function Leggi(ByVal file As String, ByRef nome As String) As List(Of Giorno)
        Dim giorni As New List(Of Giorno)
        nome = Path.GetFileNameWithoutExtension(file)
        For Each riga As String In IO.File.ReadAllLines(file)
            If riga.StartsWith("#") Then
                If Trim(riga.Substring(1)) <> "" Then nome = Trim(riga.Substring(1))
                Continue For
            End If
            Dim c() As String = riga.Split(","c)
            Dim d As Date
            If c.Length < 6 OrElse Not Date.TryParseExact(Trim(c(0)), "yyyy-MM-dd", inv, DateTimeStyles.None, d) Then Continue For
            giorni.Add(New Giorno With {.Data = d, .Apertura = Num(c(1)), .Massimo = Num(c(2)), .Minimo = Num(c(3)), .Chiusura = Num(c(4)), .Volume = Num(c(5))})
        Next
        giorni.Sort(Function(x, y) x.Data.CompareTo(y.Data))
        Return giorni
    End Function

    Private Function Num(ByVal s As String) As Double
        Dim v As Double
        Double.TryParse(Trim(s), NumberStyles.Float, inv, v)
        Return v
    End Function

    Private Function Txt(ByVal v As Double) As String
        Return v.ToString("0.00##", inv)
    End Function

    ' Yahoo's table.csv: a (month - 1), b, c the first day; d (month - 1), e, f the last day.
    Private Function Storico(ByVal ticker As String, ByVal q As Specialized.NameValueCollection) As String
        Dim sb As New StringBuilder("Date,Open,High,Low,Close,Volume,Adj Close" & vbLf)
        Dim dal As Date = Data(q("c"), q("a"), q("b"), Date.MinValue)
        Dim al As Date = Data(q("f"), q("d"), q("e"), Date.MaxValue)
        Dim f As String = FileTicker(ticker)
        If f Is Nothing Then Return sb.ToString()
        Dim nome As String = ""
        Dim giorni As List(Of Giorno) = Leggi(f, nome)
        For i As Integer = giorni.Count - 1 To 0 Step -1
            Dim g As Giorno = giorni(i)
            If g.Data < dal Or g.Data > al Then Continue For
            sb.Append(g.Data.ToString("yyyy-MM-dd", inv) & "," & Txt(g.Apertura) & "," & Txt(g.Massimo) & "," & Txt(g.Minimo) & "," & _
                Txt(g.Chiusura) & "," & CLng(g.Volume).ToString(inv) & "," & Txt(g.Chiusura) & vbLf)
        Next
        Return sb.ToString()
    End Function

    Private Function Data(ByVal anno As String, ByVal mese0 As String, ByVal giorno As String, ByVal predefinita As Date) As Date
        Dim a, m, g As Integer
        If Not Integer.TryParse(anno, a) OrElse Not Integer.TryParse(mese0, m) OrElse Not Integer.TryParse(giorno, g) Then Return predefinita
        If a < 1 Or m < 0 Or m > 11 Or g < 1 Then Return predefinita
        Return New Date(a, m + 1, Math.Min(g, Date.DaysInMonth(a, m + 1)))
    End Function

    ' Yahoo's quotes.csv: one line per ticker with the fields of the f= letters.
    Private Function Quotazioni(ByVal tickers As String, ByVal lettere As String) As String
        Dim campi As New List(Of String)
        For Each m As RegularExpressions.Match In RegularExpressions.Regex.Matches(lettere, "[a-zA-Z][0-9]*")
            campi.Add(m.Value)
        Next
        Dim sb As New StringBuilder()
        ' "+" between the tickers arrives as a space.
        For Each ticker As String In tickers.Split(New Char() {" "c, "+"c, ","c}, StringSplitOptions.RemoveEmptyEntries)
            Dim nome As String = ""
            Dim giorni As New List(Of Giorno)
            Dim f As String = FileTicker(ticker)
            If f IsNot Nothing Then giorni = Leggi(f, nome)
            Dim oggi As Giorno = Nothing, ieri As Giorno = Nothing
            ' The last day up to today, and the one before it.
            For Each g As Giorno In giorni
                If g.Data > Date.Today Then Exit For
                ieri = oggi : oggi = g
            Next
            Dim valori As New List(Of String)
            For Each c As String In campi
                If c = "s" Then
                    valori.Add("""" & ticker & """")
                ElseIf oggi Is Nothing Then
                    valori.Add(If(c = "n" Or c = "d1" Or c = "t1", """N/A""", "N/A"))
                Else
                    Dim prec As Double = If(ieri Is Nothing, 0, ieri.Chiusura)
                    Select Case c
                        Case "n" : valori.Add("""" & nome.Replace("""", "'") & """")
                        Case "l1" : valori.Add(Txt(oggi.Chiusura))
                        Case "d1" : valori.Add("""" & oggi.Data.ToString("M/d/yyyy", inv) & """")
                        Case "t1" : valori.Add("""" & IO.File.GetLastWriteTime(f).ToString("h:mmtt", inv).ToLowerInvariant() & """")
                        Case "c1" : valori.Add(If(ieri Is Nothing, "N/A", (oggi.Chiusura - prec).ToString("+0.00##;-0.00##;0.00", inv)))
                        Case "p2" : valori.Add(If(prec = 0, "N/A", """" & (oggi.Chiusura / prec * 100 - 100).ToString("+0.00;-0.00;0.00", inv) & "%"""))
                        Case "p" : valori.Add(If(ieri Is Nothing, "N/A", Txt(prec)))
                        Case "o" : valori.Add(Txt(oggi.Apertura))
                        Case "h" : valori.Add(Txt(oggi.Massimo))
                        Case "g" : valori.Add(Txt(oggi.Minimo))
                        Case "v" : valori.Add(CLng(oggi.Volume).ToString(inv))
                        Case Else : valori.Add("N/A")
                    End Select
                End If
            Next
            sb.Append(String.Join(",", valori) & vbCrLf)
        Next
        Return sb.ToString()
    End Function

    Private Function Html(ByVal s As String) As String
        Return WebUtility.HtmlEncode(s)
    End Function

    ' The baskets: the sub-folders of the data folder.
    Private Function IndicePanieri() As String
        Dim sb As New StringBuilder("<html><head><title>Panieri</title></head><body><h1>Panieri</h1><table>" & vbLf)
        For Each d As String In Directory.GetDirectories(cartella).OrderBy(Function(x) x)
            Dim n As String = Path.GetFileName(d)
            sb.Append("<tr><th><a href=""" & Uri.EscapeDataString(n) & ".html"">" & Html(n) & "</a></th></tr>" & vbLf)
        Next
        Return sb.Append("</table></body></html>" & vbLf).ToString()
    End Function

    ' The titles of a basket: ticker and name of each quote file of its sub-folder.
    Private Function Paniere(ByVal nome As String) As String
        Dim sb As New StringBuilder("<html><head><title>" & Html(nome) & "</title></head><body><table>" & vbLf & "<tr><th>Ticker</th><th>Nome</th></tr>" & vbLf)
        Dim sotto As String = Directory.GetDirectories(cartella).FirstOrDefault(Function(x) String.Equals(Path.GetFileName(x), nome, StringComparison.OrdinalIgnoreCase))
        If sotto IsNot Nothing Then
            For Each f As String In Directory.GetFiles(sotto, "*.csv").OrderBy(Function(x) x)
                Dim n As String = ""
                Leggi(f, n)
                sb.Append("<tr><td><a href=""../../../q?s=" & Uri.EscapeDataString(Path.GetFileNameWithoutExtension(f)) & """>" & Html(Path.GetFileNameWithoutExtension(f)) & "</a></td><td>" & Html(n) & "</td></tr>" & vbLf)
            Next
        End If
        Return sb.Append("</table></body></html>" & vbLf).ToString()
    End Function

    ' The page of a title: its name and last day.
    Private Function PaginaTitolo(ByVal ticker As String) As String
        Dim f As String = FileTicker(ticker)
        If f Is Nothing Then Return "<html><body><p>Nessun risultato per " & Html(ticker) & "</p></body></html>" & vbLf
        Dim nome As String = ""
        Dim giorni As List(Of Giorno) = Leggi(f, nome)
        Dim sb As New StringBuilder("<html><body><h1>" & Html(nome) & " (" & Html(ticker) & ")</h1>")
        If giorni.Count > 0 Then
            Dim g As Giorno = giorni(giorni.Count - 1)
            sb.Append("<p>" & g.Data.ToString("dd/MM/yyyy", inv) & ": chiusura " & Txt(g.Chiusura) & "</p>")
        End If
        Return sb.Append("</body></html>" & vbLf).ToString()
    End Function

End Module
