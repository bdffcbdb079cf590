' Drives the main form's timed Yahoo downloads, refreshes its list-selection combos and saves
' window layout on close. Each timer tick updates the clock label, then checks two independent
' schedules (a repeating cycle limited by weekday and time window, and a once-daily launch at a
' set minute), both calling EODDownload_Click. The oralancio and eodagg fields carry state between
' ticks. On Error Resume Next in every handler means a failing step is skipped silently and the
' rest still runs.
Imports System
Imports System.Math
Imports System.Object
Imports System.IO
Imports Ionic.Zip
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer1.Tick
        On Error Resume Next
        Orario.Text = Format(Now, "ddd dd MMM  HH:mm")
        ' And binds tighter than Or, so this reads (weekday limit on and not Sunday and not
        ' Saturday) or limit off; Weekday with Sunday first returns 1 for Sunday and 7 for
        ' Saturday, matching those enum values.
        If PreferenzeGenerali.YahooTemporizzaLimitaFeriali <> 0 And Weekday(Now, FirstDayOfWeek.Sunday) <> FirstDayOfWeek.Sunday And Weekday(Now, FirstDayOfWeek.Sunday) <> FirstDayOfWeek.Saturday Or PreferenzeGenerali.YahooTemporizzaLimitaFeriali = 0 Then
            If PreferenzeGenerali.YahooTemporizzaLimitaIntervallo <> 0 And Now >= Today + CDate(PreferenzeGenerali.YahooTemporizzaLimitaIntervalloDalle).TimeOfDay And Now <= Today + CDate(PreferenzeGenerali.YahooTemporizzaLimitaIntervalloAlle).TimeOfDay Or PreferenzeGenerali.YahooTemporizzaLimitaIntervallo = 0 Then
                ' Fires once the cycle has fully elapsed since the last run: with 15 minutes and
                ' oralancio at 10:00, the first tick after 10:15 qualifies.
                If DateAdd("n", PreferenzeGenerali.YahooTemporizzaCiclaMinuti, oralancio) < Now Then
                    ' oralancio is reset even when the repeat menu item is unchecked, so the cycle
                    ' keeps counting either way.
                    oralancio = Now
                    If RipetiCiclicamenteIlDownloadToolStripMenuItem.Checked Then EODDownload_Click(Nothing, Nothing)
                    Application.DoEvents()
                End If
            End If
        End If
        ' Empty branches skip the daily launch when it is disabled or on weekends.
        If PreferenzeGenerali.YahooTemporizzaLancioGiornaliero = 0 Then
        ElseIf Weekday(Now, FirstDayOfWeek.Sunday) = FirstDayOfWeek.Sunday Then
        ElseIf Weekday(Now, FirstDayOfWeek.Sunday) = FirstDayOfWeek.Saturday Then
        ElseIf Format(Now, "HH:mm") = Format(CDate(PreferenzeGenerali.YahooTemporizzaLancioGiornalieroAlle), "HH:mm") Then
            ' The clock string matches on every tick within that minute, so eodagg limits the
            ' launch to once; any later minute on a weekday clears it for the next day.
            If Not eodagg = True Then
                eodagg = True
                EODDownload_Click(Nothing, Nothing)
                Application.DoEvents()
            End If
        Else
            eodagg = False
        End If
    End Sub


    Friend Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        On Error Resume Next
        Me.c_Storicallista.Items.Clear()
        Me.c_EODlista.Items.Clear()
        ' A blank first entry lets the combos show no selection.
        Me.c_Storicallista.Items.Add(" ")
        Me.c_EODlista.Items.Add(" ")
        Dim ss As String
        Dim sss As String
        For Each sss In My.Computer.FileSystem.GetFiles((path_db & "Liste Titoli Yahoo"), Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, New String() {"*.lis"})
            ' Mid is 1-based, so +2 skips the folder path and its separator; the next line drops
            ' the four-character ".lis" suffix, turning "...\Liste Titoli Yahoo\ABC.lis" into
            ' "ABC".
            ss = Mid(Trim(sss), Len(path_db & "Liste Titoli Yahoo") + 2)
            ss = Mid(ss, 1, Len(Trim(ss)) - 4)
            Me.c_Storicallista.Items.Add(ss)
            Me.c_EODlista.Items.Add(ss)
        Next
        Me.c_Storicallista.Text = PreferenzeGenerali.YahooStoriciListaTitoli
        Me.c_EODlista.Text = PreferenzeGenerali.YahooEODListaTitoli
    End Sub

    ' On FormClosing, while every window is still open (Mono's Application.Exit raises no FormClosed).
    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FormClosing
        On Error Resume Next
        ' Bounds of a minimized window are not saved, leaving the last normal ones in place.
        If Me.WindowState <> FormWindowState.Minimized Then
            SaveSetting(My.Application.Info.Title, "Settings", "MainLeft", Me.Left)
            SaveSetting(My.Application.Info.Title, "Settings", "MainTop", Me.Top)
            SaveSetting(My.Application.Info.Title, "Settings", "MainWidth", Me.Width)
            SaveSetting(My.Application.Info.Title, "Settings", "MainHeight", Me.Height)
        End If
        SaveSetting(My.Application.Info.Title, "Settings", "Toolbar", Me.ToolBarToolStripMenuItem.CheckState)
        SaveSetting(My.Application.Info.Title, "Settings", "Historicalbar", Me.StoriciToolStripMenuItem.CheckState)
        SaveSetting(My.Application.Info.Title, "Settings", "EODbar", Me.DownloadToolStripMenuItem.CheckState)
        SaveSetting(My.Application.Info.Title, "Settings", "Tickerbar", Me.TickerToolStripMenuItem.CheckState)
        SaveSetting(My.Application.Info.Title, "Settings", "Statusbar", Me.StatusBarToolStripMenuItem.CheckState)

        Dim ss As String
        ss = path_db & "Modelli\Default.alx"
        ' The old layout is deleted first, so appending below yields a fresh file.
        If My.Computer.FileSystem.FileExists(ss) Then Kill(ss)
        Dim i As Integer
        Dim scrivi As String
        scrivi = ""
        For i = 0 To My.Application.OpenForms.Count - 1
            If IsNothing(My.Application.OpenForms.Item(i).MdiParent) Then
                ' Each open form adds one line: name, X, Y, width, height, Child or NoChild by
                ' whether it has an MDI parent, then its caption.
                scrivi = scrivi & My.Application.OpenForms.Item(i).Name & "," & Trim(Str(My.Application.OpenForms.Item(i).Location.X)) & "," & Trim(Str(My.Application.OpenForms.Item(i).Location.Y)) & "," & Trim(Str(My.Application.OpenForms.Item(i).Size.Width)) & "," & Trim(Str(My.Application.OpenForms.Item(i).Size.Height)) & ",NoChild," & My.Application.OpenForms.Item(i).Text & vbNewLine
            Else
                scrivi = scrivi & My.Application.OpenForms.Item(i).Name & "," & Trim(Str(My.Application.OpenForms.Item(i).Location.X)) & "," & Trim(Str(My.Application.OpenForms.Item(i).Location.Y)) & "," & Trim(Str(My.Application.OpenForms.Item(i).Size.Width)) & "," & Trim(Str(My.Application.OpenForms.Item(i).Size.Height)) & ",Child," & My.Application.OpenForms.Item(i).Text & vbNewLine
            End If
        Next
        My.Computer.FileSystem.WriteAllText(ss, scrivi, True)


    End Sub

End Class
