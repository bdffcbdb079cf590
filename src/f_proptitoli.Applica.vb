' The OK button writes the changes chosen on this form to records of the Titoli table, and the
' check boxes ch_applica06 to ch_applica40 keep their captions in step with their state. After the
' user confirms, OK_Click enters a busy state with CursorOff and a wait cursor. It then takes one
' of two paths. If r_paniere is checked, it reads every Titoli row whose Paniere matches c_paniere
' through DBConnessione2 and calls SQLUpdateTitoli once per RN. Otherwise it makes a single
' SQLUpdateTitoli(0) call. A Finally block ends the busy state through CursorOn, and the shared
' fscegli is set to 0 only when the whole run completes normally.
Imports System.Data.OleDb


Partial Public Class f_proptitoli
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Each ch_applica handler from 06 to 40 follows this same rule: the caption shows "Si" when
    ''' the box is checked and "No" when it is not. The captions therefore show the checked state as
    ''' text, and each box changes only its own caption.
    ''' </summary>
    Private Sub ch_applica06_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica06.CheckedChanged
        ' WinForms raises CheckedChanged whenever Checked changes, including when code sets
        ' Checked, so the caption also follows changes made in code, not just clicks. It does not
        ' fire when a box is set to the value it already holds, so in that case the caption keeps
        ' its design-time text.
        If ch_applica06.Checked = True Then
            ch_applica06.Text = "Si"
        Else
            ch_applica06.Text = "No"
        End If
    End Sub

    Private Sub ch_applica07_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica07.CheckedChanged
        If ch_applica07.Checked = True Then
            ch_applica07.Text = "Si"
        Else
            ch_applica07.Text = "No"
        End If
    End Sub

    Private Sub ch_applica08_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica08.CheckedChanged
        If ch_applica08.Checked = True Then
            ch_applica08.Text = "Si"
        Else
            ch_applica08.Text = "No"
        End If
    End Sub

    Private Sub ch_applica09_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica09.CheckedChanged
        If ch_applica09.Checked = True Then
            ch_applica09.Text = "Si"
        Else
            ch_applica09.Text = "No"
        End If
    End Sub

    Private Sub ch_applica10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica10.CheckedChanged
        If ch_applica10.Checked = True Then
            ch_applica10.Text = "Si"
        Else
            ch_applica10.Text = "No"
        End If
    End Sub

    Private Sub ch_applica11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica11.CheckedChanged
        If ch_applica11.Checked = True Then
            ch_applica11.Text = "Si"
        Else
            ch_applica11.Text = "No"
        End If
    End Sub

    Private Sub ch_applica12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica12.CheckedChanged
        If ch_applica12.Checked = True Then
            ch_applica12.Text = "Si"
        Else
            ch_applica12.Text = "No"
        End If
    End Sub

    Private Sub ch_applica13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica13.CheckedChanged
        If ch_applica13.Checked = True Then
            ch_applica13.Text = "Si"
        Else
            ch_applica13.Text = "No"
        End If
    End Sub

    Private Sub ch_applica14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica14.CheckedChanged
        If ch_applica14.Checked = True Then
            ch_applica14.Text = "Si"
        Else
            ch_applica14.Text = "No"
        End If
    End Sub

    Private Sub ch_applica15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica15.CheckedChanged
        If ch_applica15.Checked = True Then
            ch_applica15.Text = "Si"
        Else
            ch_applica15.Text = "No"
        End If
    End Sub


    Private Sub ch_applica16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica16.CheckedChanged
        If ch_applica16.Checked = True Then
            ch_applica16.Text = "Si"
        Else
            ch_applica16.Text = "No"
        End If
    End Sub

    Private Sub ch_applica17_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica17.CheckedChanged
        If ch_applica17.Checked = True Then
            ch_applica17.Text = "Si"
        Else
            ch_applica17.Text = "No"
        End If
    End Sub

    Private Sub ch_applica18_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica18.CheckedChanged
        If ch_applica18.Checked = True Then
            ch_applica18.Text = "Si"
        Else
            ch_applica18.Text = "No"
        End If
    End Sub

    Private Sub ch_applica19_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica19.CheckedChanged
        If ch_applica19.Checked = True Then
            ch_applica19.Text = "Si"
        Else
            ch_applica19.Text = "No"
        End If
    End Sub

    Private Sub ch_applica20_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica20.CheckedChanged
        If ch_applica20.Checked = True Then
            ch_applica20.Text = "Si"
        Else
            ch_applica20.Text = "No"
        End If
    End Sub

    Private Sub ch_applica21_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica21.CheckedChanged
        If ch_applica21.Checked = True Then
            ch_applica21.Text = "Si"
        Else
            ch_applica21.Text = "No"
        End If
    End Sub

    Private Sub ch_applica22_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica22.CheckedChanged
        If ch_applica22.Checked = True Then
            ch_applica22.Text = "Si"
        Else
            ch_applica22.Text = "No"
        End If
    End Sub

    Private Sub ch_applica23_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica23.CheckedChanged
        If ch_applica23.Checked = True Then
            ch_applica23.Text = "Si"
        Else
            ch_applica23.Text = "No"
        End If
    End Sub

    Private Sub ch_applica24_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica24.CheckedChanged
        If ch_applica24.Checked = True Then
            ch_applica24.Text = "Si"
        Else
            ch_applica24.Text = "No"
        End If
    End Sub

    Private Sub ch_applica25_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica25.CheckedChanged
        If ch_applica25.Checked = True Then
            ch_applica25.Text = "Si"
        Else
            ch_applica25.Text = "No"
        End If
    End Sub

    Private Sub ch_applica26_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica26.CheckedChanged
        If ch_applica26.Checked = True Then
            ch_applica26.Text = "Si"
        Else
            ch_applica26.Text = "No"
        End If
    End Sub

    Private Sub ch_applica27_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica27.CheckedChanged
        If ch_applica27.Checked = True Then
            ch_applica27.Text = "Si"
        Else
            ch_applica27.Text = "No"
        End If
    End Sub

    Private Sub ch_applica28_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica28.CheckedChanged
        If ch_applica28.Checked = True Then
            ch_applica28.Text = "Si"
        Else
            ch_applica28.Text = "No"
        End If
    End Sub

    Private Sub ch_applica29_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica29.CheckedChanged
        If ch_applica29.Checked = True Then
            ch_applica29.Text = "Si"
        Else
            ch_applica29.Text = "No"
        End If
    End Sub

    Private Sub ch_applica30_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica30.CheckedChanged
        If ch_applica30.Checked = True Then
            ch_applica30.Text = "Si"
        Else
            ch_applica30.Text = "No"
        End If
    End Sub

    Private Sub ch_applica31_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica31.CheckedChanged
        If ch_applica31.Checked = True Then
            ch_applica31.Text = "Si"
        Else
            ch_applica31.Text = "No"
        End If
    End Sub

    Private Sub ch_applica32_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica32.CheckedChanged
        If ch_applica32.Checked = True Then
            ch_applica32.Text = "Si"
        Else
            ch_applica32.Text = "No"
        End If
    End Sub

    Private Sub ch_applica33_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica33.CheckedChanged
        If ch_applica33.Checked = True Then
            ch_applica33.Text = "Si"
        Else
            ch_applica33.Text = "No"
        End If
    End Sub

    Private Sub ch_applica34_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica34.CheckedChanged
        If ch_applica34.Checked = True Then
            ch_applica34.Text = "Si"
        Else
            ch_applica34.Text = "No"
        End If
    End Sub

    Private Sub ch_applica35_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica35.CheckedChanged
        If ch_applica35.Checked = True Then
            ch_applica35.Text = "Si"
        Else
            ch_applica35.Text = "No"
        End If
    End Sub

    Private Sub ch_applica36_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica36.CheckedChanged
        If ch_applica36.Checked = True Then
            ch_applica36.Text = "Si"
        Else
            ch_applica36.Text = "No"
        End If
    End Sub

    Private Sub ch_applica37_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica37.CheckedChanged
        If ch_applica37.Checked = True Then
            ch_applica37.Text = "Si"
        Else
            ch_applica37.Text = "No"
        End If
    End Sub

    Private Sub ch_applica38_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica38.CheckedChanged
        If ch_applica38.Checked = True Then
            ch_applica38.Text = "Si"
        Else
            ch_applica38.Text = "No"
        End If
    End Sub

    Private Sub ch_applica39_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica39.CheckedChanged
        If ch_applica39.Checked = True Then
            ch_applica39.Text = "Si"
        Else
            ch_applica39.Text = "No"
        End If
    End Sub

    ''' <summary>
    ''' This is the last box in the series. A new box added after it needs its own handler of the
    ''' same form, or its caption will stay at its design-time text.
    ''' </summary>
    Private Sub ch_applica40_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica40.CheckedChanged
        If ch_applica40.Checked = True Then
            ch_applica40.Text = "Si"
        Else
            ch_applica40.Text = "No"
        End If
    End Sub

    ''' <summary>
    ''' Runs the update after confirmation, either once per matching Titoli row or in a single call,
    ''' with a progress bar and busy state around the work.
    ''' </summary>
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Dim ricmerc As OleDbDataAdapter
        Dim cmd As OleDbCommand
        Dim dtsmerc As DataSet
        Dim rowmerc As DataRow
        Dim barra As String
        ' This one-element array holds the single value that SetParSQL places into the %s slot of
        ' the query.
        Dim par(0) As String


        ' A result of 0 means the user declined. The method then returns before CursorOff, so
        ' nothing needs undoing, and fscegli keeps its current value.
        If SeiSicuroNo("Vuoi veramente applicare le modifiche selezionate ai Titoli ?") = 0 Then
            Exit Sub
        End If

        ' This message is handed to CursorOff for display while the update runs.
        barra = "Aggiornamento dei Titoli in corso ..."
        ' This must stay paired with CursorOn further down. Any new Exit Sub added between the two
        ' has to stay inside the Try block, or the busy state is never cleared.
        CursorOff(barra)
        ' The Finally block puts this wait cursor back to Default, even if the update throws.
        Cursor.Current = Cursors.WaitCursor
        Try

        ' With r_paniere checked, SQLUpdateTitoli runs once per matching row, with that row's RN.
        ' Otherwise it runs exactly once, with 0.
        If r_paniere.Checked = True Then
            ' cmdsql is not declared in this method. It is assigned here and then passed with par
            ' to SetParSQL, which gets the %s placeholder filled. RN is the column the loop needs,
            ' and Paniere is selected alongside it.
            cmdsql = "SELECT Paniere, RN FROM Titoli WHERE Paniere=%s "

            ' The text from c_paniere goes through ClearPercent before it is used as the value for
            ' the placeholder.
            par(0) = ClearPercent(c_paniere.Text)

            SetParSQL(cmdsql, par)

            ' The query runs on DBConnessione2 as plain command text, so it contains whatever
            ' cmdsql holds after SetParSQL.
            cmd = New OleDbCommand
            With cmd
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
            End With

            ' The adapter only reads here. Fill opens the connection if it is closed and closes it
            ' again when done.
            ricmerc = New OleDbDataAdapter
            ricmerc.SelectCommand = cmd

            dtsmerc = New System.Data.DataSet
            ' Fill puts the result rows into Tables(0) of the new DataSet, which the count check
            ' and the loop then read.
            ricmerc.Fill(dtsmerc)


            ' If no row matches, no record is updated and the progress bar is never advanced on
            ' this path.
            If dtsmerc.Tables(0).Rows.Count > 0 Then

                For Each rowmerc In dtsmerc.Tables(0).Rows
                    ' Each RN is passed as it comes from the DataRow, one call per row, in the
                    ' order the query returned them.
                    SQLUpdateTitoli(rowmerc("RN"))
                    ' Each row adds an equal share of 99. For example, with 4 rows each call
                    ' passes 99 / 4 = 24.75, and the four calls add up to 99.
                    ValBarraAvanzamento(99 / dtsmerc.Tables(0).Rows.Count)
                Next rowmerc
            End If
            ' Dropping these references ends this method's use of the adapter, command and data
            ' set. It does not affect DBConnessione2.
            dtsmerc = Nothing
            ricmerc = Nothing
            cmd = Nothing
        Else
            ' The single call with 0 sits between two steps of 50, so the values passed on this
            ' path add up to 100.
            ValBarraAvanzamento(50)
            SQLUpdateTitoli(0)
            ValBarraAvanzamento(50)
        End If

        Finally
        ' This runs whether the try body finishes normally or throws, for example from Fill or
        ' from SQLUpdateTitoli.
        Cursor.Current = Cursors.Default

        ' CursorOn closes the busy state that CursorOff opened before the Try block.
        CursorOn()
        End Try
        ' This line runs only when the Try block finishes without an exception. An exception still
        ' propagates after Finally and skips it, as does the early return when the user declines.
        fscegli = 0


    End Sub


End Class
