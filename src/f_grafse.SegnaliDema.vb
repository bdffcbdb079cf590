Imports System.IO
Imports System.Data.OleDb

Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form

    'Variabili relative al DEMA
    'Definisce i dati di carico dal file dei segnali DEMA

    Private Sub ApriMetastock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApriMetastock.Click
        On Error Resume Next
        Dim dlg As ExplorerStyleViewer

        ' The imported signals are cleared before the dialog opens, so they are gone even if no
        ' security is then chosen.
        fileportdema = ""
        NumOpeDEMA = 0
        dlg = New ExplorerStyleViewer
        dlg.ShowDialog()

        ' A zero rntitolo means nothing was chosen, and the window keeps its previous security.
        If rntitolo = 0 Then Exit Sub

        myrntitolo = rntitolo
        flagregen = False
        ParametriATT = ReadParTitolo(myrntitolo)

        If ParametriATT.FlagTrading Then
            FlagTrading.Checked = True
        Else
            FlagTrading.Checked = False
        End If

        Me.Text = ParametriATT.Nome & "  " & "[" & ParametriATT.Paniere & "]"
        If ch_modpredefinito.Checked Then
            combo1.Text = ParametriATT.PreferenzaTS
            flagregen = True
            ' Assigning the text it already has changes nothing, so in that case the area is
            ' redrawn directly.
            If (combo4.Text = ParametriATT.ModelloGrafico30) Then
                area.Refresh()
            Else
                combo4.Text = ParametriATT.ModelloGrafico30
            End If
        Else
            flagregen = True
            area.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Arrays are 1-based, with data in indices 1 to numval.
    ''' </summary>
    Public Sub RiempiVSTS()
        On Error Resume Next
        Dim Media As Single, K As Single, i As Single, n As Single
        Dim iope As Integer, FirstSignal As Integer

        If ParametriATT.AttivazioneTSPr And GraficoAvanzato.TSPrincipalePlot Then

            '##################  IMPOSTO SEGNALI SU VETTORE GLOBALE  ####################
            'Vettore dei segnali
            VettDatiGiorno(1).SegnaliTS = -1
            For i = 1 To numval
                'Calcolo Media Esponenziale M1=TSPrGGMediaM1 gg
                If i > ParametriATT.TSPrGGMediaM1 - 1 Then
                    If i = ParametriATT.TSPrGGMediaM1 Then
                        Media = 0
                        For n = 1 To ParametriATT.TSPrGGMediaM1
                            Media = Media + VettDatiGiorno(n).Chiusura
                        Next
                        Media = Media / ParametriATT.TSPrGGMediaM1
                        VettDatiGiorno(i).MediaM1 = Media
                    Else
                        'Calcolo media esponenziale
                        K = 2 / (ParametriATT.TSPrGGMediaM1 + 1)
                        ' Both averages are seeded at day N with the simple mean of the first N
                        ' closes. Before that day they hold the first close. K = 2/(N+1), so N=9
                        ' gives K=0.2.
                        VettDatiGiorno(i).MediaM1 = K * VettDatiGiorno(i).Chiusura + (1 - K) * VettDatiGiorno(i - 1).MediaM1
                    End If
                Else
                    VettDatiGiorno(i).MediaM1 = VettDatiGiorno(1).Chiusura
                End If
            Next

            'Medie Esponenziali
            'Calcolo Media Esponenziale M2=TSPrGGMediaM2 gg
            For i = 1 To numval
                If i > ParametriATT.TSPrGGMediaM2 - 1 Then
                    If i = ParametriATT.TSPrGGMediaM2 Then
                        Media = 0
                        For n = 1 To ParametriATT.TSPrGGMediaM2
                            Media = Media + VettDatiGiorno(n).Chiusura
                        Next
                        Media = Media / ParametriATT.TSPrGGMediaM2
                        VettDatiGiorno(i).MediaM2 = Media
                    Else
                        'Calcolo media esponenziale
                        K = 2 / (ParametriATT.TSPrGGMediaM2 + 1)
                        VettDatiGiorno(i).MediaM2 = K * VettDatiGiorno(i).Chiusura + (1 - K) * VettDatiGiorno(i - 1).MediaM2
                    End If
                Else
                    VettDatiGiorno(i).MediaM2 = VettDatiGiorno(1).Chiusura
                End If
            Next

            'Cerca il primo punto utile per il chart
            FirstSignal = ParametriATT.TSPrGGMediaM1
            ' Signals begin only after both averages have been seeded. FirstSignal is the larger
            ' of the two periods, so day i-1 is always seeded when it is compared.
            If FirstSignal < ParametriATT.TSPrGGMediaM2 Then FirstSignal = ParametriATT.TSPrGGMediaM2

            ' The first signal can only be a buy. After that, buys and sells strictly alternate.
            iope = 0 '1 in Long Position - 2 in ShortSell - 0 in attesa primo segnale

            For i = 2 To numval
                If i <= FirstSignal Then
                    If VettDatiGiorno(i).SegnaliTS <= 0 Then VettDatiGiorno(i).SegnaliTS = -1
                Else
                    If iope = 2 Or iope = 0 Then
                        'we're short, we can go long (BUY indication)
                        If (VettDatiGiorno(i - 1).MediaM1 <= VettDatiGiorno(i - 1).MediaM2 And _
                            VettDatiGiorno(i).MediaM1 > VettDatiGiorno(i).MediaM2) Then
                            ' A buy needs M1 at or below M2 on the previous day and above it
                            ' today. The code (1 = buy, 2 = sell) is added to the marks the day
                            ' already holds; the -1 of a day in the secondary's warm-up counts as 0.
                            VettDatiGiorno(i).SegnaliTS = Math.Max(VettDatiGiorno(i).SegnaliTS, 0) + 1
                            iope = 1
                        End If
                    ElseIf iope = 1 Then
                        'We are long, got short (SELL indication)
                        If (VettDatiGiorno(i - 1).MediaM1 >= VettDatiGiorno(i - 1).MediaM2 And _
                            VettDatiGiorno(i).MediaM1 < VettDatiGiorno(i).MediaM2) Then
                            VettDatiGiorno(i).SegnaliTS = Math.Max(VettDatiGiorno(i).SegnaliTS, 0) + 2
                            iope = 2
                        End If
                    End If
                End If
            Next
        End If 'RiempiVettoreSegnaliTSPrincipale
    End Sub

    Private Sub redimw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles redimw.Click
        On Error Resume Next
        Me.Width = 693
        Me.Height = 466
    End Sub

    Private Sub VisualDEMA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisualDEMA.Click
        On Error Resume Next
        If VisualDEMA.Checked Then
            VisualDEMA.Checked = False
        Else
            VisualDEMA.Checked = True
        End If
        area.Refresh()
    End Sub

    Private Sub EditDatiDEMA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditDatiDEMA.Click
        ' The shared rntitolo is set back to this window's security before the editor opens. The
        ' parameters are then read again so edits show on the redraw.
        rntitolo = myrntitolo
        Dim FDEMA As New f_DEMA
        FDEMA.ShowDialog()
        ParametriATT = ReadParTitolo(myrntitolo)
        area.Refresh()
    End Sub

    ''' <summary>
    ''' Reloads the portfolio signal file. The arrays are resized and the count reset first, so
    ''' signals from a previous file never mix with the new one.
    ''' </summary>
    Private Sub ApriPortDEMA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApriPortDEMA.Click
        Dim myf As New OpenFileDialog
        Dim RigaLetta As String, filetoread As String
        Dim Rs As DataSet
        Dim OleDbDtAdapter1 As OleDbDataAdapter
        Dim OleDbCommand1 As OleDbCommand

        ' Indices 0 to 100 to begin with; the arrays grow while the file is read, so a file may
        ' hold any number of buy, sell and result lines.
        ReDim VettDtDEMA(100) : ReDim VettOpeDEMA(100)
        fileportdema = ""
        NumOpeDEMA = 0
        With myf
            .Title = "Carica Segnali Portafoglio DEMA da File ..."
            .InitialDirectory = path_db & "Export\Ascii\"
            .AddExtension = True
            .DefaultExt = "dem"
            .Multiselect = False
            .Filter = "File Portafoglio DEMA (*.dem)|*.dem"
        End With

        If myf.ShowDialog(Me) = DialogResult.OK Then
            filetoread = myf.FileName
            fileportdema = filetoread
            Using fpDema As StreamReader = My.Computer.FileSystem.OpenTextFileReader(filetoread)
            Do While Not fpDema.EndOfStream
                RigaLetta = fpDema.ReadLine
                If NumOpeDEMA > UBound(VettOpeDEMA) Then ReDim Preserve VettDtDEMA(2 * NumOpeDEMA) : ReDim Preserve VettOpeDEMA(2 * NumOpeDEMA)

                If InStr(RigaLetta, "Operazione di Acquisto") Then
                    NumOpeDEMA = NumOpeDEMA + 1
                    ' The first eight characters of each line must be a date that CDate accepts.
                    ' Entries are stored from index 0 in file order.
                    VettDtDEMA(NumOpeDEMA - 1) = CDate(Mid(RigaLetta, 1, 8))
                    VettOpeDEMA(NumOpeDEMA - 1) = 1
                ElseIf InStr(RigaLetta, "Operazione di Vendita") Then
                    NumOpeDEMA = NumOpeDEMA + 1
                    VettDtDEMA(NumOpeDEMA - 1) = CDate(Mid(RigaLetta, 1, 8))
                    VettOpeDEMA(NumOpeDEMA - 1) = 2
                ElseIf InStr(RigaLetta, "Risultati Portafoglio") Then
                    'Motivo: Se il segnale DEMA di vendita cade di sabato o domenica, il DEMA 
                    'ha venduto in effetti il sabato o la domenica viene cambiato con il venerdi o venerdi 
                    'precedente. Il metodo richiede l'accesso al DB per la lettura
                    NumOpeDEMA = NumOpeDEMA + 1
                    ' The results line is stored as a final sell (code 2), which closes the last
                    ' position on the chart.
                    VettDtDEMA(NumOpeDEMA - 1) = CDate(Mid(RigaLetta, 1, 8))
                    ' A weekend date is replaced by the latest date in Valori for this security
                    ' that is on or before it. If no such row exists, the weekend date is kept.
                    If (Weekday(VettDtDEMA(NumOpeDEMA - 1)) = vbSunday) Or (Weekday(VettDtDEMA(NumOpeDEMA - 1)) = vbSaturday) Then
                        'Allora porto la data all'ultimo giorno precedente di trading
                        OleDbCommand1 = New OleDbCommand
                        OleDbCommand1.Connection = DBConnessione2
                        OleDbCommand1.CommandType = CommandType.Text
                        cmdsql = "SELECT TOP 1 Data FROM Valori WHERE RNTitolo=%n AND Data<=%d ORDER BY Data DESC "
                        SetParSQL(cmdsql, myrntitolo, VettDtDEMA(NumOpeDEMA - 1))
                        OleDbCommand1.CommandText = cmdsql
                        OleDbDtAdapter1 = New OleDbDataAdapter
                        OleDbDtAdapter1.SelectCommand = OleDbCommand1
                        Rs = New DataSet
                        OleDbDtAdapter1.Fill(Rs)
                        ' The descending order with TOP 1 returns the closest earlier date, or the
                        ' same date if that day has prices.
                        If Rs.Tables(0).Rows.Count > 0 Then VettDtDEMA(NumOpeDEMA - 1) = Rs.Tables(0).Rows(0).Item(0)

                        Rs = Nothing
                        OleDbDtAdapter1 = Nothing
                        OleDbCommand1 = Nothing
                    End If
                    VettOpeDEMA(NumOpeDEMA - 1) = 2
                End If
            Loop
            End Using

        Else
            fileportdema = ""
        End If

        area.Refresh()
    End Sub

End Class
