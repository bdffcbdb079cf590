' Writes the settings chosen on this form back to the Titoli table as one UPDATE statement, built
' at run time and executed against DBConnessione2. Each ch_applicaNN checkbox gates one group of
' columns, so only ticked groups reach the SET clause and all other columns keep their stored
' values. Every column is added as a fragment with a %s, %b or %n marker, passed to SetParSQL with
' a one-element value array, and appended to s_sql. Cancel closes the form without calling
' SQLUpdateTitoli, so nothing is written.
Imports System.Drawing.Printing

Partial Public Class f_proptitoli
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds and runs the UPDATE for the row whose RN equals titolorn, or for every row of Titoli
    ''' when titolorn is 0. Text fields use %s and go through Trim, CheckBlankSQL and ClearPercent.
    ''' Checkboxes use %b with a negated CheckState. Numeric text boxes use %n with Val. The method
    ''' returns without touching the database when no group is ticked.
    ''' </summary>
    Public Sub SQLUpdateTitoli(ByVal titolorn As Long)
        Dim sqlupdatecomm As System.Data.OleDb.OleDbCommand
        Dim s_sql As String
        Dim ps_sql As String
        Dim ws_sql As String
        ' This single-slot array is re-dimensioned before each fragment. ReDim without Preserve
        ' drops the previous value, so no fragment can pick up a leftover value from an earlier
        ' one.
        Dim wf_par() As String

        ' s_sql accumulates "column=value, " pieces after this prefix. The trailing ", " is
        ' removed only once all groups have been checked.
        s_sql = "UPDATE Titoli SET "
        ' ps_sql also acts as a flag. It is set only inside a ticked group, so if it is still
        ' empty after the last group, no column was selected and the method exits before executing
        ' anything.
        ps_sql = ""

        If Me.ch_applica00.Checked Then
            ps_sql = "Tipo=%s, "
            ReDim wf_par(0)
            ' The value is trimmed first and then passed through CheckBlankSQL and ClearPercent
            ' before SetParSQL puts it into the %s fragment. The same chain is used for every text
            ' column below.
            wf_par(0) = ClearPercent(CheckBlankSQL(Trim(combo1.Text)))
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If

        If Me.ch_applica01.Checked Then
            ps_sql = "Paniere=%s, "
            ReDim wf_par(0)
            wf_par(0) = ClearPercent(CheckBlankSQL(Trim(combo2.Text)))
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If

        If Me.ch_applica02.Checked Then
            ps_sql = "Commento=%s, "
            ReDim wf_par(0)
            wf_par(0) = ClearPercent(CheckBlankSQL(Trim(t_commento.Text)))
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If

        ' The five alarm groups that follow, 03 to 08, follow the same checkbox pattern, each
        ' writing one flag column from its own checkbox.
        If Me.ch_applica03.Checked Then
            ps_sql = "AllarmeSL=%b, "
            ReDim wf_par(0)
            ' CheckState is an Integer-based enum, so Val gives 0 for Unchecked, 1 for Checked and
            ' 2 for Indeterminate. Negating it stores 0 for unchecked and -1 for checked, which
            ' matches Visual Basic's numeric value of True. The Double result is converted to a
            ' string, because wf_par is a String array.
            wf_par(0) = -Val(ck_stoploss.CheckState)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If

        If Me.ch_applica04.Checked Then
            ps_sql = "AllarmeTP=%b, "
            ReDim wf_par(0)
            wf_par(0) = -Val(ck_takeprofit.CheckState)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If

        If Me.ch_applica05.Checked Then
            ps_sql = "AllarmePerfUp=%b, "
            ReDim wf_par(0)
            wf_par(0) = -Val(ck_ptlrialzo.CheckState)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If

        If Me.ch_applica06.Checked Then
            ps_sql = "AllarmePerfDown=%b, "
            ReDim wf_par(0)
            wf_par(0) = -Val(ck_ptlribasso.CheckState)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If

        If Me.ch_applica07.Checked Then
            ps_sql = "AllarmeTSPr=%b, "
            ReDim wf_par(0)
            wf_par(0) = -Val(ck_tsprimario.CheckState)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If

        If Me.ch_applica08.Checked Then
            ps_sql = "AllarmeTSSec=%b, "
            ReDim wf_par(0)
            wf_par(0) = -Val(ck_tssecondario.CheckState)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If


        ' This group sits between 08 and 09 but is numbered 27. Its place in the SET list does not
        ' affect the result, because SET assignments are independent.
        If Me.ch_applica27.Checked Then
            ps_sql = "TipoMetastock=%b, "
            ReDim wf_par(0)
            wf_par(0) = -Val(Me.ck_metastock.CheckState)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql

            ' The file column is cleared only when this group is applied and the box is unchecked.
            ' A ticked box leaves FileMetastock as it is stored.
            If Me.ck_metastock.CheckState = CheckState.Unchecked Then
                ps_sql = "FileMetastock=%s, "
                ReDim wf_par(0)
                ' The cleared value is a single space rather than an empty string. It goes through
                ' SetParSQL without the CheckBlankSQL/ClearPercent chain used for typed text.
                wf_par(0) = " "
                SetParSQL(ps_sql, wf_par)
                s_sql = s_sql + ps_sql
            End If
        End If

        If Me.ch_applica09.Checked Then
            ps_sql = "FlagTrading=%b, "
            ReDim wf_par(0)
            wf_par(0) = -Val(ck_trading.CheckState)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If

        ' Ticker1 to Ticker6, groups 10 to 15, each write one text column from the matching
        ' t_tickerN box in the same way.
        If Me.ch_applica10.Checked Then
            ps_sql = "Ticker1=%s, "
            ReDim wf_par(0)
            wf_par(0) = ClearPercent(CheckBlankSQL(Trim(Me.t_ticker1.Text)))
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If

        If Me.ch_applica11.Checked Then

            ps_sql = "Ticker2=%s, "
            ReDim wf_par(0)
            wf_par(0) = ClearPercent(CheckBlankSQL(Trim(Me.t_ticker2.Text)))
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If

        If Me.ch_applica12.Checked Then
            ps_sql = "Ticker3=%s, "
            ReDim wf_par(0)
            wf_par(0) = ClearPercent(CheckBlankSQL(Trim(Me.t_ticker3.Text)))
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If

        If Me.ch_applica13.Checked Then
            ps_sql = "Ticker4=%s, "
            ReDim wf_par(0)
            wf_par(0) = ClearPercent(CheckBlankSQL(Trim(Me.t_ticker4.Text)))
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If

        If Me.ch_applica14.Checked Then
            ps_sql = "Ticker5=%s, "
            ReDim wf_par(0)
            wf_par(0) = ClearPercent(CheckBlankSQL(Trim(Me.t_ticker5.Text)))
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If

        If Me.ch_applica15.Checked Then

            ps_sql = "Ticker6=%s, "
            ReDim wf_par(0)
            wf_par(0) = ClearPercent(CheckBlankSQL(Trim(Me.t_ticker6.Text)))
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If

        ' Aux1 is filled from combo4, even though the combo numbering elsewhere does not follow
        ' the group numbering.
        If Me.ch_applica16.Checked Then
            ps_sql = "Aux1=%s, "
            ReDim wf_par(0)
            wf_par(0) = ClearPercent(CheckBlankSQL(Trim(Me.combo4.Text)))
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If

        ' Groups 17 to 19 each pair an on/off flag with a day count. A single tick writes both
        ' columns, so the flag and its period cannot be updated separately.
        If Me.ch_applica17.Checked Then
            ps_sql = "AttivazioneMM1=%b, "
            ReDim wf_par(0)
            wf_par(0) = -Val(ck_mm1.CheckState)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql

            ps_sql = "GGMediaM1=%n, "
            ReDim wf_par(0)
            ' Val reads the leading digits and ignores the rest. For example, "20" gives 20,
            ' "20gg" gives 20, and an empty box gives 0, so a blank period is written as 0 rather
            ' than skipped.
            wf_par(0) = Val(Me.t_ggmm1.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If

        If Me.ch_applica18.Checked Then
            ps_sql = "AttivazioneMM2=%b, "
            ReDim wf_par(0)
            wf_par(0) = -Val(ck_mm2.CheckState)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql

            ps_sql = "GGMediaM2=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(Me.t_ggmm2.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If

        If Me.ch_applica19.Checked Then
            ps_sql = "AttivazioneMM3=%b, "
            ReDim wf_par(0)
            wf_par(0) = -Val(Me.ck_mm3.CheckState)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql

            ps_sql = "GGMediaM3=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(Me.t_ggmm3.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If

        ' Both the base day count and the standard-deviation multiplier come from free text. A
        ' value such as "2.5" parses to 2.5, while "2,5" stops at the comma and gives 2, because
        ' Val accepts only a period as the decimal separator.
        If Me.ch_applica20.Checked Then
            ps_sql = "GGBaseBollinger=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(Me.t_ggbb.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql

            ps_sql = "NSTDDEVBollinger=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(Me.t_ndevstd.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If

        If Me.ch_applica21.Checked Then
            ps_sql = "GGMediaVolume=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(Me.t_ggvol.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql

        End If

        ' Groups 22 to 26 write text-only columns: PreferenzaTS from combo3, and two pairs of
        ' operativity/note fields from c_note1/t_note1 and c_note2/t_note2.
        If Me.ch_applica22.Checked Then
            ps_sql = "PreferenzaTS=%s, "
            ReDim wf_par(0)
            wf_par(0) = ClearPercent(CheckBlankSQL(Trim(Me.combo3.Text)))
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If


        If Me.ch_applica23.Checked Then
            ps_sql = "OperativitaBreve=%s, "
            ReDim wf_par(0)
            wf_par(0) = ClearPercent(CheckBlankSQL(Trim(Me.c_note1.Text)))
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If

        If Me.ch_applica24.Checked Then
            ps_sql = "NoteBreve=%s, "
            ReDim wf_par(0)
            wf_par(0) = ClearPercent(CheckBlankSQL(Trim(Me.t_note1.Text)))
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If

        If Me.ch_applica25.Checked Then
            ps_sql = "OperativitaLungo=%s, "
            ReDim wf_par(0)
            wf_par(0) = ClearPercent(CheckBlankSQL(Trim(Me.c_note2.Text)))
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If

        If Me.ch_applica26.Checked Then
            ps_sql = "NoteLungo=%s, "
            ReDim wf_par(0)
            wf_par(0) = ClearPercent(CheckBlankSQL(Trim(Me.t_note2.Text)))
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If

        ' Groups 28 to 35 each write a base period and, where present, a moving-average period for
        ' one indicator. 30 and 33 write only the average column.
        If Me.ch_applica28.Checked Then
            ps_sql = "GGBaseRSI=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(Me.t_ggrsi.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql

            ps_sql = "GGMediaMRSI=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(Me.t_ggmmrsi.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If

        If Me.ch_applica29.Checked Then
            ps_sql = "GGBaseROC=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(Me.t_ggroc.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
            ps_sql = "GGMediaMROC=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(Me.t_ggmmroc.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If

        If Me.ch_applica30.Checked Then
            ps_sql = "GGMediaMMACD=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(Me.t_ggmmmacd.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If


        If Me.ch_applica31.Checked Then
            ps_sql = "GGPistaC=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(Me.t_ggpc.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
            ps_sql = "GGMediaPistaC=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(Me.t_ggmmpc.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If


        If Me.ch_applica32.Checked Then
            ps_sql = "GGBaseStocastico=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(Me.t_ggsto.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
            ps_sql = "GGMediaStocastico=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(Me.t_ggmmsto.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If


        If Me.ch_applica33.Checked Then
            ps_sql = "GGMediaOBV=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(Me.t_ggmmobv.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If


        If Me.ch_applica34.Checked Then
            ps_sql = "GGBaseVolatilita=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(Me.t_ggvs.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
            ps_sql = "GGMediaVolatilita=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(Me.t_ggmmvs.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If


        If Me.ch_applica35.Checked Then
            ps_sql = "GGBaseADX=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(Me.t_ggadx.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
            ps_sql = "GGMediaADX=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(Me.t_ggmmadx.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If


        ' Groups 36 and 38 store the activation flags on their own, while 37 and 39 store the
        ' parameters. The flags and their settings can therefore be applied independently, unlike
        ' the moving-average groups above.
        If Me.ch_applica36.Checked Then
            ps_sql = "AttivazioneTSPr=%b, "
            ReDim wf_par(0)
            wf_par(0) = -Val(ch_AttivaTSPR.CheckState)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If
        ' One tick writes both TSPr moving-average periods, from t_tsprggmm1 and t_tsprggmm2.
        If Me.ch_applica37.Checked Then
            'TSPrGGMediaM1
            ps_sql = "TSPrGGMediaM1=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(Me.t_tsprggmm1.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
            ps_sql = "TSPrGGMediaM2=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(Me.t_tsprggmm2.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If


        If Me.ch_applica38.Checked Then
            ps_sql = "AttivazioneTSSec=%b, "
            ReDim wf_par(0)
            wf_par(0) = -Val(ch_AttivaTSSEC.CheckState)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If


        ' This single group writes eight percentage thresholds at once, one per indicator, each
        ' parsed with Val. Any box left empty is stored as 0.
        If Me.ch_applica39.Checked Then
            ps_sql = "TSSecSogliaPercRSI=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(t_sogliarsi.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql

            ps_sql = "TSSecSogliaPercROC=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(t_sogliaroc.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql

            ps_sql = "TSSecSogliaPercMACD=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(t_sogliamacd.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql

            ps_sql = "TSSecSogliaPercPC=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(t_sogliapc.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql

            ps_sql = "TSSecSogliaPercStocastico=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(t_sogliasto.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql

            ps_sql = "TSSecSogliaPercOBV=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(t_sogliaobv.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql

            ps_sql = "TSSecSogliaPercVolatilita=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(t_sogliavol.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql

            ps_sql = "TSSecSogliaPercADX=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(t_sogliaadx.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If


        ' The trailing stop-loss flag, its threshold and its day count are applied together from
        ' one tick.
        If Me.ch_applica40.Checked Then
            ps_sql = "AllarmeTSL=%b, "
            ReDim wf_par(0)
            wf_par(0) = -Val(Me.ck_trailstoploss.CheckState)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql

            ps_sql = "TSLSoglia=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(Me.t_tslsoglia.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql

            ps_sql = "TSLNumGG=%n, "
            ReDim wf_par(0)
            wf_par(0) = Val(Me.t_tslnumgg.Text)
            SetParSQL(ps_sql, wf_par)
            s_sql = s_sql + ps_sql
        End If

        ' ps_sql holds the last fragment added, so it is non-empty exactly when at least one group
        ' ran. With nothing ticked, s_sql would be a bare "UPDATE Titoli SET ", and the method
        ' leaves before sending it.
        If ps_sql = "" Then Exit Sub
        ' Removes the final ", " left by the last fragment. For example, "UPDATE Titoli SET
        ' Tipo=x, Paniere=y, " (length L) becomes its first L-2 characters, ending at "y".
        s_sql = Mid(s_sql, 1, Len(s_sql) - 2)

        ' A titolorn of 0 adds no WHERE clause, so the statement updates every row in Titoli with
        ' the ticked values. Any other value limits it to the row whose RN matches.
        If titolorn <> 0 Then
            ws_sql = " WHERE RN=%n "
            ReDim wf_par(0)
            ' The Long is stored into the String array and substituted through the %n marker, like
            ' the other numeric values.
            wf_par(0) = titolorn
            SetParSQL(ws_sql, wf_par)
            s_sql = s_sql + ws_sql
        End If

        sqlupdatecomm = New OleDb.OleDbCommand

        With sqlupdatecomm
            ' ExecuteNonQuery needs DBConnessione2 to be open already. This method neither opens
            ' nor closes it, so the connection state is managed by the caller.
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = s_sql
            ' Any OleDb error raised here is not caught in this method and propagates to the
            ' caller.
            .ExecuteNonQuery()
        End With
        sqlupdatecomm = Nothing

    End Sub

    ''' <summary>
    ''' Closes the form without running SQLUpdateTitoli, so none of the edited values are saved.
    ''' </summary>
    Private Sub Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub


#Region " Codice generato da Progettazione Windows Form "

    'Richiesto da Progettazione Windows Form
#End Region

End Class
