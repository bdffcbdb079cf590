' Loads one security's price rows from the Valori table into VettDatiGiorno. Depending on combo3
' it keeps the days as they are or merges them into weekly, monthly or yearly bars, then works out
' pivot support and resistance levels from the last completed bar. RiempiVett runs two queries for
' the same myrntitolo over periods that end at dtfin and start at dtini and at dtini2. The first
' query gives only a row count, and the second supplies the data. The two counts decide which
' trailing entries feed the shared extremes minass, maxass and maxvol. RiempiVett ends by calling
' CalcolaPivot, which depends on VettDatiGiorno and numval already being filled.
Imports System.data

Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form

    Private minvol As Single
    ''' <summary>
    ''' Largest Volume among the entries inside the tracked trailing span: a daily volume, or a
    ''' per-bucket running sum when bars are merged.
    ''' </summary>
    Private maxvol As Single
    ''' <summary>
    ''' Support (S) and resistance (R) pivot levels at three distances, set by CalcolaPivot from a
    ''' single bar.
    ''' </summary>
    Private ValPivot1S As Single, ValPivot1R As Single, ValPivot2S As Single, ValPivot2R As Single, ValPivot3S As Single, ValPivot3R As Single

    ''' <summary>
    ''' Fills VettDatiGiorno from index 1 upward, so element 0 stays unused, and leaves numval as
    ''' the number of filled entries. minass, maxass and maxvol are reset here, then raised or
    ''' lowered only by entries in the tracked span.
    ''' </summary>
    Private Sub RiempiVett()

        'numval e numval2 = passato

        cmdsql = "SELECT Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza, RNTitolo FROM Valori WHERE Data>=%d AND Valori.Data<=%d AND RNTitolo=%n ORDER BY Data "
        ' This query only counts rows from dtini. Its data is discarded, and the count goes to
        ' numval2.
        SetParSQL(cmdsql, dtini, dtfin, myrntitolo)
        Dim dcmpassato As New OleDb.OleDbCommand
        With dcmpassato
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
        End With
        Dim dapassato As New OleDb.OleDbDataAdapter
        dapassato.SelectCommand = dcmpassato
        Dim dspassato As New DataSet
        dapassato.Fill(dspassato)
        If dspassato.Tables(0).Rows.Count > 0 Then
            numval2 = dspassato.Tables(0).Rows.Count
        Else
            numval2 = 0
        End If

        dspassato = Nothing
        dapassato = Nothing
        dcmpassato = Nothing

        'numval e numval2 attuale
        cmdsql = "SELECT Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza, RNTitolo FROM Valori WHERE Data>=%d AND Valori.Data<=%d AND RNTitolo=%n ORDER BY Data "
        ' Same query starting from dtini2. These rows are the ones actually loaded, and their
        ' count becomes numval.
        SetParSQL(cmdsql, dtini2, dtfin, myrntitolo)
        Dim dcmpres As New OleDb.OleDbCommand
        With dcmpres
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
        End With
        Dim dapres As New OleDb.OleDbDataAdapter
        dapres.SelectCommand = dcmpres
        Dim dsres As New DataSet
        dapres.Fill(dsres)
        If dsres.Tables(0).Rows.Count > 0 Then
            numval = dsres.Tables(0).Rows.Count
            ' Sized for indices 0 to numval+1. Merging never produces more buckets than there are
            ' rows, so a single allocation is enough for every grouping mode.
            ReDim VettDatiGiorno(numval + 1)


            Dim row As DataRow
            minvol = 0
            ' Starting values for the scan: a large minass so that the first real low replaces it,
            ' and zero for maxass and maxvol.
            minass = 100000000
            maxass = 0
            maxvol = 0

            ' Indexes 3/4, 5/6 and 7/8 pick weekly, monthly or yearly merging. Any other index
            ' copies the days one-for-one.
            If combo3.SelectedIndex = 3 Or combo3.SelectedIndex = 4 Then
                'SETTIMANALE
                Dim ind As Long = 1
                Dim indw As Long = 1
                Dim iii As Integer = 1
                ' The bucket key counts the Monday-started week boundaries crossed since 1/1/1900.
                ' Two rows in the same calendar week share a key, and a change of key opens a new
                ' bar.
                Dim stmp As Long = DateDiff("ww", #1/1/1900#, dsres.Tables(0).Rows(0).Item(0), FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1)
                VettDatiGiorno(ind).Apertura = dsres.Tables(0).Rows(0).Item(1)
                For Each row In dsres.Tables(0).Rows
                    ' A new bucket takes its Apertura from its first row. Data, Chiusura and the
                    ' running sums then keep updating until the key changes again.
                    If stmp <> DateDiff("ww", #1/1/1900#, row.Item(0), FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1) Then

                        stmp = DateDiff("ww", #1/1/1900#, row.Item(0), FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1)
                        ind += 1
                        VettDatiGiorno(ind).Apertura = row.Item(1)
                        ' indw counts the buckets opened inside the tracked span, starting at 1.
                        ' After the loop it replaces numval2, so the span is measured in bars
                        ' instead of rows.
                        If iii >= numval - numval2 Then
                            indw += 1
                        End If
                    End If
                    VettDatiGiorno(ind).Data = row.Item(0)
                    ' A freshly allocated element holds 0, which equals Nothing for a numeric
                    ' field. That makes the first row of each bucket set Minimo and Massimo; later
                    ' rows only widen them.
                    If (VettDatiGiorno(ind).Minimo = Nothing) Or (row.Item(2) < VettDatiGiorno(ind).Minimo) Then
                        VettDatiGiorno(ind).Minimo = row.Item(2)
                    End If
                    If (VettDatiGiorno(ind).Massimo = Nothing) Or (row.Item(3) > VettDatiGiorno(ind).Massimo) Then
                        VettDatiGiorno(ind).Massimo = row.Item(3)
                    End If
                    VettDatiGiorno(ind).Chiusura = row.Item(4)
                    ' Volume and Differenza are added up across the bucket's days. Apertura comes
                    ' from the first day, and Chiusura and Data from the last.
                    VettDatiGiorno(ind).Volume += row.Item(5)
                    VettDatiGiorno(ind).Differenza += row.Item(6)
                    ' iii is the current row's 1-based position. For example, with numval=250 and
                    ' numval2=60, rows 190 to 250 update the extremes and earlier rows are
                    ' skipped.
                    If iii >= numval - numval2 Then
                        If VettDatiGiorno(ind).Minimo < minass And VettDatiGiorno(ind).Minimo <> Nothing Then
                            minass = VettDatiGiorno(ind).Minimo
                        End If
                        If VettDatiGiorno(ind).Massimo > maxass Then
                            maxass = VettDatiGiorno(ind).Massimo
                        End If
                        If VettDatiGiorno(ind).Volume > maxvol Then
                            maxvol = VettDatiGiorno(ind).Volume
                        End If
                    End If
                    iii += 1
                Next row
                ' numval and numval2 are overwritten with the number of buckets, so callers index
                ' bars instead of days.
                numval = ind
                numval2 = indw

            ElseIf combo3.SelectedIndex = 5 Or combo3.SelectedIndex = 6 Then
                'MENSILE
                Dim ind As Long = 1
                Dim indw As Long = 1
                Dim iii As Integer = 1
                ' Same scheme with month boundaries, so each bar covers one calendar month.
                Dim stmp As Long = DateDiff("m", #1/1/1900#, dsres.Tables(0).Rows(0).Item(0), FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1)
                VettDatiGiorno(ind).Apertura = dsres.Tables(0).Rows(0).Item(1)
                For Each row In dsres.Tables(0).Rows
                    If stmp <> DateDiff("m", #1/1/1900#, row.Item(0), FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1) Then

                        stmp = DateDiff("m", #1/1/1900#, row.Item(0), FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1)
                        ind += 1
                        VettDatiGiorno(ind).Apertura = row.Item(1)
                        If iii >= numval - numval2 Then
                            indw += 1
                        End If
                    End If
                    VettDatiGiorno(ind).Data = row.Item(0)
                    If (VettDatiGiorno(ind).Minimo = Nothing) Or (row.Item(2) < VettDatiGiorno(ind).Minimo) Then
                        VettDatiGiorno(ind).Minimo = row.Item(2)
                    End If
                    If (VettDatiGiorno(ind).Massimo = Nothing) Or (row.Item(3) > VettDatiGiorno(ind).Massimo) Then
                        VettDatiGiorno(ind).Massimo = row.Item(3)
                    End If
                    VettDatiGiorno(ind).Chiusura = row.Item(4)
                    VettDatiGiorno(ind).Volume += row.Item(5)
                    VettDatiGiorno(ind).Differenza += row.Item(6)
                    If iii >= numval - numval2 Then
                        If VettDatiGiorno(ind).Minimo < minass And VettDatiGiorno(ind).Minimo <> Nothing Then
                            minass = VettDatiGiorno(ind).Minimo
                        End If
                        If VettDatiGiorno(ind).Massimo > maxass Then
                            maxass = VettDatiGiorno(ind).Massimo
                        End If
                        If VettDatiGiorno(ind).Volume > maxvol Then
                            maxvol = VettDatiGiorno(ind).Volume
                        End If
                    End If
                    iii += 1
                Next row
                numval = ind
                numval2 = indw

            ElseIf combo3.SelectedIndex = 7 Or combo3.SelectedIndex = 8 Then
                'ANNUALE
                Dim ind As Long = 1
                Dim indw As Long = 1
                Dim iii As Integer = 1
                ' Same scheme with year boundaries, so each bar covers one calendar year.
                Dim stmp As Long = DateDiff("yyyy", #1/1/1900#, dsres.Tables(0).Rows(0).Item(0), FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1)
                VettDatiGiorno(ind).Apertura = dsres.Tables(0).Rows(0).Item(1)
                For Each row In dsres.Tables(0).Rows
                    If stmp <> DateDiff("yyyy", #1/1/1900#, row.Item(0), FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1) Then

                        stmp = DateDiff("yyyy", #1/1/1900#, row.Item(0), FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1)
                        ind += 1
                        VettDatiGiorno(ind).Apertura = row.Item(1)
                        If iii >= numval - numval2 Then
                            indw += 1
                        End If
                    End If
                    VettDatiGiorno(ind).Data = row.Item(0)
                    If (VettDatiGiorno(ind).Minimo = Nothing) Or (row.Item(2) < VettDatiGiorno(ind).Minimo) Then
                        VettDatiGiorno(ind).Minimo = row.Item(2)
                    End If
                    If (VettDatiGiorno(ind).Massimo = Nothing) Or (row.Item(3) > VettDatiGiorno(ind).Massimo) Then
                        VettDatiGiorno(ind).Massimo = row.Item(3)
                    End If
                    VettDatiGiorno(ind).Chiusura = row.Item(4)
                    VettDatiGiorno(ind).Volume += row.Item(5)
                    VettDatiGiorno(ind).Differenza += row.Item(6)
                    If iii >= numval - numval2 Then
                        If VettDatiGiorno(ind).Minimo < minass And VettDatiGiorno(ind).Minimo <> Nothing Then
                            minass = VettDatiGiorno(ind).Minimo
                        End If
                        If VettDatiGiorno(ind).Massimo > maxass Then
                            maxass = VettDatiGiorno(ind).Massimo
                        End If
                        If VettDatiGiorno(ind).Volume > maxvol Then
                            maxvol = VettDatiGiorno(ind).Volume
                        End If
                    End If
                    iii += 1
                Next row
                numval = ind
                numval2 = indw
            Else
                'GIORNALIERO
                Dim iii As Integer = 1
                ' Daily mode copies each row directly into index iii. numval and numval2 keep
                ' their row counts.
                For Each row In dsres.Tables(0).Rows
                    VettDatiGiorno(iii).Data = row.Item(0)
                    VettDatiGiorno(iii).Apertura = row.Item(1)
                    VettDatiGiorno(iii).Minimo = row.Item(2)
                    VettDatiGiorno(iii).Massimo = row.Item(3)
                    VettDatiGiorno(iii).Chiusura = row.Item(4)
                    VettDatiGiorno(iii).Volume = row.Item(5)
                    VettDatiGiorno(iii).Differenza = row.Item(6)
                    If iii >= numval - numval2 Then
                        ' The <> Nothing test stops a zero low from pulling minass down to zero.
                        If VettDatiGiorno(iii).Minimo < minass And VettDatiGiorno(iii).Minimo <> Nothing Then
                            minass = VettDatiGiorno(iii).Minimo
                        End If
                        If VettDatiGiorno(iii).Massimo > maxass Then
                            maxass = VettDatiGiorno(iii).Massimo
                        End If
                        If VettDatiGiorno(iii).Volume > maxvol Then
                            maxvol = VettDatiGiorno(iii).Volume
                        End If
                    End If
                    iii += 1
                Next row
            End If
        Else
            ' With no rows, the array still gets elements 0 and 1, both zeroed, so CalcolaPivot
            ' can read index 0 without going out of range.
            numval = 0
            ReDim VettDatiGiorno(numval + 1)
        End If

        dsres = Nothing
        dapres = Nothing
        dcmpres = Nothing

        ' Runs after the extremes are known, so the pivot levels can widen them.
        CalcolaPivot()
    End Sub

    Private Sub CalcolaPivot()
        Dim nnn As Integer
        ' If the last bar's date is today, that bar may still be forming, so the previous one is
        ' used. In merged modes, Data holds the bucket's last day, so a week that includes today
        ' is skipped as a whole.
        If VettDatiGiorno(numval).Data = Now.Date Then
            nnn = numval - 1
        Else
            nnn = numval
        End If

        ' Example: Massimo=110, Minimo=90, Chiusura=100 gives PivotQuot=100, S1=90, R1=110, S2=80,
        ' R2=120, S3=70 and R3=130. Each level steps away from the pivot by the bar's range (110 -
        ' 90 = 20).
        Dim PivotQuot As Single = (VettDatiGiorno(nnn).Massimo + VettDatiGiorno(nnn).Minimo + VettDatiGiorno(nnn).Chiusura) / 3

        ValPivot1S = (2 * PivotQuot) - VettDatiGiorno(nnn).Massimo
        ValPivot1R = (2 * PivotQuot) - VettDatiGiorno(nnn).Minimo
        ValPivot2S = PivotQuot - (ValPivot1R - ValPivot1S)
        ValPivot2R = PivotQuot - ValPivot1S + ValPivot1R
        ValPivot3S = ValPivot2S - (VettDatiGiorno(nnn).Massimo - VettDatiGiorno(nnn).Minimo)
        ValPivot3R = ValPivot2R + (VettDatiGiorno(nnn).Massimo - VettDatiGiorno(nnn).Minimo)
        ' Supports below minass lower it, which keeps the levels inside the min/max span. A zero
        ' support, as happens when no rows were loaded, is ignored.
        If ValPivot1S < minass And ValPivot1S <> Nothing Then
            minass = ValPivot1S
        End If
        If ValPivot2S < minass And ValPivot2S <> Nothing Then
            minass = ValPivot2S
        End If
        If ValPivot3S < minass And ValPivot3S <> Nothing Then
            minass = ValPivot3S
        End If
        ' Resistances above maxass raise it, so the span also covers the highest pivot level.
        If ValPivot1R > maxass Then
            maxass = ValPivot1R
        End If
        If ValPivot2R > maxass Then
            maxass = ValPivot2R
        End If
        If ValPivot3R > maxass Then
            maxass = ValPivot3R
        End If
    End Sub

End Class
