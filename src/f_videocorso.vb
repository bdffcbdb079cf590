''' <summary>
''' Runs a four-page video course window in which a pair of buttons steps a page counter between 1
''' and 4. On each step the current page's panel moves to Left 3 and the other three move to Left
''' 1000, so one page holds the slot at a time. The counter nscheda is the only state the two
''' navigation handlers share, and Load resets it to 1. Sixteen click handlers each look for one
''' fixed .wmv file in the Filmati folder under MMain.path_db. When the file is found its path goes
''' to MMain.ShellExecute; otherwise a critical message box names the missing file.
''' </summary>
Public Class f_videocorso
    ''' <summary>
    ''' Current page, 1 to 4. Both navigation handlers clamp it to that range before using it, and
    ''' their If chains only lay out the panels for those four values, so any other value would
    ''' leave the layout unchanged.
    ''' </summary>
    Private nscheda As Int32

    ''' <summary>
    ''' Only the counter is reset here. The panel positions, the caption and the Enabled flags of
    ''' the two buttons keep their designer values until the first Next or Back click, so the
    ''' designer layout decides what the user sees first.
    ''' </summary>
    Private Sub f_videocorso_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        nscheda = 1
    End Sub
    ''' <summary>
    ''' Moves forward one page. Example: from page 3 the counter becomes 4, Back is enabled, Next is
    ''' disabled, and p04Conclusione moves to Left 3 while the other three panels go to 1000. On
    ''' page 4 the counter stays at 4, so a further click only redraws the last page.
    ''' </summary>
    Private Sub avanti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles avanti.Click
        If nscheda < 4 Then
            nscheda = nscheda + 1
        Else
            ' Nulla
        End If
        ' Button states are recomputed from the counter rather than toggled, so they stay correct
        ' whichever handler ran last. Back is off only on page 1, and Next is off only on page 4.
        If nscheda > 1 Then
            Indietro.Enabled = True
        Else
            Indietro.Enabled = False
        End If
        If nscheda < 4 Then
            avanti.Enabled = True
        Else
            avanti.Enabled = False
        End If
        If nscheda = 1 Then
            ' Str puts a leading space before non-negative numbers (Str(1) is " 1"), and Trim
            ' removes it so the caption reads "Scheda 1 di 4" with a single space.
            l_prop.Text = "Scheda " + Trim(Str(nscheda)) + " di 4:   Benvenuto nel Software Momentum X !!!"
            ' Left 3 is the showing slot. Every branch assigns all four panels, so no page from an
            ' earlier step is left in place.
            p01Benvenuto.Left = 3
            p02Selezione.Left = 1000
            p03Campiascii.Left = 1000
            p04Conclusione.Left = 1000
        ElseIf nscheda = 2 Then
            l_prop.Text = "Scheda " + Trim(Str(nscheda)) + " di 4:   Altre funzioni per la gestione dei Dati"
            p01Benvenuto.Left = 1000
            p02Selezione.Left = 3
            p03Campiascii.Left = 1000
            p04Conclusione.Left = 1000
        ElseIf nscheda = 3 Then
            l_prop.Text = "Scheda " + Trim(Str(nscheda)) + " di 4:   Studi Grafici e Operatività"
            p01Benvenuto.Left = 1000
            p02Selezione.Left = 1000
            p03Campiascii.Left = 3
            p04Conclusione.Left = 1000
        ElseIf nscheda = 4 Then
            l_prop.Text = "Scheda " + Trim(Str(nscheda)) + " di 4:   Comandi avanzati di Momentum X"
            p01Benvenuto.Left = 1000
            p02Selezione.Left = 1000
            p03Campiascii.Left = 1000
            p04Conclusione.Left = 3
        End If
    End Sub
    ''' <summary>
    ''' Works like avanti_Click, but the counter goes down and stops at 1. The button and panel
    ''' layout code is the same in both handlers, so a change to page titles or positions must be
    ''' made in both places.
    ''' </summary>
    Private Sub Indietro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Indietro.Click
        ' Example: from page 2 the counter drops to 1, Back becomes disabled, Next stays enabled,
        ' and p01Benvenuto returns to Left 3. On page 1 the counter stays at 1.
        If nscheda > 1 Then
            nscheda = nscheda - 1
        Else
            ' Nulla
        End If
        If nscheda > 1 Then
            Indietro.Enabled = True
        Else
            Indietro.Enabled = False
        End If
        If nscheda < 4 Then
            avanti.Enabled = True
        Else
            avanti.Enabled = False
        End If
        If nscheda = 1 Then
            l_prop.Text = "Scheda " + Trim(Str(nscheda)) + " di 4:   Benvenuto nel Software Momentum X !!!"
            p01Benvenuto.Left = 3
            p02Selezione.Left = 1000
            p03Campiascii.Left = 1000
            p04Conclusione.Left = 1000
        ElseIf nscheda = 2 Then
            l_prop.Text = "Scheda " + Trim(Str(nscheda)) + " di 4:   Altre funzioni per la gestione dei Dati"
            p01Benvenuto.Left = 1000
            p02Selezione.Left = 3
            p03Campiascii.Left = 1000
            p04Conclusione.Left = 1000
        ElseIf nscheda = 3 Then
            l_prop.Text = "Scheda " + Trim(Str(nscheda)) + " di 4:   Studi Grafici e Operatività"
            p01Benvenuto.Left = 1000
            p02Selezione.Left = 1000
            p03Campiascii.Left = 3
            p04Conclusione.Left = 1000
        ElseIf nscheda = 4 Then
            l_prop.Text = "Scheda " + Trim(Str(nscheda)) + " di 4:   Comandi avanzati di Momentum X"
            p01Benvenuto.Left = 1000
            p02Selezione.Left = 1000
            p03Campiascii.Left = 1000
            p04Conclusione.Left = 3
        End If
    End Sub
    Private Sub ButtonChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every video handler follows the same pattern: it builds the path from MMain.path_db, the
    ''' Filmati subfolder and a fixed file name, checks that the file exists, then either launches
    ''' it or warns. MMain.path_db is concatenated directly, so it has to end with a backslash for
    ''' the path to be well formed.
    ''' </summary>
    Private Sub filmato01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato01.Click
        ' Any runtime error from here on, whether thrown while building the path or inside the
        ' launch call, is skipped and execution continues with the next statement, so no exception
        ' leaves this handler.
        On Error Resume Next
        ' Dir returns the matching file name, or a zero-length string when nothing matches. Len
        ' turns that into a positive count or 0, which converts to True or False for the If.
        If Len(Dir(MMain.path_db + "Filmati\" + "01 Introduzione al Software Momentum X.wmv")) Then
            ' The working directory is the root of the drive the program runs from: the first
            ' character of the application folder followed by ":\". For example, D:\Programmi\App
            ' gives D:\. This relies on the folder path starting with a drive letter. The form's
            ' handle is the first argument, and vbNullString fills the second and fourth.
            Call MMain.ShellExecute(Me.Handle.ToInt32, vbNullString, MMain.path_db + "Filmati\" + "01 Introduzione al Software Momentum X.wmv ", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) + ":\", 1)
            Exit Sub
        Else
            ' When the file is missing, this message box is the only outcome: nothing is logged
            ' and the form stays on its current page.
            MsgBox("Filmato 01 Introduzione al Software Momentum X.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.corsovideo.example ...", MsgBoxStyle.Critical, "Videocorso Multimediale  -  Momentum X")
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Video 02 uses the same exists-then-launch steps as filmato01_Click. The file name is written
    ''' three times (check, launch, message), and all three must be edited together if the file is
    ''' renamed.
    ''' </summary>
    Private Sub filmato02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato02.Click
        On Error Resume Next
        If Len(Dir(MMain.path_db + "Filmati\" + "02 Caricamento dei Dati Storici Yahoo.wmv")) Then
            Call MMain.ShellExecute(Me.Handle.ToInt32, vbNullString, MMain.path_db + "Filmati\" + "02 Caricamento dei Dati Storici Yahoo.wmv ", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) + ":\", 1)
            Exit Sub
        Else
            MsgBox("Filmato 02 Caricamento dei Dati Storici Yahoo.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.corsovideo.example ...", MsgBoxStyle.Critical, "Videocorso Multimediale  -  Momentum X")
            Exit Sub
        End If
    End Sub
    Private Sub filmato03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato03.Click
        On Error Resume Next
        If Len(Dir(MMain.path_db + "Filmati\" + "03 Caricamento dei Dati Odierni EOD Yahoo.wmv")) Then
            Call MMain.ShellExecute(Me.Handle.ToInt32, vbNullString, MMain.path_db + "Filmati\" + "03 Caricamento dei Dati Odierni EOD Yahoo.wmv ", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) + ":\", 1)
            Exit Sub
        Else
            MsgBox("Filmato 03 Caricamento dei Dati Odierni EOD Yahoo.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.corsovideo.example ...", MsgBoxStyle.Critical, "Videocorso Multimediale  -  Momentum X")
            Exit Sub
        End If
    End Sub
    Private Sub filmato04_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato04.Click
        On Error Resume Next
        If Len(Dir(MMain.path_db + "Filmati\" + "04 Utilizzo di una Base Dati Metastock.wmv")) Then
            Call MMain.ShellExecute(Me.Handle.ToInt32, vbNullString, MMain.path_db + "Filmati\" + "04 Utilizzo di una Base Dati Metastock.wmv ", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) + ":\", 1)
            Exit Sub
        Else
            MsgBox("Filmato 04 Utilizzo di una Base Dati Metastock.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.corsovideo.example ...", MsgBoxStyle.Critical, "Videocorso Multimediale  -  Momentum X")
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Video 05. As in every handler here, the Dir check and the launch use separate literals, so a
    ''' typo in one of them is not caught by the other.
    ''' </summary>
    Private Sub filmato05_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato05.Click
        On Error Resume Next
        If Len(Dir(MMain.path_db + "Filmati\" + "05 Altri Comandi per la Gestione dei Dati.wmv")) Then
            Call MMain.ShellExecute(Me.Handle.ToInt32, vbNullString, MMain.path_db + "Filmati\" + "05 Altri Comandi per la Gestione dei Dati.wmv ", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) + ":\", 1)
            Exit Sub
        Else
            MsgBox("Filmato 05 Altri Comandi per la Gestione dei Dati.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.corsovideo.example ...", MsgBoxStyle.Critical, "Videocorso Multimediale  -  Momentum X")
            Exit Sub
        End If
    End Sub
    Private Sub filmato06_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato06.Click
        On Error Resume Next
        If Len(Dir(MMain.path_db + "Filmati\" + "06 Risoluzione degli Errori sui Dati.wmv")) Then
            Call MMain.ShellExecute(Me.Handle.ToInt32, vbNullString, MMain.path_db + "Filmati\" + "06 Risoluzione degli Errori sui Dati.wmv ", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) + ":\", 1)
            Exit Sub
        Else
            MsgBox("Filmato 06 Risoluzione degli Errori sui Dati.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.corsovideo.example ...", MsgBoxStyle.Critical, "Videocorso Multimediale  -  Momentum X")
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Video 07 follows the same steps. The working directory is again the drive root, not the
    ''' folder that holds the video.
    ''' </summary>
    Private Sub filmato07_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato07.Click
        On Error Resume Next
        If Len(Dir(MMain.path_db + "Filmati\" + "07 La Barra dei Ticker.wmv")) Then
            Call MMain.ShellExecute(Me.Handle.ToInt32, vbNullString, MMain.path_db + "Filmati\" + "07 La Barra dei Ticker.wmv ", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) + ":\", 1)
            Exit Sub
        Else
            MsgBox("Filmato 07 La Barra dei Ticker.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.corsovideo.example ...", MsgBoxStyle.Critical, "Videocorso Multimediale  -  Momentum X")
            Exit Sub
        End If
    End Sub
    Private Sub filmato08_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato08.Click
        On Error Resume Next
        ' Parts 1 and 2 of the chart video (08 and 09) are separate files behind separate buttons,
        ' and neither handler checks for the other file.
        If Len(Dir(MMain.path_db + "Filmati\" + "08 Il Grafico Avanzato - Parte 1.wmv")) Then
            Call MMain.ShellExecute(Me.Handle.ToInt32, vbNullString, MMain.path_db + "Filmati\" + "08 Il Grafico Avanzato - Parte 1.wmv ", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) + ":\", 1)
            Exit Sub
        Else
            MsgBox("Filmato 08 Il Grafico Avanzato - Parte 1.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.corsovideo.example ...", MsgBoxStyle.Critical, "Videocorso Multimediale  -  Momentum X")
            Exit Sub
        End If
    End Sub
    Private Sub filmato09_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato09.Click
        On Error Resume Next
        If Len(Dir(MMain.path_db + "Filmati\" + "09 Il Grafico Avanzato - Parte 2.wmv")) Then
            Call MMain.ShellExecute(Me.Handle.ToInt32, vbNullString, MMain.path_db + "Filmati\" + "09 Il Grafico Avanzato - Parte 2.wmv ", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) + ":\", 1)
            Exit Sub
        Else
            MsgBox("Filmato 09 Il Grafico Avanzato - Parte 2.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.corsovideo.example ...", MsgBoxStyle.Critical, "Videocorso Multimediale  -  Momentum X")
            Exit Sub
        End If
    End Sub
    Private Sub filmato10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato10.Click
        On Error Resume Next
        If Len(Dir(MMain.path_db + "Filmati\" + "10 Il Grafico Lineare Multiplo.wmv")) Then
            Call MMain.ShellExecute(Me.Handle.ToInt32, vbNullString, MMain.path_db + "Filmati\" + "10 Il Grafico Lineare Multiplo.wmv ", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) + ":\", 1)
            Exit Sub
        Else
            MsgBox("Filmato 10 Il Grafico Lineare Multiplo.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.corsovideo.example ...", MsgBoxStyle.Critical, "Videocorso Multimediale  -  Momentum X")
            Exit Sub
        End If
    End Sub
    Private Sub filmato11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato11.Click
        On Error Resume Next
        ' The name is matched exactly as written, spelling included, against the file on disk, so
        ' the installed video must carry this same name.
        If Len(Dir(MMain.path_db + "Filmati\" + "11 La Gestione dei Tititoli.wmv")) Then
            Call MMain.ShellExecute(Me.Handle.ToInt32, vbNullString, MMain.path_db + "Filmati\" + "11 La Gestione dei Tititoli.wmv ", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) + ":\", 1)
            Exit Sub
        Else
            MsgBox("Filmato 11 La Gestione dei Tititoli.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.corsovideo.example ...", MsgBoxStyle.Critical, "Videocorso Multimediale  -  Momentum X")
            Exit Sub
        End If
    End Sub
    Private Sub filmato12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato12.Click
        On Error Resume Next
        If Len(Dir(MMain.path_db + "Filmati\" + "12 La Gestione dei Portafogli.wmv")) Then
            Call MMain.ShellExecute(Me.Handle.ToInt32, vbNullString, MMain.path_db + "Filmati\" + "12 La Gestione dei Portafogli.wmv ", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) + ":\", 1)
            Exit Sub
        Else
            MsgBox("Filmato 12 La Gestione dei Portafogli.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.corsovideo.example ...", MsgBoxStyle.Critical, "Videocorso Multimediale  -  Momentum X")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Video 13 uses the same steps as filmato01_Click. Only the file name literal differs from the
    ''' neighbouring handlers.
    ''' </summary>
    Private Sub filmato13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato13.Click
        On Error Resume Next
        If Len(Dir(MMain.path_db + "Filmati\" + "13 Comandi Avanzati di Analisi.wmv")) Then
            Call MMain.ShellExecute(Me.Handle.ToInt32, vbNullString, MMain.path_db + "Filmati\" + "13 Comandi Avanzati di Analisi.wmv ", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) + ":\", 1)
            Exit Sub
        Else
            MsgBox("Filmato 13 Comandi Avanzati di Analisi.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.corsovideo.example ...", MsgBoxStyle.Critical, "Videocorso Multimediale  -  Momentum X")
            Exit Sub
        End If
    End Sub
    Private Sub filmato14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato14.Click
        On Error Resume Next
        If Len(Dir(MMain.path_db + "Filmati\" + "14 Gestione di tutti gli Allarmi.wmv")) Then
            Call MMain.ShellExecute(Me.Handle.ToInt32, vbNullString, MMain.path_db + "Filmati\" + "14 Gestione di tutti gli Allarmi.wmv ", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) + ":\", 1)
            Exit Sub
        Else
            MsgBox("Filmato 14 Gestione di tutti gli Allarmi.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.corsovideo.example ...", MsgBoxStyle.Critical, "Videocorso Multimediale  -  Momentum X")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as filmato01_Click. Here the launched name carries two trailing spaces, which
    ''' the opener drops, so this handler must be edited character for character if the file is renamed.
    ''' </summary>
    Private Sub filmato15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato15.Click
        On Error Resume Next
        If Len(Dir(MMain.path_db + "Filmati\" + "15 Comandi di Utilità e Gestione delle Aree di Lavoro.wmv")) Then
            Call MMain.ShellExecute(Me.Handle.ToInt32, vbNullString, MMain.path_db + "Filmati\" + "15 Comandi di Utilità e Gestione delle Aree di Lavoro.wmv  ", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) + ":\", 1)
            Exit Sub
        Else
            MsgBox("Filmato 15 Comandi di Utilità e Gestione delle Aree di Lavoro.wmv  non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.corsovideo.example ...", MsgBoxStyle.Critical, "Videocorso Multimediale  -  Momentum X")
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' This is the last of the sixteen video handlers. Adding another video means a new button plus
    ''' a copy of this handler, with the new file name in all three places.
    ''' </summary>
    Private Sub filmato16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filmato16.Click
        On Error Resume Next
        If Len(Dir(MMain.path_db + "Filmati\" + "16 Uso del Trading System Secondario e Principale.wmv")) Then
            Call MMain.ShellExecute(Me.Handle.ToInt32, vbNullString, MMain.path_db + "Filmati\" + "16 Uso del Trading System Secondario e Principale.wmv ", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) + ":\", 1)
            Exit Sub
        Else
            MsgBox("Filmato 16 Uso del Trading System Secondario e Principale.wmv non trovato !!!   Impossibile visualizzare questo Video del Corso Multimediale.  Scaricare il Video Corso dal sito www.corsovideo.example ...", MsgBoxStyle.Critical, "Videocorso Multimediale  -  Momentum X")
            Exit Sub
        End If
    End Sub
End Class
