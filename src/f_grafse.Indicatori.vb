' Computes one technical indicator over the daily records in VettDatiGiorno, days 1 to numval, and
' the indicator is picked by the selected index of combo1. Each branch writes the raw series into
' Indicatore and its exponential moving average into IndicatoreMM, using MediaM1 to MediaM3 as
' scratch columns. It then sets the shared form fields: tind, the appended stitolog title, the
' minind/maxind range, the scalayi scale, and indpr/mmipr read at day ik. When the secondary
' trading system is active, a last pass adds buy and sell codes to SegnaliTS where the indicator
' crosses its average. numval, numval2, ik, hind and ParametriATT must be set before the call.
Imports System.Convert
Imports Ionic.Zip
Imports System.IO.File

Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every branch runs the same steps in order: the raw series, its moving average, the range,
    ''' the scale, then the signal pass. Each later step reads columns that an earlier loop has
    ''' filled for all days, so the loops cannot be merged or reordered.
    ''' </summary>
    Public Sub CalcIndicatore()

        ' With no days loaded the method returns at once, so tind, the range, scalayi and
        ' SegnaliTS keep whatever values they held before.
        If numval = 0 Then Exit Sub
        ' These are sentinels. The first value scanned lowers minind, and a positive value raises
        ' maxind. If the pair is still 10^9 and 0 after the scan, no value changed them, and the
        ' unbounded branches fall back to a range of -5 to 5.
        minind = 10 ^ 9
        maxind = 0

        ' The signal loops start at day 2, so day 1 never gets a code from them and is marked with
        ' -1 here.
        VettDatiGiorno(1).SegnaliTS = -1

        ' The loop counters are Single but only ever hold whole numbers, so using them as array
        ' indices is exact. k1 is 1 while a buy mark waits for its matching sell. GGMaxTS is the
        ' warm-up length of the signal pass.
        Dim t, tot, a, k As Single, lim As Single, i As Single, k1, GGMaxTS As Integer


        ' tind records which indicator was drawn: index 0 to 7 of combo1 maps to tind 1 to 8.
        If combo1.SelectedIndex = 0 Then 'RSI
            tind = 1
            ' The text is appended to stitolog, not assigned, so the title grows by this suffix on
            ' each call.
            stitolog = stitolog + ",   RSI base " + Trim(Str(ParametriATT.GGBaseRSI)) + "g + Media Mobile a " + Trim(Str(ParametriATT.GGMediaMRSI)) + "g"
            For t = 1 To numval

                ' A window of GGBaseRSI price changes needs GGBaseRSI + 1 closes, so days up to
                ' GGBaseRSI get the neutral value 50.
                If t > ParametriATT.GGBaseRSI Then
                    tot = 0
                    k = 0
                    ' Step i compares close (t-N+i) with close (t-N+i-1), where N is GGBaseRSI.
                    ' The oldest close read is at t-N, which is at least 1. tot sums the rises and
                    ' k sums the falls as positive numbers.
                    For i = 1 To ParametriATT.GGBaseRSI
                        If VettDatiGiorno(t - ParametriATT.GGBaseRSI + i).Chiusura - VettDatiGiorno(t - ParametriATT.GGBaseRSI + i - 1).Chiusura > 0 Then tot = tot + VettDatiGiorno(t - ParametriATT.GGBaseRSI + i).Chiusura - VettDatiGiorno(t - ParametriATT.GGBaseRSI + i - 1).Chiusura
                        If VettDatiGiorno(t - ParametriATT.GGBaseRSI + i).Chiusura - VettDatiGiorno(t - ParametriATT.GGBaseRSI + i - 1).Chiusura < 0 Then k = k + Math.Abs(VettDatiGiorno(t - ParametriATT.GGBaseRSI + i).Chiusura - VettDatiGiorno(t - ParametriATT.GGBaseRSI + i - 1).Chiusura)
                    Next

                    ' The four cases avoid dividing by a zero loss total. For example, gains of 6
                    ' and losses of 2 give 100 - 100/(1 + 3) = 75. Only gains give 100, only
                    ' losses give 0, and a flat window gives 50.
                    If tot <> 0 And k = 0 Then
                        VettDatiGiorno(t).Indicatore = 100
                    ElseIf tot = 0 And k <> 0 Then
                        VettDatiGiorno(t).Indicatore = 0
                    ElseIf tot <> 0 And k <> 0 Then
                        VettDatiGiorno(t).Indicatore = 100 - 100 / (1 + tot / k)
                    ElseIf tot = 0 And k = 0 Then
                        VettDatiGiorno(t).Indicatore = 50
                    End If

                Else
                    VettDatiGiorno(t).Indicatore = 50
                End If

            Next

            ' indpr is the RSI at day ik. It can be read before the average pass because that pass
            ' does not change Indicatore.
            indpr = VettDatiGiorno(ik).Indicatore
            ' RSI is bounded, so the range is fixed at 0 to 100 and no scan is needed. scalayi
            ' becomes 100 units spread over hind.
            minind = 0
            maxind = 100
            scalayi = (maxind - minind) / hind

            ' This is the moving-average pattern all branches share. Days before N, where N is
            ' GGMediaMRSI, copy day 1's value. Day N gets the plain mean of days 1 to N. Later
            ' days use an exponential weight of 2/(N+1); for N = 9 that is 0.2 on today's value
            ' and 0.8 on yesterday's average.
            For t = 1 To numval
                If t > ParametriATT.GGMediaMRSI - 1 Then
                    If t = ParametriATT.GGMediaMRSI Then
                        a = 0
                        For i = 1 To ParametriATT.GGMediaMRSI
                            a = a + VettDatiGiorno(i).Indicatore
                        Next
                        a = a / ParametriATT.GGMediaMRSI
                        VettDatiGiorno(t).IndicatoreMM = a
                    Else
                        a = 2 / (ParametriATT.GGMediaMRSI + 1)
                        ' Each day's average depends on the previous day's average, so the loop
                        ' must run forward from day 1.
                        VettDatiGiorno(t).IndicatoreMM = a * VettDatiGiorno(t).Indicatore + (1 - a) * VettDatiGiorno(t - 1).IndicatoreMM
                    End If
                Else
                    VettDatiGiorno(t).IndicatoreMM = VettDatiGiorno(1).Indicatore
                End If

            Next
            ' mmipr is read only after the average pass has filled IndicatoreMM for every day.
            mmipr = VettDatiGiorno(ik).IndicatoreMM

            ' Signals are computed only when the parameter enables them and the chart's secondary
            ' system setting is non-zero. Otherwise SegnaliTS is left as it was, apart from day 1.
            If ParametriATT.AttivazioneTSSec = True And GraficoAvanzato.TSSecondarioPlot <> 0 Then

                ' No mark is placed until both the base window and the average are warmed up, so
                ' the warm-up is the larger of the two periods.
                GGMaxTS = ParametriATT.GGBaseRSI
                If GGMaxTS < ParametriATT.GGMediaMRSI Then GGMaxTS = ParametriATT.GGMediaMRSI

                k1 = 0
                ' Each step compares day t with day t-1, so the loop starts at day 2.
                For t = 2 To numval

                    If t <= GGMaxTS Then
                        VettDatiGiorno(t).SegnaliTS = -1
                    ElseIf VettDatiGiorno(t - 1).Indicatore < VettDatiGiorno(t - 1).IndicatoreMM And VettDatiGiorno(t).Indicatore > VettDatiGiorno(t).IndicatoreMM Then
                        ' The buy counts only at an extreme. With a threshold of 40 percent, the
                        ' average must be at least 70 or the RSI at most 30.
                        If Math.Abs(VettDatiGiorno(t).IndicatoreMM) >= 50 + (ParametriATT.TSSecSogliaPercRSI / 100 * 50) Or Math.Abs(VettDatiGiorno(t).Indicatore) <= 50 - (ParametriATT.TSSecSogliaPercRSI / 100 * 50) Then
                            ' The code is added to whatever SegnaliTS already holds. Each
                            ' indicator uses its own decimal digit (RSI 10/20, ROC 100/200, MACD
                            ' 1000/2000, up to ADX 100000000/200000000), so one integer can carry
                            ' codes from several indicators.
                            VettDatiGiorno(t).SegnaliTS += 10
                            k1 = 1
                        End If
                    ElseIf (VettDatiGiorno(t - 1).Indicatore > VettDatiGiorno(t - 1).IndicatoreMM And VettDatiGiorno(t).Indicatore < VettDatiGiorno(t).IndicatoreMM) Then
                        ' The sell code is added whenever k1 is 1. The second term also requires
                        ' k1 = 1, so it adds no cases, and a sell therefore needs only a pending
                        ' buy. Resetting k1 keeps buys and sells alternating.
                        If (k1 = 1) Or (k1 = 1 And (Math.Abs(VettDatiGiorno(t).IndicatoreMM) >= 50 + (ParametriATT.TSSecSogliaPercRSI / 100 * 50) Or Math.Abs(VettDatiGiorno(t).Indicatore) <= 50 - (ParametriATT.TSSecSogliaPercRSI / 100 * 50))) Then
                            VettDatiGiorno(t).SegnaliTS += 20
                            k1 = 0
                        End If
                    End If
                Next

            End If


        ElseIf combo1.SelectedIndex = 1 Then 'ROC
            ' ROC is unbounded, so unlike RSI this branch scans its values to size the chart.
            tind = 2
            stitolog = stitolog + ",   ROC base " + Trim(Str(ParametriATT.GGBaseROC)) + "g + Media Mobile a " + Trim(Str(ParametriATT.GGMediaMROC)) + "g"

            For t = 1 To numval
                If t > ParametriATT.GGBaseROC Then
                    ' This is the percent change over GGBaseROC days. A close of 110 against 100
                    ' ten days earlier gives 10. The earlier close is the divisor.
                    VettDatiGiorno(t).Indicatore = 100 * (VettDatiGiorno(t).Chiusura - VettDatiGiorno(t - ParametriATT.GGBaseROC).Chiusura) / VettDatiGiorno(t - ParametriATT.GGBaseROC).Chiusura
                Else
                    ' Warm-up days are 0. The zero test on the minimum below keeps them out of the
                    ' range.
                    VettDatiGiorno(t).Indicatore = 0
                End If

                ' Only days from numval - numval2 onward feed the range, so earlier history does
                ' not stretch the scale. A value of exactly 0 never lowers minind.
                If t >= numval - numval2 Then
                    If VettDatiGiorno(t).Indicatore < minind And VettDatiGiorno(t).Indicatore <> 0 Then minind = VettDatiGiorno(t).Indicatore
                    If VettDatiGiorno(t).Indicatore > maxind Then maxind = VettDatiGiorno(t).Indicatore
                End If

            Next

            ' Same average pattern as the RSI branch, using GGMediaMROC. The average also widens
            ' the range, because it is drawn on the same scale.
            For t = 1 To numval
                If t > ParametriATT.GGMediaMROC - 1 Then
                    If t = ParametriATT.GGMediaMROC Then
                        a = 0
                        For i = 1 To ParametriATT.GGMediaMROC
                            a = a + VettDatiGiorno(i).Indicatore
                        Next
                        a = a / ParametriATT.GGMediaMROC
                        VettDatiGiorno(t).IndicatoreMM = a
                    Else
                        a = 2 / (ParametriATT.GGMediaMROC + 1)
                        VettDatiGiorno(t).IndicatoreMM = a * VettDatiGiorno(t).Indicatore + (1 - a) * VettDatiGiorno(t - 1).IndicatoreMM
                    End If
                Else
                    VettDatiGiorno(t).IndicatoreMM = VettDatiGiorno(1).Indicatore
                End If

                If t >= numval - numval2 Then
                    If VettDatiGiorno(t).IndicatoreMM < minind And VettDatiGiorno(t).IndicatoreMM <> 0 Then minind = VettDatiGiorno(t).IndicatoreMM
                    If VettDatiGiorno(t).IndicatoreMM > maxind Then maxind = VettDatiGiorno(t).IndicatoreMM
                End If

            Next

            ' Both sentinels untouched means no value was scanned, or every value was 0, so a
            ' default range of -5 to 5 is used.
            If minind = 10 ^ 9 And maxind = 0 Then
                maxind = 5
                minind = -5
            End If

            ' Both values are read after every column is complete, because the symmetric
            ' adjustment below changes only minind and maxind.
            indpr = VettDatiGiorno(ik).Indicatore
            mmipr = VettDatiGiorno(ik).IndicatoreMM
            ' The range is made symmetric around zero. A max of 3 and a min of -7 gives -7 to 7. A
            ' max of 6 and a min of 2 gives -6 to 6.
            If Math.Abs(maxind) > Math.Abs(minind) Then
                minind = -Math.Abs(maxind)
            Else
                maxind = Math.Abs(minind)
            End If


            ' With a symmetric range, maxind * 2 equals maxind - minind. A half-range of 7 gives
            ' 14 units over hind.
            scalayi = maxind * 2 / hind


            If ParametriATT.AttivazioneTSSec = True And GraficoAvanzato.TSSecondarioPlot <> 0 Then

                GGMaxTS = ParametriATT.GGBaseROC
                If GGMaxTS < ParametriATT.GGMediaMROC Then GGMaxTS = ParametriATT.GGMediaMROC

                k1 = 0

                For t = 2 To numval

                    If t <= GGMaxTS Then
                        VettDatiGiorno(t).SegnaliTS = -1
                    ElseIf VettDatiGiorno(t - 1).Indicatore < VettDatiGiorno(t - 1).IndicatoreMM And VettDatiGiorno(t).Indicatore > VettDatiGiorno(t).IndicatoreMM Then
                        ' The threshold is a share of the half-range. At 20 percent with maxind 8,
                        ' a buy needs an average of at least 1.6 in absolute value.
                        If Math.Abs(VettDatiGiorno(t).IndicatoreMM) >= ParametriATT.TSSecSogliaPercROC / 100 * maxind Then
                            VettDatiGiorno(t).SegnaliTS += 100
                            k1 = 1
                        End If
                    ElseIf (VettDatiGiorno(t - 1).Indicatore > VettDatiGiorno(t - 1).IndicatoreMM And VettDatiGiorno(t).Indicatore < VettDatiGiorno(t).IndicatoreMM) Then
                        ' As in RSI, the sell needs only a pending buy (k1 = 1), and the threshold
                        ' term adds no cases.
                        If (k1 = 1) Or (k1 = 1 And Math.Abs(VettDatiGiorno(t).IndicatoreMM) >= ParametriATT.TSSecSogliaPercROC / 100 * maxind) Then
                            VettDatiGiorno(t).SegnaliTS += 200
                            k1 = 0
                        End If
                    End If
                Next

            End If

        ElseIf combo1.SelectedIndex = 2 Then 'MACD
            ' MediaM1 holds the 26-day average of closes and MediaM2 the 12-day one. Both use the
            ' same seed-then-exponential pattern, with periods fixed in the code.
            tind = 3
            stitolog = stitolog + ",   MACD + Media Mobile a " + Trim(Str(ParametriATT.GGMediaMMACD)) + "g"

            ' Days before 26 copy day 1's close. Day 26 gets the plain mean of closes 1 to 26, and
            ' later days use weight 2/27.
            For t = 1 To numval
                If t > 25 Then
                    If t = 26 Then
                        a = 0
                        For i = 1 To 26
                            a = a + VettDatiGiorno(i).Chiusura
                        Next
                        a = a / 26
                        VettDatiGiorno(t).MediaM1 = a
                    Else
                        a = 2 / (26 + 1)
                        VettDatiGiorno(t).MediaM1 = a * VettDatiGiorno(t).Chiusura + (1 - a) * VettDatiGiorno(t - 1).MediaM1
                    End If
                Else
                    VettDatiGiorno(t).MediaM1 = VettDatiGiorno(1).Chiusura
                End If
            Next


            ' Same pattern with period 12 and weight 2/13. It is kept separate from the 26-day
            ' loop because it writes a different column.
            For t = 1 To numval
                If t > 11 Then
                    If t = 12 Then
                        a = 0
                        For i = 1 To 12
                            a = a + VettDatiGiorno(i).Chiusura
                        Next
                        a = a / 12
                        VettDatiGiorno(t).MediaM2 = a
                    Else
                        a = 2 / (12 + 1)
                        VettDatiGiorno(t).MediaM2 = a * VettDatiGiorno(t).Chiusura + (1 - a) * VettDatiGiorno(t - 1).MediaM2
                    End If
                Else
                    VettDatiGiorno(t).MediaM2 = VettDatiGiorno(1).Chiusura
                End If
            Next

            For t = 1 To numval

                ' The MACD line is the 12-day average minus the 26-day average. It is positive
                ' when recent closes run above the longer average.
                VettDatiGiorno(t).Indicatore = (VettDatiGiorno(t).MediaM2 - VettDatiGiorno(t).MediaM1)

                If t >= numval - numval2 Then
                    If VettDatiGiorno(t).Indicatore < minind And VettDatiGiorno(t).Indicatore <> 0 Then minind = VettDatiGiorno(t).Indicatore
                    If VettDatiGiorno(t).Indicatore > maxind Then maxind = VettDatiGiorno(t).Indicatore
                End If

            Next

            ' The signal line is the exponential average of the MACD line over GGMediaMMACD days.
            ' It also takes part in the range scan.
            For t = 1 To numval

                If t > ParametriATT.GGMediaMMACD - 1 Then
                    If t = ParametriATT.GGMediaMMACD Then
                        a = 0
                        For i = 1 To ParametriATT.GGMediaMMACD
                            a = a + VettDatiGiorno(i).Indicatore
                        Next
                        a = a / ParametriATT.GGMediaMMACD
                        VettDatiGiorno(t).IndicatoreMM = a
                    Else
                        a = 2 / (ParametriATT.GGMediaMMACD + 1)
                        VettDatiGiorno(t).IndicatoreMM = a * VettDatiGiorno(t).Indicatore + (1 - a) * VettDatiGiorno(t - 1).IndicatoreMM
                    End If
                Else
                    VettDatiGiorno(t).IndicatoreMM = VettDatiGiorno(1).Indicatore
                End If

                If t >= numval - numval2 Then
                    If VettDatiGiorno(t).IndicatoreMM < minind And VettDatiGiorno(t).IndicatoreMM <> 0 Then minind = VettDatiGiorno(t).IndicatoreMM
                    If VettDatiGiorno(t).IndicatoreMM > maxind Then maxind = VettDatiGiorno(t).IndicatoreMM
                End If
            Next

            ' Same fallback and symmetric adjustment as ROC, because MACD can be negative.
            If minind = 10 ^ 9 And maxind = 0 Then
                maxind = 5
                minind = -5
            End If

            indpr = VettDatiGiorno(ik).Indicatore
            mmipr = VettDatiGiorno(ik).IndicatoreMM

            If Math.Abs(maxind) > Math.Abs(minind) Then
                minind = -Math.Abs(maxind)
            Else
                maxind = Math.Abs(minind)
            End If


            scalayi = maxind * 2 / hind


            If ParametriATT.AttivazioneTSSec = True And GraficoAvanzato.TSSecondarioPlot <> 0 Then

                ' The 26-day average is only meaningful from day 26, so the warm-up is at least 26
                ' even if the signal period is shorter.
                GGMaxTS = 26
                If GGMaxTS < ParametriATT.GGMediaMMACD Then GGMaxTS = ParametriATT.GGMediaMMACD

                k1 = 0

                For t = 2 To numval

                    If t <= GGMaxTS Then
                        VettDatiGiorno(t).SegnaliTS = -1
                    ElseIf VettDatiGiorno(t - 1).Indicatore < VettDatiGiorno(t - 1).IndicatoreMM And VettDatiGiorno(t).Indicatore > VettDatiGiorno(t).IndicatoreMM Then
                        ' The threshold is relative to the half-range maxind, as in ROC.
                        If Math.Abs(VettDatiGiorno(t).IndicatoreMM) >= ParametriATT.TSSecSogliaPercMACD / 100 * maxind Then
                            VettDatiGiorno(t).SegnaliTS += 1000
                            k1 = 1
                        End If
                    ElseIf (VettDatiGiorno(t - 1).Indicatore > VettDatiGiorno(t - 1).IndicatoreMM And VettDatiGiorno(t).Indicatore < VettDatiGiorno(t).IndicatoreMM) Then
                        If (k1 = 1) Or (k1 = 1 And Math.Abs(VettDatiGiorno(t).IndicatoreMM) >= ParametriATT.TSSecSogliaPercMACD / 100 * maxind) Then
                            VettDatiGiorno(t).SegnaliTS += 2000
                            k1 = 0
                        End If
                    End If
                Next

            End If

        ElseIf combo1.SelectedIndex = 3 Then 'PISTA CICLICA
            ' This branch first builds an exponential average of closes with period GGPistaC in
            ' Indicatore. It then replaces each value with the percent distance of the close from
            ' that average.
            tind = 4
            stitolog = stitolog + ",   Pista Ciclica base " + Trim(Str(ParametriATT.GGPistaC)) + "g + Media Mobile a " + Trim(Str(ParametriATT.GGMediaPistaC)) + "g"
            For t = 1 To numval
                If t > ParametriATT.GGPistaC Then
                    If t = ParametriATT.GGPistaC Then
                        a = 0
                        For i = 1 To ParametriATT.GGPistaC
                            a = a + VettDatiGiorno(t - ParametriATT.GGPistaC + i - 1).Chiusura
                        Next
                        a = a / ParametriATT.GGPistaC
                        VettDatiGiorno(t).Indicatore = a

                    Else
                        a = VettDatiGiorno(t - 1).Indicatore
                        ' The weight is 2/(N+1); for N = 19, today's close gets 0.1 and
                        ' yesterday's value 0.9.
                        a = (VettDatiGiorno(t).Chiusura * 2 / (ParametriATT.GGPistaC + 1)) + (a * (1 - (2 / (ParametriATT.GGPistaC + 1))))
                        VettDatiGiorno(t).Indicatore = a
                    End If
                Else
                    ' Days up to GGPistaC hold day 1's close. That value is what the recurrence
                    ' above starts from at day GGPistaC + 1.
                    VettDatiGiorno(t).Indicatore = VettDatiGiorno(1).Chiusura
                End If
            Next

            For t = 1 To numval
                If t > ParametriATT.GGPistaC Then
                    ' Each day reads only its own average before overwriting it, so the in-place
                    ' rewrite is order-independent. A close of 105 against an average of 100 gives
                    ' 100 * 5 / 105, about 4.76.
                    VettDatiGiorno(t).Indicatore = (100 * (VettDatiGiorno(t).Chiusura - VettDatiGiorno(t).Indicatore)) / VettDatiGiorno(t).Chiusura
                Else
                    ' Warm-up days become 0, which keeps them out of the minimum scan.
                    VettDatiGiorno(t).Indicatore = 0
                End If

                If t >= numval - numval2 Then
                    If VettDatiGiorno(t).Indicatore < minind And VettDatiGiorno(t).Indicatore <> 0 Then minind = VettDatiGiorno(t).Indicatore
                    If VettDatiGiorno(t).Indicatore > maxind Then maxind = VettDatiGiorno(t).Indicatore
                End If
            Next


            ' Same average pattern, using GGMediaPistaC, and it also feeds the range.
            For t = 1 To numval
                If t > ParametriATT.GGMediaPistaC - 1 Then
                    If t = ParametriATT.GGMediaPistaC Then
                        a = 0
                        For i = 1 To ParametriATT.GGMediaPistaC
                            a = a + VettDatiGiorno(i).Indicatore
                        Next
                        a = a / ParametriATT.GGMediaPistaC
                        VettDatiGiorno(t).IndicatoreMM = a
                    Else
                        a = 2 / (ParametriATT.GGMediaPistaC + 1)
                        VettDatiGiorno(t).IndicatoreMM = a * VettDatiGiorno(t).Indicatore + (1 - a) * VettDatiGiorno(t - 1).IndicatoreMM
                    End If
                Else
                    VettDatiGiorno(t).IndicatoreMM = VettDatiGiorno(1).Indicatore
                End If

                If t >= numval - numval2 Then
                    If VettDatiGiorno(t).IndicatoreMM < minind And VettDatiGiorno(t).IndicatoreMM <> 0 Then minind = VettDatiGiorno(t).IndicatoreMM
                    If VettDatiGiorno(t).IndicatoreMM > maxind Then maxind = VettDatiGiorno(t).IndicatoreMM
                End If
            Next


            If minind = 10 ^ 9 And maxind = 0 Then
                maxind = 5
                minind = -5
            End If

            indpr = VettDatiGiorno(ik).Indicatore
            mmipr = VettDatiGiorno(ik).IndicatoreMM

            If Math.Abs(maxind) > Math.Abs(minind) Then
                minind = -Math.Abs(maxind)
            Else
                maxind = Math.Abs(minind)
            End If

            ' Symmetric range as in ROC, so the half-range doubled spans the chart height hind.
            scalayi = maxind * 2 / hind


            If ParametriATT.AttivazioneTSSec = True And GraficoAvanzato.TSSecondarioPlot <> 0 Then

                GGMaxTS = ParametriATT.GGPistaC
                If GGMaxTS < ParametriATT.GGMediaPistaC Then GGMaxTS = ParametriATT.GGMediaPistaC

                k1 = 0

                For t = 2 To numval

                    If t <= GGMaxTS Then
                        VettDatiGiorno(t).SegnaliTS = -1
                    ElseIf VettDatiGiorno(t - 1).Indicatore < VettDatiGiorno(t - 1).IndicatoreMM And VettDatiGiorno(t).Indicatore > VettDatiGiorno(t).IndicatoreMM Then
                        ' Buy and sell use the same relative threshold on the half-range, with
                        ' codes 10000 and 20000.
                        If Math.Abs(VettDatiGiorno(t).IndicatoreMM) >= ParametriATT.TSSecSogliaPercPC / 100 * maxind Then
                            VettDatiGiorno(t).SegnaliTS += 10000
                            k1 = 1
                        End If
                    ElseIf (VettDatiGiorno(t - 1).Indicatore > VettDatiGiorno(t - 1).IndicatoreMM And VettDatiGiorno(t).Indicatore < VettDatiGiorno(t).IndicatoreMM) Then
                        If (k1 = 1) Or (k1 = 1 And Math.Abs(VettDatiGiorno(t).IndicatoreMM) >= ParametriATT.TSSecSogliaPercPC / 100 * maxind) Then
                            VettDatiGiorno(t).SegnaliTS += 20000
                            k1 = 0
                        End If
                    End If
                Next

            End If

        ElseIf combo1.SelectedIndex = 4 Then 'STOCASTICO
            ' The raw stochastic is computed into MediaM1 and then smoothed over 3 days into
            ' Indicatore. Both use closing prices only.
            tind = 5
            stitolog = stitolog + ",   Stocastico base " + Trim(Str(ParametriATT.GGBaseStocastico)) + "g + Media Mobile a " + Trim(Str(ParametriATT.GGMediaStocastico)) + "g"

            For t = 1 To numval
                If t > ParametriATT.GGBaseStocastico Then
                    tot = 0
                    ' tot tracks the highest close and lim the lowest. They start at 0 and
                    ' 10000000, so the first close replaces both as long as it lies between those
                    ' bounds.
                    lim = 10000000
                    For i = 1 To ParametriATT.GGBaseStocastico
                        ' The window covers days t-N+1 to t, where N is GGBaseStocastico, and
                        ' includes today's close.
                        If VettDatiGiorno(t - ParametriATT.GGBaseStocastico + i).Chiusura > tot Then tot = VettDatiGiorno(t - ParametriATT.GGBaseStocastico + i).Chiusura
                        If VettDatiGiorno(t - ParametriATT.GGBaseStocastico + i).Chiusura < lim Then lim = VettDatiGiorno(t - ParametriATT.GGBaseStocastico + i).Chiusura
                    Next

                    If tot - lim <> 0 Then
                        ' With a high of 120, a low of 100 and a close of 115, the raw value is
                        ' 75. A flat window copies the previous day's raw value instead of
                        ' dividing by zero.
                        VettDatiGiorno(t).MediaM1 = 100 * (VettDatiGiorno(t).Chiusura - lim) / (tot - lim)
                    Else
                        VettDatiGiorno(t).MediaM1 = VettDatiGiorno(t - 1).MediaM1
                    End If

                Else
                    ' Warm-up days get 50. A flat window at day N+1 copies this 50 forward.
                    VettDatiGiorno(t).MediaM1 = 50
                End If
            Next

            ' The 3-day smoothing seeds day 3 with the plain mean of days 1 to 3. Its weight of
            ' 0.5 equals 2/(3+1), matching the general pattern.
            For t = 1 To numval
                If t > 2 Then
                    If t = 3 Then
                        a = 0
                        For i = 1 To 3
                            a = a + VettDatiGiorno(i).MediaM1
                        Next
                        a = a / 3
                        VettDatiGiorno(t).Indicatore = a
                    Else
                        a = 0.5
                        VettDatiGiorno(t).Indicatore = a * VettDatiGiorno(t).MediaM1 + (1 - a) * VettDatiGiorno(t - 1).Indicatore
                    End If
                Else
                    VettDatiGiorno(t).Indicatore = VettDatiGiorno(1).MediaM1
                End If
            Next

            ' indpr is the smoothed value, not the raw MediaM1.
            indpr = VettDatiGiorno(ik).Indicatore

            ' The stochastic is bounded, so the range is fixed at 0 to 100 as for RSI.
            minind = 0
            maxind = 100
            scalayi = (maxind - minind) / hind

            For t = 1 To numval
                If t > ParametriATT.GGMediaStocastico - 1 Then
                    If t = ParametriATT.GGMediaStocastico Then
                        a = 0
                        For i = 1 To ParametriATT.GGMediaStocastico
                            a = a + VettDatiGiorno(i).Indicatore
                        Next
                        a = a / ParametriATT.GGMediaStocastico
                        VettDatiGiorno(t).IndicatoreMM = a
                    Else
                        a = 2 / (ParametriATT.GGMediaStocastico + 1)
                        VettDatiGiorno(t).IndicatoreMM = a * VettDatiGiorno(t).Indicatore + (1 - a) * VettDatiGiorno(t - 1).IndicatoreMM
                    End If
                Else
                    VettDatiGiorno(t).IndicatoreMM = VettDatiGiorno(1).Indicatore
                End If

            Next
            mmipr = VettDatiGiorno(ik).IndicatoreMM

            If ParametriATT.AttivazioneTSSec = True And GraficoAvanzato.TSSecondarioPlot <> 0 Then

                GGMaxTS = ParametriATT.GGBaseStocastico
                If GGMaxTS < ParametriATT.GGMediaStocastico Then GGMaxTS = ParametriATT.GGMediaStocastico

                k1 = 0
                For t = 2 To numval

                    If t <= GGMaxTS Then
                        VettDatiGiorno(t).SegnaliTS = -1
                    ElseIf VettDatiGiorno(t - 1).Indicatore < VettDatiGiorno(t - 1).IndicatoreMM And VettDatiGiorno(t).Indicatore > VettDatiGiorno(t).IndicatoreMM Then
                        ' Same extreme test as RSI. At 40 percent, a buy needs an average of at
                        ' least 70 or a value of at most 30.
                        If Math.Abs(VettDatiGiorno(t).IndicatoreMM) >= 50 + (ParametriATT.TSSecSogliaPercStocastico / 100 * 50) Or Math.Abs(VettDatiGiorno(t).Indicatore) <= 50 - (ParametriATT.TSSecSogliaPercStocastico / 100 * 50) Then
                            VettDatiGiorno(t).SegnaliTS += 100000
                            k1 = 1
                        End If
                    ElseIf (VettDatiGiorno(t - 1).Indicatore > VettDatiGiorno(t - 1).IndicatoreMM And VettDatiGiorno(t).Indicatore < VettDatiGiorno(t).IndicatoreMM) Then
                        If (k1 = 1) Or (k1 = 1 And (Math.Abs(VettDatiGiorno(t).IndicatoreMM) >= 50 + (ParametriATT.TSSecSogliaPercStocastico / 100 * 50) Or Math.Abs(VettDatiGiorno(t).Indicatore) <= 50 - (ParametriATT.TSSecSogliaPercStocastico / 100 * 50))) Then
                            VettDatiGiorno(t).SegnaliTS += 200000
                            k1 = 0
                        End If
                    End If

                Next

            End If

        ElseIf combo1.SelectedIndex = 5 Then 'OBV
            ' This is a running total. Each day adds or subtracts its volume in millions according
            ' to the direction of the close.
            tind = 6
            stitolog = stitolog + ",   OBV + Media Mobile a " + Trim(Str(ParametriATT.GGMediaOBV)) + "g"

            For t = 1 To numval
                If t > 1 Then
                    If Math.Abs(VettDatiGiorno(t).Chiusura - VettDatiGiorno(t - 1).Chiusura) <> 0 Then
                        ' Dividing the change by its absolute value gives +1 or -1. An up day with
                        ' volume 2,500,000 adds 2.5, and a down day subtracts 2.5.
                        VettDatiGiorno(t).Indicatore = VettDatiGiorno(t - 1).Indicatore + (((VettDatiGiorno(t).Chiusura - VettDatiGiorno(t - 1).Chiusura) / Math.Abs((VettDatiGiorno(t).Chiusura - VettDatiGiorno(t - 1).Chiusura))) * (VettDatiGiorno(t).Volume / 1000000))
                    Else
                        ' An unchanged close carries the total forward unchanged. The guard above
                        ' also avoids dividing by zero.
                        VettDatiGiorno(t).Indicatore = VettDatiGiorno(t - 1).Indicatore
                    End If
                Else
                    ' The total starts at 0 on day 1. Only the running sum is meaningful, not its
                    ' absolute level.
                    VettDatiGiorno(t).Indicatore = 0
                End If

                If t >= numval - numval2 Then
                    If VettDatiGiorno(t).Indicatore < minind And VettDatiGiorno(t).Indicatore <> 0 Then minind = VettDatiGiorno(t).Indicatore
                    If VettDatiGiorno(t).Indicatore > maxind Then maxind = VettDatiGiorno(t).Indicatore
                End If

            Next


            For t = 1 To numval
                If t > ParametriATT.GGMediaOBV - 1 Then
                    If t = ParametriATT.GGMediaOBV Then
                        a = 0
                        For i = 1 To ParametriATT.GGMediaOBV
                            a = a + VettDatiGiorno(i).Indicatore
                        Next
                        a = a / ParametriATT.GGMediaOBV
                        VettDatiGiorno(t).IndicatoreMM = a
                    Else
                        a = 2 / (ParametriATT.GGMediaOBV + 1)
                        VettDatiGiorno(t).IndicatoreMM = a * VettDatiGiorno(t).Indicatore + (1 - a) * VettDatiGiorno(t - 1).IndicatoreMM
                    End If
                Else
                    VettDatiGiorno(t).IndicatoreMM = VettDatiGiorno(1).Indicatore
                End If

                If t >= numval - numval2 Then
                    If VettDatiGiorno(t).IndicatoreMM < minind And VettDatiGiorno(t).IndicatoreMM <> 0 Then minind = VettDatiGiorno(t).IndicatoreMM
                    If VettDatiGiorno(t).IndicatoreMM > maxind Then maxind = VettDatiGiorno(t).IndicatoreMM
                End If
            Next


            If minind = 10 ^ 9 And maxind = 0 Then
                maxind = 5
                minind = -5
            End If

            indpr = VettDatiGiorno(ik).Indicatore
            mmipr = VettDatiGiorno(ik).IndicatoreMM

            ' The range is not forced symmetric, because the running total can sit far from zero.
            ' The scale uses the true span from min to max.
            scalayi = (maxind - minind) / hind

            If ParametriATT.AttivazioneTSSec = True And GraficoAvanzato.TSSecondarioPlot <> 0 Then

                ' OBV needs no base window beyond day 1, so the warm-up is the average period,
                ' with a minimum of 1.
                GGMaxTS = 1
                If GGMaxTS < ParametriATT.GGMediaOBV Then GGMaxTS = ParametriATT.GGMediaOBV

                k1 = 0

                For t = 2 To numval

                    If t <= GGMaxTS Then
                        VettDatiGiorno(t).SegnaliTS = -1
                    ElseIf VettDatiGiorno(t - 1).Indicatore < VettDatiGiorno(t - 1).IndicatoreMM And VettDatiGiorno(t).Indicatore > VettDatiGiorno(t).IndicatoreMM Then
                        ' The threshold is a share of maxind, which here is the raw maximum, not a
                        ' half-range.
                        If Math.Abs(VettDatiGiorno(t).IndicatoreMM) >= ParametriATT.TSSecSogliaPercOBV / 100 * maxind Then
                            VettDatiGiorno(t).SegnaliTS += 1000000
                            k1 = 1
                        End If
                    ElseIf (VettDatiGiorno(t - 1).Indicatore > VettDatiGiorno(t - 1).IndicatoreMM And VettDatiGiorno(t).Indicatore < VettDatiGiorno(t).IndicatoreMM) Then
                        If (k1 = 1) Or (k1 = 1 And Math.Abs(VettDatiGiorno(t).IndicatoreMM) >= ParametriATT.TSSecSogliaPercOBV / 100 * maxind) Then
                            VettDatiGiorno(t).SegnaliTS += 2000000
                            k1 = 0
                        End If
                    End If

                Next

            End If

        ElseIf combo1.SelectedIndex = 6 Then 'VOLATILITA'
            ' MediaM1 holds the mean of Differenza over the last GGBaseVolatilita days. Indicatore
            ' holds the standard deviation of those values, scaled by the square root of 252.
            tind = 7
            stitolog = stitolog + ",   Volatilità base " + Trim(Str(ParametriATT.GGBaseVolatilita)) + "g + Media Mobile a " + Trim(Str(ParametriATT.GGMediaVolatilita)) + "g"

            For t = 1 To numval
                If t > ParametriATT.GGBaseVolatilita - 1 Then
                    a = 0
                    ' The window ends at today. With N = 20 at day 25, it covers days 6 to 25.
                    For i = t - ParametriATT.GGBaseVolatilita + 1 To t
                        a = a + VettDatiGiorno(i).Differenza
                    Next
                    a = a / ParametriATT.GGBaseVolatilita
                    VettDatiGiorno(t).MediaM1 = a
                Else
                    ' Days before the first full window copy day 1's Differenza.
                    VettDatiGiorno(t).MediaM1 = VettDatiGiorno(1).Differenza
                End If
            Next

            For t = 1 To numval
                If t > ParametriATT.GGBaseVolatilita - 1 Then
                    a = 0

                    For i = t - ParametriATT.GGBaseVolatilita + 1 To t
                        ' These are squared deviations from the window mean of the same day t. The
                        ' sum is divided by N, not N - 1.
                        a = a + (VettDatiGiorno(i).Differenza - VettDatiGiorno(t).MediaM1) ^ 2
                    Next
                    a = a / (ParametriATT.GGBaseVolatilita - 0)

                    ' A daily deviation of 0.01 becomes about 0.01 * 15.87, which is about 0.159.
                    VettDatiGiorno(t).Indicatore = Math.Sqrt(a) * Math.Sqrt(252)
                Else
                    ' Early days copy MediaM1, which is day 1's Differenza. It is not a deviation.
                    VettDatiGiorno(t).Indicatore = VettDatiGiorno(t).MediaM1
                End If

                If t >= numval - numval2 Then
                    If VettDatiGiorno(t).Indicatore < minind And VettDatiGiorno(t).Indicatore <> 0 Then minind = VettDatiGiorno(t).Indicatore
                    If VettDatiGiorno(t).Indicatore > maxind Then maxind = VettDatiGiorno(t).Indicatore
                End If
            Next


            For t = 1 To numval
                If t > ParametriATT.GGMediaVolatilita - 1 Then
                    If t = ParametriATT.GGMediaVolatilita Then
                        a = 0
                        For i = 1 To ParametriATT.GGMediaVolatilita
                            a = a + VettDatiGiorno(i).Indicatore
                        Next
                        a = a / ParametriATT.GGMediaVolatilita
                        VettDatiGiorno(t).IndicatoreMM = a
                    Else
                        a = 2 / (ParametriATT.GGMediaVolatilita + 1)
                        VettDatiGiorno(t).IndicatoreMM = a * VettDatiGiorno(t).Indicatore + (1 - a) * VettDatiGiorno(t - 1).IndicatoreMM
                    End If
                Else
                    VettDatiGiorno(t).IndicatoreMM = VettDatiGiorno(1).Indicatore
                End If

                If t >= numval - numval2 Then
                    If VettDatiGiorno(t).IndicatoreMM < minind And VettDatiGiorno(t).IndicatoreMM <> 0 Then minind = VettDatiGiorno(t).IndicatoreMM
                    If VettDatiGiorno(t).IndicatoreMM > maxind Then maxind = VettDatiGiorno(t).IndicatoreMM
                End If
            Next

            If minind = 10 ^ 9 And maxind = 0 Then
                maxind = 5
                minind = -5
            End If

            indpr = VettDatiGiorno(ik).Indicatore
            mmipr = VettDatiGiorno(ik).IndicatoreMM

            ' Like OBV, the range is not symmetric, and the scale spans min to max.
            scalayi = (maxind - minind) / hind

            If ParametriATT.AttivazioneTSSec = True And GraficoAvanzato.TSSecondarioPlot <> 0 Then

                GGMaxTS = ParametriATT.GGBaseVolatilita
                If GGMaxTS < ParametriATT.GGMediaVolatilita Then GGMaxTS = ParametriATT.GGMediaVolatilita

                k1 = 0

                For t = 2 To numval

                    If t <= GGMaxTS Then
                        VettDatiGiorno(t).SegnaliTS = -1
                    ElseIf VettDatiGiorno(t - 1).Indicatore < VettDatiGiorno(t - 1).IndicatoreMM And VettDatiGiorno(t).Indicatore > VettDatiGiorno(t).IndicatoreMM Then
                        ' The threshold is relative to maxind, with codes 10000000 and 20000000.
                        If Math.Abs(VettDatiGiorno(t).IndicatoreMM) >= ParametriATT.TSSecSogliaPercVolatilita / 100 * maxind Then
                            VettDatiGiorno(t).SegnaliTS += 10000000
                            k1 = 1
                        End If
                    ElseIf (VettDatiGiorno(t - 1).Indicatore > VettDatiGiorno(t - 1).IndicatoreMM And VettDatiGiorno(t).Indicatore < VettDatiGiorno(t).IndicatoreMM) Then
                        If (k1 = 1) Or (k1 = 1 And Math.Abs(VettDatiGiorno(t).IndicatoreMM) >= ParametriATT.TSSecSogliaPercVolatilita / 100 * maxind) Then
                            VettDatiGiorno(t).SegnaliTS += 20000000
                            k1 = 0
                        End If
                    End If
                Next

            End If


        ElseIf combo1.SelectedIndex = 7 Then 'ADX
            ' The column roles change through the steps. MediaM1 and MediaM2 first hold the upward
            ' and downward moves, then those moves as percentages of the range, then their
            ' smoothed values. MediaM3 holds the daily true range. Indicatore first holds the
            ' spread ratio, then its smoothed value.
            tind = 8
            stitolog = stitolog + ",   ADX base " + Trim(Str(ParametriATT.GGBaseADX)) + "g + Media Mobile a " + Trim(Str(ParametriATT.GGMediaADX)) + "g"

            For t = 1 To numval
                If t <> 1 Then
                    ' The larger move of the high or the low decides the direction. A high change
                    ' of +2 with a low change of -3 gives -3, which goes to MediaM2 as 3 while
                    ' MediaM1 gets 0.
                    tot = VettDatiGiorno(t).Massimo - VettDatiGiorno(t - 1).Massimo
                    If Math.Abs(VettDatiGiorno(t).Minimo - VettDatiGiorno(t - 1).Minimo) > Math.Abs(tot) Then tot = VettDatiGiorno(t).Minimo - VettDatiGiorno(t - 1).Minimo
                    If tot > 0 Then
                        VettDatiGiorno(t).MediaM1 = Math.Abs(tot)
                        VettDatiGiorno(t).MediaM2 = 0
                    Else
                        VettDatiGiorno(t).MediaM2 = Math.Abs(tot)
                        VettDatiGiorno(t).MediaM1 = 0
                    End If

                    ' The true range is the largest of high minus low and the distances of the
                    ' high and the low from yesterday's close. With H 105, L 100 and a previous
                    ' close of 98, it is 7.
                    VettDatiGiorno(t).MediaM3 = Math.Abs(VettDatiGiorno(t).Massimo - VettDatiGiorno(t).Minimo)
                    If Math.Abs(VettDatiGiorno(t).Massimo - VettDatiGiorno(t - 1).Chiusura) > VettDatiGiorno(t).MediaM3 Then
                        VettDatiGiorno(t).MediaM3 = Math.Abs(VettDatiGiorno(t).Massimo - VettDatiGiorno(t - 1).Chiusura)
                    End If

                    If Math.Abs(VettDatiGiorno(t).Minimo - VettDatiGiorno(t - 1).Chiusura) > VettDatiGiorno(t).MediaM3 Then
                        VettDatiGiorno(t).MediaM3 = Math.Abs(VettDatiGiorno(t).Minimo - VettDatiGiorno(t - 1).Chiusura)
                    End If
                Else
                    VettDatiGiorno(t).MediaM1 = 0
                    VettDatiGiorno(t).MediaM2 = 0
                    VettDatiGiorno(t).MediaM3 = 0
                End If
            Next

            For t = 1 To numval
                If VettDatiGiorno(t).MediaM3 <> 0 Then
                    ' Both moves are rescaled to percentages of the true range. A zero range gives
                    ' 0 for both instead of dividing.
                    lim = 100 * (VettDatiGiorno(t).MediaM1 / VettDatiGiorno(t).MediaM3)
                    VettDatiGiorno(t).MediaM1 = lim
                    tot = 100 * (VettDatiGiorno(t).MediaM2 / VettDatiGiorno(t).MediaM3)
                    VettDatiGiorno(t).MediaM2 = tot
                Else
                    VettDatiGiorno(t).MediaM1 = 0
                    VettDatiGiorno(t).MediaM2 = 0
                End If
            Next

            ' The smoothing overwrites MediaM1 in place, so by the time each day is updated the
            ' earlier days already hold smoothed values. The period is GGBaseADX for both
            ' directions.
            For t = 1 To numval
                If t > ParametriATT.GGBaseADX - 1 Then
                    If t = ParametriATT.GGBaseADX Then
                        a = 0
                        For i = 1 To ParametriATT.GGBaseADX
                            a = a + VettDatiGiorno(i).MediaM1
                        Next
                        a = a / ParametriATT.GGBaseADX
                        VettDatiGiorno(t).MediaM1 = a
                    Else
                        a = 2 / (ParametriATT.GGBaseADX + 1)
                        VettDatiGiorno(t).MediaM1 = a * VettDatiGiorno(t).MediaM1 + (1 - a) * VettDatiGiorno(t - 1).MediaM1
                    End If
                Else
                    VettDatiGiorno(t).MediaM1 = VettDatiGiorno(1).MediaM1
                End If
            Next

            For t = 1 To numval
                If t > ParametriATT.GGBaseADX - 1 Then
                    If t = ParametriATT.GGBaseADX Then
                        a = 0
                        For i = 1 To ParametriATT.GGBaseADX
                            a = a + VettDatiGiorno(i).MediaM2
                        Next
                        a = a / ParametriATT.GGBaseADX
                        VettDatiGiorno(t).MediaM2 = a
                    Else
                        a = 2 / (ParametriATT.GGBaseADX + 1)
                        VettDatiGiorno(t).MediaM2 = a * VettDatiGiorno(t).MediaM2 + (1 - a) * VettDatiGiorno(t - 1).MediaM2
                    End If
                Else
                    VettDatiGiorno(t).MediaM2 = VettDatiGiorno(1).MediaM2
                End If
            Next

            For t = 1 To numval
                lim = VettDatiGiorno(t).MediaM1
                tot = VettDatiGiorno(t).MediaM2

                ' The spread ratio compares the two smoothed moves. Values of 30 and 10 give 20 /
                ' 40 * 100 = 50. A zero sum skips the division.
                If t > ParametriATT.GGBaseADX - 1 And (lim + tot) <> 0 Then
                    VettDatiGiorno(t).Indicatore = Math.Abs(lim - tot) / (lim + tot) * 100
                Else
                    ' Day 1 is forced to 0 first, so the warm-up days and zero-sum days copy 0.
                    If t = 1 Then VettDatiGiorno(1).Indicatore = 0
                    VettDatiGiorno(t).Indicatore = VettDatiGiorno(1).Indicatore

                End If
            Next

            ' The ratio is smoothed in place with the same period GGBaseADX. Only this final
            ' series feeds the range scan.
            For t = 1 To numval
                If t > ParametriATT.GGBaseADX - 1 Then
                    If t = ParametriATT.GGBaseADX Then
                        a = 0
                        For i = 1 To ParametriATT.GGBaseADX
                            a = a + VettDatiGiorno(i).Indicatore
                        Next
                        a = a / ParametriATT.GGBaseADX
                        VettDatiGiorno(t).Indicatore = a
                    Else
                        a = 2 / (ParametriATT.GGBaseADX + 1)
                        VettDatiGiorno(t).Indicatore = a * VettDatiGiorno(t).Indicatore + (1 - a) * VettDatiGiorno(t - 1).Indicatore
                    End If
                Else
                    VettDatiGiorno(t).Indicatore = VettDatiGiorno(1).Indicatore
                End If
                If t >= numval - numval2 Then
                    If VettDatiGiorno(t).Indicatore < minind And VettDatiGiorno(t).Indicatore <> 0 Then minind = VettDatiGiorno(t).Indicatore
                    If VettDatiGiorno(t).Indicatore > maxind Then maxind = VettDatiGiorno(t).Indicatore
                End If
            Next


            ' The signal average uses GGMediaADX, applied on top of the already smoothed series.
            For t = 1 To numval
                If t > ParametriATT.GGMediaADX - 1 Then
                    If t = ParametriATT.GGMediaADX Then
                        a = 0
                        For i = 1 To ParametriATT.GGMediaADX
                            a = a + VettDatiGiorno(i).Indicatore
                        Next
                        a = a / ParametriATT.GGMediaADX
                        VettDatiGiorno(t).IndicatoreMM = a
                    Else
                        a = 2 / (ParametriATT.GGMediaADX + 1)
                        VettDatiGiorno(t).IndicatoreMM = a * VettDatiGiorno(t).Indicatore + (1 - a) * VettDatiGiorno(t - 1).IndicatoreMM
                    End If
                Else
                    VettDatiGiorno(t).IndicatoreMM = VettDatiGiorno(1).Indicatore
                End If

                If t >= numval - numval2 Then
                    If VettDatiGiorno(t).IndicatoreMM < minind And VettDatiGiorno(t).IndicatoreMM <> 0 Then minind = VettDatiGiorno(t).IndicatoreMM
                    If VettDatiGiorno(t).IndicatoreMM > maxind Then maxind = VettDatiGiorno(t).IndicatoreMM
                End If
            Next

            If minind = 10 ^ 9 And maxind = 0 Then
                maxind = 5
                minind = -5
            End If

            indpr = VettDatiGiorno(ik).Indicatore
            mmipr = VettDatiGiorno(ik).IndicatoreMM

            scalayi = (maxind - minind) / hind

            If ParametriATT.AttivazioneTSSec = True And GraficoAvanzato.TSSecondarioPlot <> 0 Then

                ' The warm-up is the larger of the two ADX periods.
                GGMaxTS = ParametriATT.GGBaseADX
                If GGMaxTS < ParametriATT.GGMediaADX Then GGMaxTS = ParametriATT.GGMediaADX

                k1 = 0

                For t = 2 To numval

                    If t <= GGMaxTS Then
                        VettDatiGiorno(t).SegnaliTS = -1
                    ElseIf VettDatiGiorno(t - 1).Indicatore < VettDatiGiorno(t - 1).IndicatoreMM And VettDatiGiorno(t).Indicatore > VettDatiGiorno(t).IndicatoreMM Then
                        ' The threshold is relative to the raw maxind, and the codes are 100000000
                        ' and 200000000.
                        If Math.Abs(VettDatiGiorno(t).IndicatoreMM) >= ParametriATT.TSSecSogliaPercADX / 100 * maxind Then
                            VettDatiGiorno(t).SegnaliTS += 100000000
                            k1 = 1
                        End If
                    ElseIf (VettDatiGiorno(t - 1).Indicatore > VettDatiGiorno(t - 1).IndicatoreMM And VettDatiGiorno(t).Indicatore < VettDatiGiorno(t).IndicatoreMM) Then
                        If (k1 = 1) Or (k1 = 1 And Math.Abs(VettDatiGiorno(t).IndicatoreMM) >= ParametriATT.TSSecSogliaPercADX / 100 * maxind) Then
                            VettDatiGiorno(t).SegnaliTS += 200000000
                            k1 = 0
                        End If
                    End If

                Next

            End If

        End If

    End Sub

End Class
