' Loads one security row from the Titoli table into the form's tabbed controls, and clears those
' controls again. LoadTDati reads the record whose RN equals rntitolo over DBConnessione2. It then
' runs three more queries on the same key: the first and last Valori dates with the last Chiusura,
' and the latest DatiGenetico elaboration date with TipoTSPr=0. It relies on form-level state:
' rntitolo, the DataGridView1 selection, cmdsql and the numrigacurr fields. ClearCampi blanks most
' of the same controls, setting text to empty and check boxes to Unchecked.
#Region "Imports"

Imports Microsoft.Win32

#End Region

Partial Public Class f_titoli
    Inherits System.Windows.Forms.Form

#Region "Dichiarazioni"

#End Region

#Region "localizzazione"

#End Region


#Region "Subroutines-Functions"

#Region "LOAD"
    'carica i dati sui titoli
    Private Sub LoadTDati()
        ' The same command, adapter and data set variables are reused for each of the four queries
        ' and are reset to Nothing after each one.
        Dim MyCommand As System.Data.OleDb.OleDbCommand
        Dim MyDataAdapter As System.Data.OleDb.OleDbDataAdapter
        Dim MyDataSet As DataSet
        Dim MyDataRow As DataRow
        Dim MyVal As Object

        ' The wait cursor is restored only at the end of the method, after all four queries.
        Cursor.Current = Cursors.WaitCursor

        ' Precondition: DataGridView1 must have at least one selected row, otherwise
        ' SelectedRows(0) throws. The row index is kept in numrigacurr, alongside the key stored
        ' below.
        numrigacurr = Me.DataGridView1.SelectedRows(0).Index
        numrigacurrrn = rntitolo     'copio la chiave primaria al ricaricamento dopo operazioni

        MyCommand = New System.Data.OleDb.OleDbCommand
        MyCommand.Connection = DBConnessione2
        MyCommand.CommandType = CommandType.Text

        ' The %n marker in the text is paired with rntitolo through SetParSQL before the text is
        ' assigned to the command. cmdsql is a shared field, so it is rebuilt for every query.
        cmdsql = "SELECT * FROM Titoli WHERE RN=%n "

        SetParSQL(cmdsql, rntitolo)

        MyCommand.CommandText = cmdsql

        MyDataAdapter = New System.Data.OleDb.OleDbDataAdapter
        MyDataAdapter.SelectCommand = MyCommand
        MyDataSet = New DataSet()
        MyDataAdapter.Fill(MyDataSet)

        ' Controls are enabled and filled only when a row with that RN exists. With no match,
        ' everything keeps its current state and only the date queries below run.
        If MyDataSet.Tables(0).Rows.Count > 0 Then
            'rabilita tutti i campi
            Me.TabControl1.Enabled = True
            Me.elimina.Enabled = True
            Me.apriyahoo.Enabled = True
            ' RN selects one record; if more rows came back, each would overwrite the controls and
            ' the last row's values would remain.
            For Each MyDataRow In MyDataSet.Tables(0).Rows
                ' Nome goes both to the l_prop caption and to the editable t_nome box.
                l_prop.Text = Trim(ChkDBNull(MyDataRow("Nome")))
                t_nome.Text = Trim(ChkDBNull(MyDataRow("Nome")))

                combo1.Text = Trim(ChkDBNull(MyDataRow("Tipo")))
                combo2.Text = Trim(ChkDBNull(MyDataRow("Paniere")))
                t_commento.Text = Trim(ChkDBNull(MyDataRow("Commento")))

                t_ticker1.Text = Trim(ChkDBNull(MyDataRow("Ticker1")))
                t_ticker2.Text = Trim(ChkDBNull(MyDataRow("Ticker2")))
                t_ticker3.Text = Trim(ChkDBNull(MyDataRow("Ticker3")))
                t_ticker4.Text = Trim(ChkDBNull(MyDataRow("Ticker4")))
                t_ticker5.Text = Trim(ChkDBNull(MyDataRow("Ticker5")))
                t_ticker6.Text = Trim(ChkDBNull(MyDataRow("Ticker6")))

                ' Str puts a leading space before non-negative numbers, so Trim is needed: a
                ' GGMediaM1 of 20 gives " 20", which is shown as "20".
                t_ggmm1.Text = Trim(Str(MyDataRow("GGMediaM1")))
                ' Math.Abs(Val(...)) maps the stored flag to a CheckState: -1 or 1 become 1
                ' (Checked), 0 stays Unchecked, and 2 would give Indeterminate.
                ck_mm1.CheckState = Math.Abs(Val(MyDataRow("AttivazioneMM1")))
                t_ggmm2.Text = Trim(Str(MyDataRow("GGMediaM2")))
                ck_mm2.CheckState = Math.Abs(Val(MyDataRow("AttivazioneMM2")))
                t_ggmm3.Text = Trim(Str(MyDataRow("GGMediaM3")))
                ck_mm3.CheckState = Math.Abs(Val(MyDataRow("AttivazioneMM3")))
                t_ggvol.Text = Trim(Str(MyDataRow("GGMediaVolume")))
                t_ggrsi.Text = Trim(Str(MyDataRow("GGBaseRSI")))
                t_ggmmrsi.Text = Trim(Str(MyDataRow("GGMediaMRSI")))
                t_ggroc.Text = Trim(Str(MyDataRow("GGBaseROC")))
                t_ggmmroc.Text = Trim(Str(MyDataRow("GGMediaMROC")))
                t_ggmmmacd.Text = Trim(Str(MyDataRow("GGMediaMMACD")))
                t_ggpc.Text = Trim(Str(MyDataRow("GGPistaC")))
                t_ggmmpc.Text = Trim(Str(MyDataRow("GGMediaPistaC")))
                t_ggsto.Text = Trim(Str(MyDataRow("GGBaseStocastico")))
                t_ggmmsto.Text = Trim(Str(MyDataRow("GGMediaStocastico")))
                t_ggmmobv.Text = Trim(Str(MyDataRow("GGMediaOBV")))
                t_ggvs.Text = Trim(Str(MyDataRow("GGBaseVolatilita")))
                t_ggmmvs.Text = Trim(Str(MyDataRow("GGMediaVolatilita")))
                t_ggadx.Text = Trim(Str(MyDataRow("GGBaseADX")))
                t_ggmmadx.Text = Trim(Str(MyDataRow("GGMediaADX")))


                ' Activation flag and the two average periods of the primary TS block, converted
                ' like the fields above.
                ch_AttivaTSPR.CheckState = Math.Abs(Val(MyDataRow("AttivazioneTSPr")))
                t_tsprggmm1.Text = Trim(Str(MyDataRow("TSPrGGMediaM1")))
                t_tsprggmm2.Text = Trim(Str(MyDataRow("TSPrGGMediaM2")))

                ' Activation flag and the eight percentage thresholds of the secondary TS block,
                ' one threshold per indicator.
                ch_AttivaTSSEC.CheckState = Math.Abs(Val(MyDataRow("AttivazioneTSSec")))
                t_sogliarsi.Text = Trim(Str(MyDataRow("TSSecSogliaPercRSI")))
                t_sogliaroc.Text = Trim(Str(MyDataRow("TSSecSogliaPercROC")))
                t_sogliamacd.Text = Trim(Str(MyDataRow("TSSecSogliaPercMACD")))
                t_sogliapc.Text = Trim(Str(MyDataRow("TSSecSogliaPercPC")))
                t_sogliasto.Text = Trim(Str(MyDataRow("TSSecSogliaPercStocastico")))
                t_sogliaobv.Text = Trim(Str(MyDataRow("TSSecSogliaPercOBV")))
                t_sogliavol.Text = Trim(Str(MyDataRow("TSSecSogliaPercVolatilita")))
                t_sogliaadx.Text = Trim(Str(MyDataRow("TSSecSogliaPercADX")))

                ' Six alarm flags, converted to CheckState the same way as the other check boxes.
                ck_stoploss.CheckState = Math.Abs(Val(MyDataRow("AllarmeSL")))
                ck_takeprofit.CheckState = Math.Abs(Val(MyDataRow("AllarmeTP")))
                ck_ptlrialzo.CheckState = Math.Abs(Val(MyDataRow("AllarmePerfUp")))
                ck_ptlribasso.CheckState = Math.Abs(Val(MyDataRow("AllarmePerfDown")))
                ck_tsprimario.CheckState = Math.Abs(Val(MyDataRow("AllarmeTSPr")))
                ck_tssecondario.CheckState = Math.Abs(Val(MyDataRow("AllarmeTSSec")))

                combo3.Text = Trim(ChkDBNull(MyDataRow("PreferenzaTS")))

                ck_trading.CheckState = Math.Abs(Val(MyDataRow("FlagTrading")))

                t_note1.Text = Trim(ChkDBNull(MyDataRow("NoteBreve")))
                t_note2.Text = Trim(ChkDBNull(MyDataRow("NoteLungo")))

                c_note1.Text = Trim(ChkDBNull(MyDataRow("OperativitaBreve")))
                c_note2.Text = Trim(ChkDBNull(MyDataRow("OperativitaLungo")))

                ' Bollinger base period and number of standard deviations, both trimmed after Str.
                t_ggbb.Text = Trim(Str(MyDataRow("GGBaseBollinger")))
                t_ndevstd.Text = Trim(Str(MyDataRow("NSTDDEVBollinger")))
                combo4.Text = Trim(ChkDBNull(MyDataRow("Aux1")))

                ' TipoMetastock flag, with the file name shown in the label next to it.
                ch_metastock.CheckState = Math.Abs(Val(MyDataRow("TipoMetastock")))
                l_filemetastock.Text = Trim(ChkDBNull(MyDataRow("FileMetastock")))

                ck_trailstoploss.CheckState = Math.Abs(Val(MyDataRow("AllarmeTSL")))
                ' A null TSLSoglia is shown as "0.0"; otherwise the value is formatted with one
                ' decimal, so 3 becomes "3.0".
                If IsDBNull(MyDataRow("TSLSoglia")) Then
                    t_tslsoglia.Text = "0.0"
                Else
                    t_tslsoglia.Text = Trim(Format(MyDataRow("TSLSoglia"), "0.0"))
                End If
                ' A null TSLNumGG is shown as "0"; otherwise it is formatted with no decimals, so
                ' 4.6 would show as "5".
                If IsDBNull(MyDataRow("TSLNumGG")) Then
                    t_tslnumgg.Text = "0"
                Else
                    t_tslnumgg.Text = Trim(Format(MyDataRow("TSLNumGG"), "0"))
                End If

            Next
        End If
        ' References are cleared so the same variables can take fresh objects for the next query.
        MyDataSet = Nothing
        MyDataAdapter = Nothing
        MyCommand = Nothing

        'ricerca per le date
        MyCommand = New System.Data.OleDb.OleDbCommand
        MyCommand.Connection = DBConnessione2
        MyCommand.CommandType = CommandType.Text
        ' Ascending order with TOP 1 returns the earliest Valori row for the security, whose Data
        ' goes to l_data1.
        cmdsql = "SELECT TOP 1 Data, Chiusura FROM Valori WHERE RNTitolo=%n ORDER BY Data "

        SetParSQL(cmdsql, rntitolo)

        MyCommand.CommandText = cmdsql
        MyDataAdapter = New System.Data.OleDb.OleDbDataAdapter
        MyDataAdapter.SelectCommand = MyCommand
        MyDataSet = New DataSet()
        MyDataAdapter.Fill(MyDataSet)
        ' With no price rows, l_data1 is left untouched; ClearCampi is what blanks it.
        If MyDataSet.Tables(0).Rows.Count > 0 Then
            l_data1.Text = MyDataSet.Tables(0).Rows(0).Item(0).ToString
        End If
        MyDataSet = Nothing
        MyDataAdapter = Nothing
        MyCommand = Nothing

        MyCommand = New System.Data.OleDb.OleDbCommand
        MyCommand.Connection = DBConnessione2
        MyCommand.CommandType = CommandType.Text
        ' The same query in descending order, giving the most recent Data and its Chiusura.
        cmdsql = "SELECT TOP 1 Data, Chiusura FROM Valori WHERE RNTitolo=%n ORDER BY Data DESC "

        SetParSQL(cmdsql, rntitolo)

        MyCommand.CommandText = cmdsql
        MyDataAdapter = New System.Data.OleDb.OleDbDataAdapter
        MyDataAdapter.SelectCommand = MyCommand
        MyDataSet = New DataSet()
        MyDataAdapter.Fill(MyDataSet)
        If MyDataSet.Tables(0).Rows.Count > 0 Then
            ' TOP 1 leaves a single row, so Rows.Count - 1 is 0 here, the same position the
            ' ascending query reads as Rows(0).
            l_data2.Text = MyDataSet.Tables(0).Rows(MyDataSet.Tables(0).Rows.Count - 1).Item(0).ToString
            l_ultimoval.Text = MyDataSet.Tables(0).Rows(MyDataSet.Tables(0).Rows.Count - 1).Item(1).ToString
        End If
        MyDataSet = Nothing
        MyDataAdapter = Nothing
        MyCommand = Nothing

        'ricerca per la data dell'ultima elab
        MyCommand = New System.Data.OleDb.OleDbCommand
        MyCommand.Connection = DBConnessione2
        MyCommand.CommandType = CommandType.Text
        ' Latest DataElaborazione in DatiGenetico for this security, restricted to TipoTSPr = 0.
        cmdsql = "SELECT TOP 1 DatiGenetico.DataElaborazione, DatiGenetico.RNTitolo, DatiGenetico.TipoTSPr FROM DatiGenetico "
        ' Here the key is placed in the text directly: Trim(Str(42)) turns " 42" into "42", giving
        ' RNTitolo=42.
        cmdsql = cmdsql & "WHERE DatiGenetico.RNTitolo=" & Trim(Str(rntitolo)) & " AND DatiGenetico.TipoTSPr=0 ORDER BY DatiGenetico.DataElaborazione DESC "
        MyCommand.CommandText = cmdsql
        MyDataAdapter = New System.Data.OleDb.OleDbDataAdapter
        MyDataAdapter.SelectCommand = MyCommand
        MyDataSet = New DataSet()
        MyDataAdapter.Fill(MyDataSet)
        ' Unlike the two date labels above, l_dtalelab is blanked explicitly when nothing is
        ' found, since ClearCampi does not reset it.
        If MyDataSet.Tables(0).Rows.Count > 0 Then
            l_dtalelab.Text = MyDataSet.Tables(0).Rows(0).Item(0).ToString
        Else
            l_dtalelab.Text = ""
        End If
        MyDataSet = Nothing
        MyDataAdapter = Nothing
        MyCommand = Nothing

        Cursor.Current = Cursors.Default

    End Sub

#End Region

#Region "CLEAR"
    ''' <summary>
    ''' Blanks most controls that LoadTDati fills: text fields and combo boxes become empty strings
    ''' and check boxes become Unchecked. The Metastock, trailing-stop and elaboration-date controls
    ''' are left as they are. It reads no data and changes no Enabled state.
    ''' </summary>
    Private Sub ClearCampi()
        Cursor.Current = Cursors.WaitCursor

        ' The date and last-value labels are reset here because LoadTDati writes them only when
        ' price rows exist.
        Me.l_data1.Text = ""
        Me.l_data2.Text = ""
        Me.l_ultimoval.Text = ""

        Me.l_prop.Text = ""
        Me.t_nome.Text = ""
        Me.combo1.Text = ""
        Me.combo2.Text = ""
        Me.t_commento.Text = ""

        Me.t_ticker1.Text = ""
        Me.t_ticker2.Text = ""
        Me.t_ticker3.Text = ""
        Me.t_ticker4.Text = ""
        Me.t_ticker5.Text = ""
        Me.t_ticker6.Text = ""

        Me.t_ggmm1.Text = ""
        Me.ck_mm1.CheckState = CheckState.Unchecked
        Me.t_ggmm2.Text = ""
        Me.ck_mm2.CheckState = CheckState.Unchecked
        Me.t_ggmm3.Text = ""
        Me.ck_mm3.CheckState = CheckState.Unchecked
        Me.t_ggvol.Text = ""
        Me.t_ggrsi.Text = ""
        Me.t_ggmmrsi.Text = ""
        Me.t_ggroc.Text = ""
        Me.t_ggmmroc.Text = ""
        Me.t_ggmmmacd.Text = ""
        Me.t_ggpc.Text = ""
        Me.t_ggmmpc.Text = ""
        Me.t_ggsto.Text = ""
        Me.t_ggmmsto.Text = ""
        Me.t_ggmmobv.Text = ""
        Me.t_ggvs.Text = ""
        Me.t_ggmmvs.Text = ""
        Me.t_ggadx.Text = ""
        Me.t_ggmmadx.Text = ""

        Me.ch_AttivaTSPR.CheckState = CheckState.Unchecked
        Me.t_tsprggmm1.Text = ""
        Me.t_tsprggmm2.Text = ""

        Me.ch_AttivaTSSEC.CheckState = CheckState.Unchecked
        Me.t_sogliarsi.Text = ""
        Me.t_sogliaroc.Text = ""
        Me.t_sogliamacd.Text = ""
        Me.t_sogliapc.Text = ""
        Me.t_sogliasto.Text = ""
        Me.t_sogliaobv.Text = ""
        Me.t_sogliavol.Text = ""
        Me.t_sogliaadx.Text = ""

        Me.ck_stoploss.CheckState = CheckState.Unchecked
        Me.ck_takeprofit.CheckState = CheckState.Unchecked
        Me.ck_ptlrialzo.CheckState = CheckState.Unchecked
        Me.ck_ptlribasso.CheckState = CheckState.Unchecked
        Me.ck_tsprimario.CheckState = CheckState.Unchecked
        Me.ck_tssecondario.CheckState = CheckState.Unchecked

        Me.combo3.Text = ""

        Me.ck_trading.CheckState = CheckState.Unchecked

        Me.t_note1.Text = ""
        Me.t_note2.Text = ""

        Me.c_note1.Text = ""
        Me.c_note2.Text = ""

        Me.t_ggbb.Text = ""
        Me.t_ndevstd.Text = ""
        Me.combo4.Text = ""

        Cursor.Current = Cursors.Default
    End Sub


#End Region

#End Region


End Class
