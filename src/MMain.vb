Imports System.Data.OleDb
Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports Ionic.Zip

''' <summary>
''' Globals, structures, preferences, database and interface helpers shared by every form,
''' the start (Avvio) and the exit (Chiusura) of the program.
''' </summary>
Module MMain

    ' ------------------------------------------------------------------------------------------
    ' Constants and enums
    ' ------------------------------------------------------------------------------------------

    ' YES is 1, not -1: it is compared with CheckState values (AllarmiApriGrigliaScattati).
    Public Const YES As Integer = 1
    Public Const NO As Integer = 0

    Public Const PROGRAM As String = "Momentum X"
    Public Const VER As String = "1.0"

    ' Texts of the unregistered state: user, company, key and window title take them.
    Public Const NOTREG1 As String = "Copia NON Registrata"
    Public Const NOTREG2 As String = "Versione di Valutazione"

    Public Enum TabP
        Titoli = 1
        Fondi = 2
    End Enum

    ' ------------------------------------------------------------------------------------------
    ' Structures
    ' ------------------------------------------------------------------------------------------

    ''' <summary>Red, green and blue parts of a VB6 RGB colour (see LongToRGB).</summary>
    Public Structure StructColorRGB
        Dim r As Integer
        Dim g As Integer
        Dim b As Integer
    End Structure

    ''' <summary>One bar of a chart; the arrays of DatiGiorno are 1-based.</summary>
    Public Structure DatiGiorno
        Dim Data As Date
        Dim Apertura As Single
        Dim Minimo As Single
        Dim Massimo As Single
        Dim Chiusura As Single
        Dim Volume As Double
        Dim Differenza As Single
        Dim MediaM1 As Single
        Dim MediaM2 As Single
        Dim MediaM3 As Single
        Dim Indicatore As Single
        Dim IndicatoreMM As Single
        Dim SegnaliTS As Integer
        Dim EquityL As Single
    End Structure

    ''' <summary>Parameters of one security, read from Titoli by ReadParTitolo.</summary>
    Public Structure StructParamAT
        Dim Nome As String
        Dim Paniere As String
        Dim Ticker1 As String
        Dim Ticker2 As String
        Dim Ticker3 As String
        Dim Ticker4 As String
        Dim Ticker5 As String
        Dim Ticker6 As String
        Dim PreferenzaTS As String
        Dim ModelloGrafico30 As String
        Dim FlagTrading As Boolean
        Dim TipoMetastock As Boolean
        Dim FileMetastock As String
        ' First and last quote date as text; " " when the security has no quotes.
        Dim Data1 As String
        Dim Data2 As String
        Dim AttivazioneMM1 As Boolean
        Dim AttivazioneMM2 As Boolean
        Dim AttivazioneMM3 As Boolean
        Dim AttivazioneTSPr As Boolean
        Dim AttivazioneTSSec As Boolean
        Dim TSPrGGMediaM1 As Integer
        Dim TSPrGGMediaM2 As Integer
        Dim TSSecSogliaPercRSI As Single
        Dim TSSecSogliaPercROC As Single
        Dim TSSecSogliaPercMACD As Single
        Dim TSSecSogliaPercPC As Single
        Dim TSSecSogliaPercStocastico As Single
        Dim TSSecSogliaPercOBV As Single
        Dim TSSecSogliaPercVolatilita As Single
        Dim TSSecSogliaPercADX As Single
        Dim GGBaseRSI As Integer
        Dim GGMediaMRSI As Integer
        Dim GGBaseROC As Integer
        Dim GGMediaMROC As Integer
        Dim GGMediaMMACD As Integer
        Dim GGPistaC As Integer
        Dim GGMediaPistaC As Integer
        Dim GGBaseStocastico As Integer
        Dim GGMediaStocastico As Integer
        Dim GGMediaOBV As Integer
        Dim GGBaseVolatilita As Integer
        Dim GGMediaVolatilita As Integer
        Dim GGBaseADX As Integer
        Dim GGMediaADX As Integer
        Dim GGBaseDEMA As Integer
        Dim GGBaseSMA As Integer
        Dim TSCommissInFisse As Single
        Dim TSCommissInPerc As Single
        Dim TSCommissOutFisse As Single
        Dim TSCommissOutPerc As Single
        Dim EquityLineCumulative As Integer
        ' Periods of the chart's moving averages, volume average and Bollinger bands (f_grafse).
        Dim GGMediaM1 As Integer
        Dim GGMediaM2 As Integer
        Dim GGMediaM3 As Integer
        Dim GGMediaVolume As Integer
        Dim GGBaseBollinger As Integer
        Dim NSTDDEVBollinger As Integer
    End Structure

    ''' <summary>Display options of a chart; every colour is a packed ARGB Integer.</summary>
    Public Structure StructGraficoAvanzato
        Dim AreaPercentualeYGrafico As Single
        Dim AreaPercentualeYIndicatore As Single
        Dim AreaPercentualeYVolume As Single
        Dim AreaSbalzoNumeroGiorni As Integer
        Dim AsseYSxPlot As Boolean
        Dim AsseYSxTestoPlot As Boolean
        Dim AsseYDxPlot As Boolean
        Dim AsseYDxTestoPlot As Boolean
        Dim AssiColore As Integer
        Dim GrigliaXPlot As Boolean
        Dim GrigliaXColore As Integer
        Dim GrigliaXStile As Integer
        Dim SfondoColore As Integer
        Dim SLTPOn As Boolean
        Dim SLTPOff As Boolean
        Dim SLTPEstesi As Boolean
        Dim SLTPColoreSL As Integer
        Dim SLTPColoreTP As Integer
        Dim GraficoCandeleColoreBorderUp As Integer
        Dim GraficoCandeleColoreFillUp As Integer
        Dim GraficoCandeleColoreBorderDown As Integer
        Dim GraficoCandeleColoreFillDown As Integer
        Dim GraficoBarreColore As Integer
        Dim GraficoLineareColore As Integer
        Dim GraficoLineareSpessore As Integer
        Dim GraficoMediaMobile1Colore As Integer
        Dim GraficoMediaMobile1Stile As Integer
        Dim GraficoMediaMobile2Colore As Integer
        Dim GraficoMediaMobile2Stile As Integer
        Dim GraficoMediaMobile3Colore As Integer
        Dim GraficoMediaMobile3Stile As Integer
        Dim BollingerPlot As Boolean
        Dim BollingerColore As Integer
        Dim BollingerStile As Integer
        Dim PSARPlot As Boolean
        Dim PSARColore As Integer
        Dim IndicatoreBarre As Boolean
        Dim IndicatoreColore As Integer
        Dim IndicatoreSpessore As Integer
        Dim IndicatoreMediaMobileColore As Integer
        Dim IndicatoreMediaMobileStile As Integer
        Dim VolumeColore As Integer
        Dim VolumeMediaMobileColore As Integer
        Dim VolumeMediaMobileSpessore As Integer
        Dim EquityLinePlot As Boolean
        Dim EquityLineLongShort As Boolean
        Dim EquityLineColore As Integer
        Dim EquityLineStile As Integer
        Dim EquityLineSpessore As Integer
        Dim OperazioniPlot As Boolean
        Dim OperazioniBuyColore As Integer
        Dim OperazioniSellColore As Integer
        Dim TSPrincipaleBuyColore As Integer
        Dim TSPrincipalePlot As Boolean
        Dim TSPrincipaleSellColore As Integer
        Dim TSSecondarioPlot As Boolean
        Dim TSSecondarioBuyColore As Integer
        Dim TSSecondarioSellColore As Integer
        Dim EntitaPlot As Boolean
        Dim SimboliPTLPlot As Boolean
        Dim FibonacciLinePlot As Boolean
        Dim FibonacciFanPlot As Boolean
        Dim FibonacciFanIncrociatiPlot As Boolean
        Dim PTLUpColore As Integer
        Dim PTLDownColore As Integer
        Dim PivotPlot As Boolean
        Dim PivotColore1 As Integer
        Dim PivotColore2 As Integer
        Dim PivotColore3 As Integer
    End Structure

    ''' <summary>Default look of a new chart window (titles or funds).</summary>
    Public Structure StructGraficoScreen
        Dim ColoreEntita As Integer
        Dim SpessoreEntita As Integer
        Dim Periodo As String
        Dim Tipo As String
        Dim Indicatore As String
    End Structure

    ''' <summary>The user preferences, kept in the registry by ReadPreferenze/SavePreferenze.</summary>
    Public Structure StructPreferenzeGenerali
        Dim GeneraleAperturaUltimoDB As Integer
        Dim GeneraleNomeUltimoDB As String
        Dim GeneraleAperturaUltimoPortafoglio As Integer
        Dim GeneraleNomeUltimoPortafoglio As String
        Dim GeneraleRNUltimoPortafoglio As Long
        Dim GeneraleCaricaUltimoAmbiente As Integer
        Dim GeneraleCaricaManualePDF As Integer
        Dim GeneraleNoAggiornamentoAlberoTitoli As Integer
        Dim YahooStoriciListaTitoli As String
        Dim YahooStoriciScaricaUltimi5Anni As Integer
        Dim YahooStoriciScaricaPeriodo As Integer
        Dim YahooStoriciScaricaPeriodoDal As String
        Dim YahooStoriciScaricaPeriodoAl As String
        Dim YahooEODListaTitoli As String
        Dim YahooAzioniImporta As Integer
        Dim YahooAzioniCreaTitoli As Integer
        Dim YahooAzioniImportDescrizione As Integer
        Dim YahooAzioniTestSLTP As Integer
        Dim YahooAzioniTestPTL As Integer
        Dim YahooAzioniTestTSPr As Integer
        Dim YahooAzioniTestTSL As Integer
        Dim YahooAzioniElimina As Integer
        Dim YahooTemporizzaCicla As Integer
        Dim YahooTemporizzaCiclaMinuti As Single
        Dim YahooTemporizzaLimitaIntervallo As Integer
        Dim YahooTemporizzaLimitaIntervalloDalle As String
        Dim YahooTemporizzaLimitaIntervalloAlle As String
        Dim YahooTemporizzaLimitaFeriali As Integer
        Dim YahooTemporizzaLanciaAdAvvio As Integer
        Dim YahooTemporizzaLancioGiornaliero As Integer
        Dim YahooTemporizzaLancioGiornalieroAlle As String
        Dim YahooAvanzateWebStoriciP1 As String
        Dim YahooAvanzateWebEODP1 As String
        Dim YahooAvanzateWebEODP2 As String
        Dim YahooAvanzateWebEODP3 As String
        Dim YahooAvanzateWebPaginaTitolo As String
        Dim YahooAvanzateWebPAginaRicerca As String
        Dim MetastockVisualizzaOpzioni As Integer
        Dim MetastockCartellaPrincipale As String
        Dim MetastockImportaTuttiDati As Integer
        Dim MetastockImportaDatiRecenti As Integer
        Dim MetastockImportaDefinizioni As Integer
        Dim MetastockImportaTuttiDatiNumeroCampi As Integer
        Dim MetastockImportaDatiRecentiGiornate As Integer
        Dim MetastockImportaDatiRecentiVerificaSplit As Integer
        Dim MetastockCreaTitoli As Integer
        Dim MetastockImportDescrizione As Integer
        Dim ExcelVisualizzaOpzioni As Integer
        Dim ExcelFilePerAggiornamento As String
        Dim ExcelNomeFoglioPerAggiornamento As String
        Dim ExcelDefColonnaTicker As Integer
        Dim ExcelDefColonnaData As Integer
        Dim ExcelDefColonnaClose As Integer
        Dim ExcelDefColonnaDiff As Integer
        Dim ExcelDefColonnaOpen As Integer
        Dim ExcelDefColonnaMin As Integer
        Dim ExcelDefColonnaMax As Integer
        Dim ExcelDefColonnaVolume As Integer
        Dim ExcelRipetiCiclicamente As Integer
        Dim ExcelRipetiCiclicamenteSecondi As String
        Dim GraficoMDIChild As Integer
        Dim GraficoOnTop As Integer
        Dim GraficoScrollWZoom As Integer
        Dim GraficoToolTip As Integer
        Dim GraficoRefreshCiclico As Integer
        Dim GraficoRefreshCiclicoSecondi As Integer
        Dim GraficoScreenDefault As Integer
        Dim GraficoUsaModelloPredefinito As Integer
        Dim GraficoScreenTitoli As StructGraficoScreen
        Dim GraficoScreenFondi As StructGraficoScreen
        Dim GraficoTitoli As StructGraficoAvanzato
        Dim GraficoFondi As StructGraficoAvanzato
        Dim LineareTitolo1 As Long
        Dim LineareTitolo2 As Long
        Dim LineareTitolo3 As Long
        Dim LineareTitolo4 As Long
        Dim LineareTitolo5 As Long
        Dim LineareTitolo6 As Long
        Dim LineareTitolo7 As Long
        Dim LineareTitolo8 As Long
        Dim LineareTitolo9 As Long
        Dim LineareTitolo10 As Long
        Dim LineareTitolo11 As Long
        Dim LineareTitolo12 As Long
        Dim LineareTitolo1Colore As Long
        Dim LineareTitolo2Colore As Long
        Dim LineareTitolo3Colore As Long
        Dim LineareTitolo4Colore As Long
        Dim LineareTitolo5Colore As Long
        Dim LineareTitolo6Colore As Long
        Dim LineareTitolo7Colore As Long
        Dim LineareTitolo8Colore As Long
        Dim LineareTitolo9Colore As Long
        Dim LineareTitolo10Colore As Long
        Dim LineareTitolo11Colore As Long
        Dim LineareTitolo12Colore As Long
        Dim AllarmiVisualizzaTutti As Integer
        Dim AllarmiApriGrigliaScattati As Integer
        Dim TickerBarListaTitoli As String
        Dim TickerBarRipetiCiclicamenteSecondi As String
        Dim TickerBarTickerVisualizzato As String
        Dim VisualizzaPulsantePr1 As Boolean
        Dim VisualizzaPulsantePr2 As Boolean
        Dim VisualizzaPulsantePr3 As Boolean
        Dim VisualizzaPulsantePr4 As Boolean
        Dim VisualizzaPulsantePr5 As Boolean
        Dim VisualizzaPulsantePr6 As Boolean
        Dim VisualizzaPulsantePr7 As Boolean
        Dim VisualizzaPulsantePr8 As Boolean
        Dim VisualizzaPulsanteGrafico1 As Boolean
        Dim VisualizzaPulsanteGrafico2 As Boolean
        Dim VisualizzaPulsanteGrafico3 As Boolean
        Dim MostraFinestraOpzioniInternazionali As Boolean
        Dim GeneticoNumeroIndividui As Integer
        Dim GeneticoNumeroGenerazioni As Integer
        Dim GeneticoProbabilitaCrossover As Single
        Dim GeneticoProbabilitaMutazione As Single
        Dim GeneticoCapitaleIniziale As Single
        Dim GeneticoCommissioniFisseIn As Single
        Dim GeneticoCommissioniPercIn As Single
        Dim GeneticoCommissioniFisseOut As Single
        Dim GeneticoCommissioniPercOut As Single
        Dim GeneticoEquityCumulativa As Integer
        Dim GeneticoLongShort As Integer
        Dim GeneticoValoreMinimoMM1 As Integer
        Dim GeneticoValoreMassimoMM1 As Integer
        Dim GeneticoValoreMinimoMM2 As Integer
        Dim GeneticoValoreMassimoMM2 As Integer
    End Structure

    ' ------------------------------------------------------------------------------------------
    ' Globals
    ' ------------------------------------------------------------------------------------------

    Public PreferenzeGenerali As StructPreferenzeGenerali
    ' Scratch copy edited by the chart option dialogs.
    Public OptGraficoAvanzato As StructGraficoAvanzato

    ' Licence holder, company and 24-character key; PGLABEL is the window and MsgBox title.
    Public utente As String = ""
    Public azienda As String = ""
    Public codice As String = ""
    Public PGLABEL As String = ""
    ' Non-zero only with a valid licence: shows the DEMA functions.
    Public LicDEMA As Integer = 0

    ' Shared SQL buffer (also spelled cmdSQL by some callers).
    Public cmdsql As String

    ' Data folder (folder of the exe, with a trailing "\"), folder of the downloaded pages.
    Public path_db As String = ""
    Public path_htm As String = ""
    ' System database (TradingSystems) and its password; current data database.
    Public name_db As String = ""
    Public PWDDB As String = ""
    Public name_db2 As String = ""
    ' Both connections stay open for the whole session.
    Public DBConnessione As OleDb.OleDbConnection
    Public DBConnessione2 As OleDb.OleDbConnection

    Public rntitolo As Long
    Public rnportafoglio As Long
    Public rnprimotitolo As Long
    Public fscegli As Integer
    Public index_node As Integer
    Public index_parent As Integer
    Public tipsce As Integer
    Public ascan As Integer
    Public handlerScan As System.Windows.Forms.Form
    Public handlerTab As System.Windows.Forms.Form
    Public handlerAnap As System.Windows.Forms.Form
    Public nsecscan As Integer
    Public scanlistpar As String = ""
    Public ftipoprefer As Integer
    Public ftipolistey As Integer
    Public fgettickdir As Integer
    Public streditticker As String = ""
    Public flagallscattati As Integer
    Public stopaggstor As Integer
    Public oktrovatoms As Integer
    Public insersing As Boolean
    Public pzoperaz As Single
    Public dtoperaz As Date
    Public oralancio As Date
    Public eodagg As Boolean
    ' -1 until frmMain_Load has filled the minutes box (frmMain.t_EODminuti_TextChanged).
    Public nochangemin As Integer = -1
    Public valore As Single
    Public Value_sDecimal_C_U As String = "."
    Public Value_sThousand_C_U As String = ","
    Public AreaPercentualeYGrafico As Single
    Public AreaPercentualeYIndicatore As Single
    Public AreaPercentualeYVolume As Single
    Public AssiColore As Integer

    ' f_genetico text boxes kept between form instances.
    Public str_t_popol As String
    Public str_t_gener As String
    Public str_t_xover As String
    Public str_t_mutat As String
    Public str_t_ini As String
    Public str_t_fin As String
    Public str_t_capitale As String
    Public str_t_parlb4 As String
    Public str_t_parub4 As String
    Public str_t_parlb5 As String
    Public str_t_parub5 As String
    Public str_chkFields0 As String

    ' Tickers to download (1-based) and their counts, filled by ListTitoli2Vett.
    Public Lista2DownloadEOD() As String
    Public Lista2DownloadStorici() As String
    Public NumTitoliEOD As Integer
    Public NumTitoliStorici As Integer

    ' Data folders beside the exe.
    Public ReadOnly CartelleDati() As String = {"Liste Titoli Yahoo", "Modelli", "Documenti", "Filmati", _
        "Export\Ascii", "Export\Html", "Export\Bitmap", "Import", "Import\Excel", "LogGenetico"}

    ' ==========================================================================================
    ' Start and exit
    ' ==========================================================================================

    ''' <summary>
    ''' Start of the program, run before frmMain shows: culture, paths and folders, preferences,
    ''' the two databases, the active portfolio and the licence.
    ''' </summary>
    Public Sub Avvio()

        ImpostaCultura()

        ' The access password set with f_chap; an empty one asks for nothing.
        If GetSetting(My.Application.Info.Title, "Settings", "Password", "") <> "" Then
            If InputBox("Inserire la Password di accesso:", PROGRAM) <> GetSetting(My.Application.Info.Title, "Settings", "Password", "") Then
                MsgBox("La Password di accesso non è corretta !!!  ", vbCritical + vbOKOnly, PROGRAM)
                End
            End If
        End If

        path_db = My.Application.Info.DirectoryPath & "\"
        ' Downloaded YAHOO*.TXT pages go to the temporary folder ("cartella Temp").
        path_htm = Path.GetTempPath()
        If Right(path_htm, 1) <> Path.DirectorySeparatorChar Then path_htm = path_htm & Path.DirectorySeparatorChar

        For Each cartella As String In CartelleDati
            If Not Directory.Exists(path_db & cartella) Then Directory.CreateDirectory(path_db & cartella)
        Next

        ReadPreferenze()

        name_db = path_db & "MomSistemaVX.mdb"
        If PreferenzeGenerali.GeneraleAperturaUltimoDB <> 0 And Trim(PreferenzeGenerali.GeneraleNomeUltimoDB) <> "" Then
            name_db2 = path_db & PreferenzeGenerali.GeneraleNomeUltimoDB
        Else
            name_db2 = path_db & "MomDatiVX.mdb"
            PreferenzeGenerali.GeneraleNomeUltimoDB = "MomDatiVX.mdb"
        End If

        ApriDatabase()

        TestDBDATIFields()

        If PreferenzeGenerali.GeneraleAperturaUltimoPortafoglio = 1 Then
            rnportafoglio = PreferenzeGenerali.GeneraleRNUltimoPortafoglio
        Else
            rnportafoglio = 0
        End If

        ' Licence: the registration is kept in TradingSystems row RN=3 (f_text.vb).
        utente = "" : azienda = "" : codice = ""
        Dim tabLic As DataTable = LeggiTabella(DBConnessione, "SELECT Titolo, Portafoglio, Mercato FROM TradingSystems WHERE RN=?", 3)
        If tabLic.Rows.Count > 0 Then
            utente = Trim(ChkDBNull(tabLic.Rows(0).Item("Titolo")))
            azienda = Trim(ChkDBNull(tabLic.Rows(0).Item("Portafoglio")))
            codice = Trim(ChkDBNull(tabLic.Rows(0).Item("Mercato")))
        End If
        LicDEMA = 0
        If CheckECode(utente, azienda, codice) Then
            PGLABEL = PROGRAM & "  Ver. " & VER & "  -  " & utente & "  [" & azienda & "]"
            LicDEMA = 1
        Else
            PGLABEL = NOTREG1 & " " & NOTREG2
            ' f_text ends the program on Annulla; Ignora goes on unregistered.
            f_text.ShowDialog()
            If CheckECode(utente, azienda, codice) Then LicDEMA = 1
        End If

        nochangemin = -1
        fscegli = 0
        oralancio = Now

    End Sub

    ''' <summary>Exit of the program: saves the preferences and closes the databases.</summary>
    Public Sub Chiusura()
        SavePreferenze()
        CloseAllConn()
    End Sub

    ''' <summary>
    ''' Italian culture with the separators of the Windows user settings (HKCU\Control
    ''' Panel\International sDecimal/sThousand), "." and "," when they are not set.
    ''' </summary>
    Public Sub ImpostaCultura()
        Dim sdec As String = ""
        Dim smig As String = ""
        Try
            sdec = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "sDecimal", ""))
            smig = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "sThousand", ""))
        Catch
        End Try
        If sdec Is Nothing OrElse sdec = "" Then sdec = "."
        If smig Is Nothing OrElse smig = "" Then smig = ","

        Dim cultura As CultureInfo = CType(New CultureInfo("it-IT").Clone(), CultureInfo)
        With cultura.NumberFormat
            .NumberDecimalSeparator = sdec
            .NumberGroupSeparator = smig
            .CurrencyDecimalSeparator = sdec
            .CurrencyGroupSeparator = smig
            .PercentDecimalSeparator = sdec
            .PercentGroupSeparator = smig
        End With
        Threading.Thread.CurrentThread.CurrentCulture = cultura
        Threading.Thread.CurrentThread.CurrentUICulture = cultura
        CultureInfo.DefaultThreadCurrentCulture = cultura
        CultureInfo.DefaultThreadCurrentUICulture = cultura

        Value_sDecimal_C_U = sdec
        Value_sThousand_C_U = smig
    End Sub

    ''' <summary>Opens the system and the data database, as frmMain.CompattaIlDatabaseCorrenteToolStripMenuItem_Click reopens them.</summary>
    Public Sub ApriDatabase()
        On Error Resume Next
        Err.Clear()
        DBConnessione = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & name_db & ";Jet OLEDB:Database Password=" & PWDDB)
        DBConnessione.Open()
        If Err.Number = 5 Then
            MsgBox("Errore: " & Trim(Str(Err.Number)) & _
                                       "  Non trovo il Data Base " & name_db, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Applicazione " & "Momentum" & " ...")
            End
        End If
        Err.Clear()
        DBConnessione2 = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & name_db2)
        DBConnessione2.Open()
        If Err.Number = 5 Then
            MsgBox("Errore: " & Trim(Str(Err.Number)) & _
                                       "  Non trovo il Data Base " & name_db2, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Applicazione " & "Momentum" & " ...")
            End
        End If
        Err.Clear()
    End Sub

    ''' <summary>Closes both database connections when they are open.</summary>
    Public Sub CloseAllConn()
        If DBConnessione IsNot Nothing Then
            Try
                DBConnessione.Close()
            Catch
            End Try
        End If
        If DBConnessione2 IsNot Nothing Then
            Try
                DBConnessione2.Close()
            Catch
            End Try
        End If
    End Sub

    ' Columns of the data database the code reads, with the Jet type used to add a missing one.
    Private ReadOnly CampiDBDATI(,) As String = { _
        {"Titoli", "Nome", "TEXT(60)"}, {"Titoli", "Tipo", "TEXT(20)"}, {"Titoli", "Paniere", "TEXT(60)"}, _
        {"Titoli", "Commento", "TEXT(60)"}, {"Titoli", "Ticker1", "TEXT(30)"}, {"Titoli", "Ticker2", "TEXT(30)"}, _
        {"Titoli", "Ticker3", "TEXT(30)"}, {"Titoli", "Ticker4", "TEXT(30)"}, {"Titoli", "Ticker5", "TEXT(30)"}, _
        {"Titoli", "Ticker6", "TEXT(30)"}, {"Titoli", "AttivazioneMM1", "YESNO DEFAULT 0"}, {"Titoli", "GGMediaM1", "INT DEFAULT 0"}, _
        {"Titoli", "AttivazioneMM2", "YESNO DEFAULT 0"}, {"Titoli", "GGMediaM2", "INT DEFAULT 0"}, _
        {"Titoli", "AttivazioneMM3", "YESNO DEFAULT 0"}, {"Titoli", "GGMediaM3", "INT DEFAULT 0"}, _
        {"Titoli", "GGMediaVolume", "INT DEFAULT 0"}, {"Titoli", "GGBaseBollinger", "INT DEFAULT 0"}, _
        {"Titoli", "NSTDDEVBollinger", "INT DEFAULT 0"}, {"Titoli", "PreferenzaTS", "TEXT(20)"}, _
        {"Titoli", "AllarmeSL", "YESNO DEFAULT 0"}, {"Titoli", "AllarmeTP", "YESNO DEFAULT 0"}, _
        {"Titoli", "AllarmePerfUp", "YESNO DEFAULT 0"}, {"Titoli", "AllarmePerfDown", "YESNO DEFAULT 0"}, _
        {"Titoli", "AllarmeTSPr", "YESNO DEFAULT 0"}, {"Titoli", "AllarmeTSSec", "YESNO DEFAULT 0"}, _
        {"Titoli", "Aux1", "TEXT(30)"}, {"Titoli", "FlagTrading", "YESNO DEFAULT 0"}, _
        {"Titoli", "NoteBreve", "MEMO"}, {"Titoli", "NoteLungo", "MEMO"}, _
        {"Titoli", "OperativitaBreve", "TEXT(30)"}, {"Titoli", "OperativitaLungo", "TEXT(30)"}, _
        {"Titoli", "TipoMetastock", "YESNO DEFAULT 0"}, {"Titoli", "FileMetastock", "TEXT(255)"}, _
        {"Titoli", "AllarmeTSL", "YESNO DEFAULT 0"}, {"Titoli", "TSLSoglia", "DOUBLE"}, {"Titoli", "TSLNumGG", "INT"}, _
        {"Titoli", "AttivazioneTSPr", "YESNO DEFAULT 0"}, {"Titoli", "TSPrGGMediaM1", "INT DEFAULT 0"}, _
        {"Titoli", "TSPrGGMediaM2", "INT DEFAULT 0"}, {"Titoli", "AttivazioneTSSec", "YESNO DEFAULT 0"}, _
        {"Titoli", "TSSecSogliaPercRSI", "DOUBLE DEFAULT 0"}, {"Titoli", "TSSecSogliaPercROC", "DOUBLE DEFAULT 0"}, _
        {"Titoli", "TSSecSogliaPercMACD", "DOUBLE DEFAULT 0"}, {"Titoli", "TSSecSogliaPercPC", "DOUBLE DEFAULT 0"}, _
        {"Titoli", "TSSecSogliaPercStocastico", "DOUBLE DEFAULT 0"}, {"Titoli", "TSSecSogliaPercOBV", "DOUBLE DEFAULT 0"}, _
        {"Titoli", "TSSecSogliaPercVolatilita", "DOUBLE DEFAULT 0"}, {"Titoli", "TSSecSogliaPercADX", "DOUBLE DEFAULT 0"}, _
        {"Titoli", "GGBaseRSI", "INT DEFAULT 0"}, {"Titoli", "GGMediaMRSI", "INT DEFAULT 0"}, _
        {"Titoli", "GGBaseROC", "INT DEFAULT 0"}, {"Titoli", "GGMediaMROC", "INT DEFAULT 0"}, _
        {"Titoli", "GGMediaMMACD", "INT DEFAULT 0"}, {"Titoli", "GGPistaC", "INT DEFAULT 0"}, _
        {"Titoli", "GGMediaPistaC", "INT DEFAULT 0"}, {"Titoli", "GGBaseStocastico", "INT DEFAULT 0"}, _
        {"Titoli", "GGMediaStocastico", "INT DEFAULT 0"}, {"Titoli", "GGMediaOBV", "INT DEFAULT 0"}, _
        {"Titoli", "GGBaseVolatilita", "INT DEFAULT 0"}, {"Titoli", "GGMediaVolatilita", "INT DEFAULT 0"}, _
        {"Titoli", "GGBaseADX", "INT DEFAULT 0"}, {"Titoli", "GGMediaADX", "INT DEFAULT 0"}, _
        {"Titoli", "TSCommissInFisse", "DOUBLE DEFAULT 0"}, {"Titoli", "TSCommissInPerc", "DOUBLE DEFAULT 0"}, _
        {"Titoli", "TSCommissOutFisse", "DOUBLE DEFAULT 0"}, {"Titoli", "TSCommissOutPerc", "DOUBLE DEFAULT 0"}, _
        {"Titoli", "GGBaseDEMA", "INT DEFAULT 0"}, {"Titoli", "GGBaseSMA", "INT DEFAULT 0"}, _
        {"Valori", "RNTitolo", "INT DEFAULT 0"}, {"Valori", "Data", "DATETIME"}, {"Valori", "Apertura", "DOUBLE DEFAULT 0"}, _
        {"Valori", "Minimo", "DOUBLE DEFAULT 0"}, {"Valori", "Massimo", "DOUBLE DEFAULT 0"}, {"Valori", "Chiusura", "DOUBLE DEFAULT 0"}, _
        {"Valori", "Volume", "DOUBLE DEFAULT 0"}, {"Valori", "Differenza", "DOUBLE DEFAULT 0"}, _
        {"Portafogli", "Nome", "TEXT(30)"}, {"Portafogli", "Gestore", "TEXT(50)"}, {"Portafogli", "Tipologia", "TEXT(50)"}, _
        {"Portafogli", "Commento", "TEXT(255)"}, {"Portafogli", "PercSICAV", "DOUBLE DEFAULT 0"}, _
        {"Portafogli", "PercAzionari", "DOUBLE DEFAULT 0"}, {"Portafogli", "PercBilanciati", "DOUBLE DEFAULT 0"}, _
        {"Portafogli", "PercFlessibili", "DOUBLE DEFAULT 0"}, {"Portafogli", "PercObbligazionari", "DOUBLE DEFAULT 0"}, _
        {"Portafogli", "PercLiquidita", "DOUBLE DEFAULT 0"}, {"Portafogli", "Analisi", "TEXT(255)"}, _
        {"TitoliPortafoglio", "RNPortafoglio", "INT DEFAULT 0"}, {"TitoliPortafoglio", "RNTitolo", "INT DEFAULT 0"}, _
        {"TitoliPortafoglio", "NP", "INT DEFAULT 0"}, _
        {"Operazioni", "Data", "DATETIME"}, {"Operazioni", "RNPortafoglio", "INT DEFAULT 0"}, {"Operazioni", "RNTitolo", "INT DEFAULT 0"}, _
        {"Operazioni", "Tipo", "TEXT(1)"}, {"Operazioni", "Descrizione", "TEXT(50)"}, {"Operazioni", "Importo", "DOUBLE DEFAULT 0"}, _
        {"Operazioni", "Quote", "DOUBLE DEFAULT 0"}, {"Operazioni", "ValQuota", "DOUBLE DEFAULT 0"}, {"Operazioni", "DtQuota", "DATETIME"}, _
        {"Operazioni", "RNOperazione", "INT DEFAULT 0"}, {"Operazioni", "DtAcquisto", "DATETIME"}, {"Operazioni", "TipoAcquisto", "TEXT(10)"}, _
        {"Operazioni", "SpeseOut", "DOUBLE DEFAULT 0"}, {"Operazioni", "CommissioneOut1", "DOUBLE DEFAULT 0"}, _
        {"Operazioni", "CommissioneOut2", "DOUBLE DEFAULT 0"}, {"Operazioni", "CommissioneOut3", "DOUBLE DEFAULT 0"}, _
        {"SLeTP", "RNTitolo", "INT DEFAULT 0"}, {"SLeTP", "Tipo", "TEXT(2)"}, {"SLeTP", "Valore", "DOUBLE DEFAULT 0"}, _
        {"SLeTP", "Note", "TEXT(255)"}, {"SLeTP", "Attivo", "YESNO DEFAULT 0"}, {"SLeTP", "Scattato", "YESNO DEFAULT 0"}, _
        {"ElementiGrafici", "RNTitolo", "INT DEFAULT 0"}, {"ElementiGrafici", "Tipo", "TEXT(4)"}, {"ElementiGrafici", "DataP1", "DATETIME"}, _
        {"ElementiGrafici", "ValoreP1", "DOUBLE DEFAULT 0"}, {"ElementiGrafici", "DataP2", "DATETIME"}, {"ElementiGrafici", "ValoreP2", "DOUBLE DEFAULT 0"}, _
        {"ElementiGrafici", "DataP3", "DATETIME"}, {"ElementiGrafici", "ValoreP3", "DOUBLE DEFAULT 0"}, {"ElementiGrafici", "Testo", "TEXT(255)"}, _
        {"ElementiGrafici", "Colore", "INT DEFAULT 0"}, {"ElementiGrafici", "Spessore", "INT DEFAULT 0"}, _
        {"ElementiGrafici", "TipoVisualizzazione", "INT DEFAULT 0"}, _
        {"Allarmi", "RNTitolo", "INT DEFAULT 0"}, {"Allarmi", "Data", "DATETIME"}, {"Allarmi", "Ora", "DATETIME"}, _
        {"Allarmi", "Tipo", "TEXT(30)"}, {"Allarmi", "Valore", "DOUBLE DEFAULT 0"}, {"Allarmi", "Note", "TEXT(255)"}, _
        {"DatiGenetico", "RNTitolo", "INT DEFAULT 0"}, {"DatiGenetico", "TipoTSPr", "INT DEFAULT 0"}, _
        {"DatiGenetico", "DataElaborazione", "DATETIME"}, {"DatiGenetico", "Descrizione", "TEXT(255)"}, _
        {"DatiGenetico", "Iterazione", "INT DEFAULT 0"}, {"DatiGenetico", "Fitness", "DOUBLE DEFAULT 0"}, _
        {"DatiGenetico", "TSPrGGMediaM1", "INT DEFAULT 0"}, {"DatiGenetico", "TSPrGGMediaM2", "INT DEFAULT 0"}}

    ''' <summary>
    ''' Checks that the data database (DBConnessione2) has every column this version reads and
    ''' adds a missing one with ALTER TABLE (upgrade of an older database).
    ''' </summary>
    Public Sub TestDBDATIFields()
        Dim tabella As String = ""
        Dim colonne As DataColumnCollection = Nothing
        For i As Integer = 0 To CampiDBDATI.GetUpperBound(0)
            If CampiDBDATI(i, 0) <> tabella Then
                tabella = CampiDBDATI(i, 0)
                colonne = Nothing
                Try
                    colonne = LeggiTabella(DBConnessione2, "SELECT * FROM " & tabella & " WHERE 1=0").Columns
                Catch
                End Try
            End If
            ' A table that can't be read is left alone.
            If colonne Is Nothing Then Continue For
            If Not colonne.Contains(CampiDBDATI(i, 1)) Then
                ' "DEFAULT 0" is given by an UPDATE after the ALTER, so the rows already there
                ' get it too.
                Dim tipo As String = CampiDBDATI(i, 2)
                Dim azzera As Boolean = tipo.EndsWith(" DEFAULT 0")
                If azzera Then tipo = Left(tipo, Len(tipo) - Len(" DEFAULT 0"))
                Try
                    EseguiSQL(DBConnessione2, "ALTER TABLE " & tabella & " ADD COLUMN [" & CampiDBDATI(i, 1) & "] " & tipo)
                    If azzera Then EseguiSQL(DBConnessione2, "UPDATE " & tabella & " SET [" & CampiDBDATI(i, 1) & "]=?", 0)
                Catch
                End Try
            End If
        Next
    End Sub

    ' ==========================================================================================
    ' Preferences
    ' ==========================================================================================

    Private Const SEZIONEPREF As String = "Settings\Options"

    ''' <summary>Default look of a chart (all the options of StructGraficoAvanzato).</summary>
    Private Function GraficoAvanzatoDefault() As StructGraficoAvanzato
        Dim g As StructGraficoAvanzato
        g.AreaPercentualeYGrafico = 70
        g.AreaPercentualeYIndicatore = 20
        g.AreaPercentualeYVolume = 10
        g.AreaSbalzoNumeroGiorni = 5
        g.AsseYSxPlot = True
        g.AsseYSxTestoPlot = True
        g.AsseYDxPlot = True
        g.AsseYDxTestoPlot = True
        g.AssiColore = Color.Black.ToArgb
        g.GrigliaXPlot = True
        g.GrigliaXColore = Color.LightGray.ToArgb
        g.GrigliaXStile = 2
        g.SfondoColore = Color.White.ToArgb
        g.SLTPOn = True
        g.SLTPOff = False
        g.SLTPEstesi = False
        g.SLTPColoreSL = Color.Red.ToArgb
        g.SLTPColoreTP = Color.Green.ToArgb
        g.GraficoCandeleColoreBorderUp = Color.DarkGreen.ToArgb
        g.GraficoCandeleColoreFillUp = Color.LimeGreen.ToArgb
        g.GraficoCandeleColoreBorderDown = Color.DarkRed.ToArgb
        g.GraficoCandeleColoreFillDown = Color.Red.ToArgb
        g.GraficoBarreColore = Color.Black.ToArgb
        g.GraficoLineareColore = Color.Blue.ToArgb
        g.GraficoLineareSpessore = 1
        g.GraficoMediaMobile1Colore = Color.Blue.ToArgb
        g.GraficoMediaMobile1Stile = 0
        g.GraficoMediaMobile2Colore = Color.Magenta.ToArgb
        g.GraficoMediaMobile2Stile = 0
        g.GraficoMediaMobile3Colore = Color.Orange.ToArgb
        g.GraficoMediaMobile3Stile = 0
        g.BollingerPlot = False
        g.BollingerColore = Color.Gray.ToArgb
        g.BollingerStile = 2
        g.PSARPlot = False
        g.PSARColore = Color.Purple.ToArgb
        g.IndicatoreBarre = False
        g.IndicatoreColore = Color.Blue.ToArgb
        g.IndicatoreSpessore = 1
        g.IndicatoreMediaMobileColore = Color.Red.ToArgb
        g.IndicatoreMediaMobileStile = 0
        g.VolumeColore = Color.SteelBlue.ToArgb
        g.VolumeMediaMobileColore = Color.Red.ToArgb
        g.VolumeMediaMobileSpessore = 1
        g.EquityLinePlot = False
        g.EquityLineLongShort = False
        g.EquityLineColore = Color.DarkBlue.ToArgb
        g.EquityLineStile = 0
        g.EquityLineSpessore = 1
        g.OperazioniPlot = True
        g.OperazioniBuyColore = Color.Green.ToArgb
        g.OperazioniSellColore = Color.Red.ToArgb
        g.TSPrincipaleBuyColore = Color.Green.ToArgb
        g.TSPrincipalePlot = False
        g.TSPrincipaleSellColore = Color.Red.ToArgb
        g.TSSecondarioPlot = False
        g.TSSecondarioBuyColore = Color.DarkGreen.ToArgb
        g.TSSecondarioSellColore = Color.DarkRed.ToArgb
        g.EntitaPlot = True
        g.SimboliPTLPlot = False
        g.FibonacciLinePlot = True
        g.FibonacciFanPlot = True
        g.FibonacciFanIncrociatiPlot = True
        g.PTLUpColore = Color.Green.ToArgb
        g.PTLDownColore = Color.Red.ToArgb
        g.PivotPlot = False
        g.PivotColore1 = g.GraficoMediaMobile1Colore
        g.PivotColore2 = g.GraficoMediaMobile2Colore
        g.PivotColore3 = g.GraficoMediaMobile3Colore
        Return g
    End Function

    ''' <summary>Default of every preference (used for every key missing from the registry).</summary>
    Private Function PreferenzeDefault() As StructPreferenzeGenerali
        Dim p As StructPreferenzeGenerali
        With p
            .GeneraleAperturaUltimoDB = 0
            .GeneraleNomeUltimoDB = "MomDatiVX.mdb"
            .GeneraleAperturaUltimoPortafoglio = 0
            .GeneraleNomeUltimoPortafoglio = ""
            .GeneraleRNUltimoPortafoglio = 0
            .GeneraleCaricaUltimoAmbiente = 0
            .GeneraleCaricaManualePDF = 0
            .GeneraleNoAggiornamentoAlberoTitoli = 0
            .YahooStoriciListaTitoli = ""
            .YahooStoriciScaricaUltimi5Anni = -1
            .YahooStoriciScaricaPeriodo = 0
            .YahooStoriciScaricaPeriodoDal = ""
            .YahooStoriciScaricaPeriodoAl = ""
            .YahooEODListaTitoli = ""
            .YahooAzioniImporta = 1
            .YahooAzioniCreaTitoli = 1
            .YahooAzioniImportDescrizione = 0
            .YahooAzioniTestSLTP = 1
            .YahooAzioniTestPTL = 1
            .YahooAzioniTestTSPr = 1
            .YahooAzioniTestTSL = 0
            .YahooAzioniElimina = 0
            .YahooTemporizzaCicla = 0
            .YahooTemporizzaCiclaMinuti = 15
            .YahooTemporizzaLimitaIntervallo = 0
            .YahooTemporizzaLimitaIntervalloDalle = "09:00"
            .YahooTemporizzaLimitaIntervalloAlle = "18:00"
            .YahooTemporizzaLimitaFeriali = 1
            .YahooTemporizzaLanciaAdAvvio = 0
            .YahooTemporizzaLancioGiornaliero = 0
            .YahooTemporizzaLancioGiornalieroAlle = "18:00"
            ' The Yahoo services are served by the local quote server (stubs/QuoteServer, port 18080).
            .YahooAvanzateWebStoriciP1 = "http://127.0.0.1:18080/table.csv?s="
            .YahooAvanzateWebEODP1 = "http://127.0.0.1:18080/"
            .YahooAvanzateWebEODP2 = "d/quotes.csv?s="
            ' ReadPageYahooEOD reads the fields in the order of these f= letters (n: the name).
            .YahooAvanzateWebEODP3 = "&f=snl1d1t1c1ohgv&e=.csv"
            .YahooAvanzateWebPaginaTitolo = "http://127.0.0.1:18080/q?s="
            .YahooAvanzateWebPAginaRicerca = "http://127.0.0.1:18080/p/it/cpi/index.html"
            .MetastockVisualizzaOpzioni = 1
            .MetastockCartellaPrincipale = "C:\"
            .MetastockImportaTuttiDati = -1
            .MetastockImportaDatiRecenti = 0
            .MetastockImportaDefinizioni = 0
            .MetastockImportaTuttiDatiNumeroCampi = 7
            .MetastockImportaDatiRecentiGiornate = 10
            .MetastockImportaDatiRecentiVerificaSplit = 0
            .MetastockCreaTitoli = 1
            .MetastockImportDescrizione = 0
            .ExcelVisualizzaOpzioni = 1
            .ExcelFilePerAggiornamento = ""
            .ExcelNomeFoglioPerAggiornamento = "Foglio1"
            .ExcelDefColonnaTicker = 1
            .ExcelDefColonnaData = 2
            .ExcelDefColonnaClose = 3
            .ExcelDefColonnaDiff = 4
            .ExcelDefColonnaOpen = 5
            .ExcelDefColonnaMin = 6
            .ExcelDefColonnaMax = 7
            .ExcelDefColonnaVolume = 8
            .ExcelRipetiCiclicamente = 0
            .ExcelRipetiCiclicamenteSecondi = "60"
            .GraficoMDIChild = -1
            .GraficoOnTop = 0
            .GraficoScrollWZoom = 0
            .GraficoToolTip = -1
            .GraficoRefreshCiclico = 0
            .GraficoRefreshCiclicoSecondi = 60
            .GraficoScreenDefault = TabP.Titoli
            .GraficoUsaModelloPredefinito = 0
            .GraficoScreenTitoli.ColoreEntita = Color.Blue.ToArgb
            .GraficoScreenTitoli.SpessoreEntita = 1
            .GraficoScreenTitoli.Periodo = "6 Mesi"
            .GraficoScreenTitoli.Tipo = "Candlestick"
            .GraficoScreenTitoli.Indicatore = "MACD"
            .GraficoScreenFondi.ColoreEntita = Color.Blue.ToArgb
            .GraficoScreenFondi.SpessoreEntita = 1
            .GraficoScreenFondi.Periodo = "1 Anno"
            .GraficoScreenFondi.Tipo = "Lineare"
            .GraficoScreenFondi.Indicatore = "MACD"
            .GraficoTitoli = GraficoAvanzatoDefault()
            .GraficoFondi = GraficoAvanzatoDefault()
            .LineareTitolo1 = 0
            .LineareTitolo2 = 0
            .LineareTitolo3 = 0
            .LineareTitolo4 = 0
            .LineareTitolo5 = 0
            .LineareTitolo6 = 0
            .LineareTitolo7 = 0
            .LineareTitolo8 = 0
            .LineareTitolo9 = 0
            .LineareTitolo10 = 0
            .LineareTitolo11 = 0
            .LineareTitolo12 = 0
            ' Line colours of the comparison chart, VB6 RGB values (RGBToLong).
            .LineareTitolo1Colore = RGBToLong(0, 0, 255)
            .LineareTitolo2Colore = RGBToLong(255, 0, 0)
            .LineareTitolo3Colore = RGBToLong(0, 128, 0)
            .LineareTitolo4Colore = RGBToLong(255, 128, 0)
            .LineareTitolo5Colore = RGBToLong(128, 0, 128)
            .LineareTitolo6Colore = RGBToLong(0, 128, 128)
            .LineareTitolo7Colore = RGBToLong(128, 64, 0)
            .LineareTitolo8Colore = RGBToLong(255, 0, 255)
            .LineareTitolo9Colore = RGBToLong(0, 0, 128)
            .LineareTitolo10Colore = RGBToLong(128, 128, 0)
            .LineareTitolo11Colore = RGBToLong(128, 128, 128)
            .LineareTitolo12Colore = RGBToLong(0, 0, 0)
            .AllarmiVisualizzaTutti = 1
            .AllarmiApriGrigliaScattati = 1
            .TickerBarListaTitoli = ""
            .TickerBarRipetiCiclicamenteSecondi = "30"
            .TickerBarTickerVisualizzato = "Ticker3"
            .VisualizzaPulsantePr1 = True
            .VisualizzaPulsantePr2 = True
            .VisualizzaPulsantePr3 = True
            .VisualizzaPulsantePr4 = True
            .VisualizzaPulsantePr5 = True
            .VisualizzaPulsantePr6 = True
            .VisualizzaPulsantePr7 = True
            .VisualizzaPulsantePr8 = True
            .VisualizzaPulsanteGrafico1 = True
            .VisualizzaPulsanteGrafico2 = True
            .VisualizzaPulsanteGrafico3 = True
            .MostraFinestraOpzioniInternazionali = True
            .GeneticoNumeroIndividui = 50
            .GeneticoNumeroGenerazioni = 100
            .GeneticoProbabilitaCrossover = 0.8
            .GeneticoProbabilitaMutazione = 0.15
            .GeneticoCapitaleIniziale = 10000
            .GeneticoCommissioniFisseIn = 0
            .GeneticoCommissioniPercIn = 0
            .GeneticoCommissioniFisseOut = 0
            .GeneticoCommissioniPercOut = 0
            .GeneticoEquityCumulativa = 0
            .GeneticoLongShort = 0
            .GeneticoValoreMinimoMM1 = 2
            .GeneticoValoreMassimoMM1 = 50
            .GeneticoValoreMinimoMM2 = 5
            .GeneticoValoreMassimoMM2 = 200
        End With
        Return p
    End Function

    ' Nested structures are kept in a sub-section named after the field.
    Private Function IsSottoSezione(ByVal t As Type) As Boolean
        Return t Is GetType(StructGraficoAvanzato) OrElse t Is GetType(StructGraficoScreen)
    End Function

    ' Registry text of a preference value: flags -1/0, numbers with ".", text as it is.
    Private Function Pref2Str(ByVal v As Object) As String
        If v Is Nothing Then Return ""
        If TypeOf v Is Boolean Then Return CStr(CInt(CBool(v)))
        If TypeOf v Is Single Then Return CSng(v).ToString("R", CultureInfo.InvariantCulture)
        If TypeOf v Is Double Then Return CDbl(v).ToString("R", CultureInfo.InvariantCulture)
        If TypeOf v Is String Then Return CStr(v)
        Return Convert.ToString(v, CultureInfo.InvariantCulture)
    End Function

    ' Value of a preference of type t from its registry text; predef when it can't be read.
    Private Function Str2Pref(ByVal s As String, ByVal t As Type, ByVal predef As Object) As Object
        Try
            If t Is GetType(String) Then Return s
            If t Is GetType(Boolean) Then
                Dim b As Boolean
                If Boolean.TryParse(Trim(s), b) Then Return b
                Return Val(s) <> 0
            End If
            Dim d As Double
            If Not Double.TryParse(Trim(s), NumberStyles.Float, CultureInfo.InvariantCulture, d) Then d = Val(s)
            If t Is GetType(Integer) Then Return CInt(d)
            If t Is GetType(Long) Then Return CLng(d)
            If t Is GetType(Single) Then Return CSng(d)
            If t Is GetType(Double) Then Return d
        Catch
        End Try
        Return predef
    End Function

    ' Reads every field of a boxed structure from the section; nested structures recurse.
    Private Sub LeggiStruttura(ByVal o As ValueType, ByVal sezione As String)
        For Each fi As FieldInfo In o.GetType().GetFields(BindingFlags.Public Or BindingFlags.Instance)
            If IsSottoSezione(fi.FieldType) Then
                Dim sottostr As ValueType = CType(fi.GetValue(o), ValueType)
                LeggiStruttura(sottostr, sezione & "\" & fi.Name)
                fi.SetValue(o, sottostr)
            Else
                Dim predef As Object = fi.GetValue(o)
                Dim s As String = GetSetting(My.Application.Info.Title, sezione, fi.Name, Pref2Str(predef))
                fi.SetValue(o, Str2Pref(s, fi.FieldType, predef))
            End If
        Next
    End Sub

    ' Writes every field of a boxed structure to the section; nested structures recurse.
    Private Sub ScriviStruttura(ByVal o As ValueType, ByVal sezione As String)
        For Each fi As FieldInfo In o.GetType().GetFields(BindingFlags.Public Or BindingFlags.Instance)
            If IsSottoSezione(fi.FieldType) Then
                ScriviStruttura(CType(fi.GetValue(o), ValueType), sezione & "\" & fi.Name)
            Else
                SaveSetting(My.Application.Info.Title, sezione, fi.Name, Pref2Str(fi.GetValue(o)))
            End If
        Next
    End Sub

    ''' <summary>Reads every preference from the registry, with its default when missing.</summary>
    Public Sub ReadPreferenze()
        Dim o As ValueType = PreferenzeDefault()
        LeggiStruttura(o, SEZIONEPREF)
        PreferenzeGenerali = CType(o, StructPreferenzeGenerali)
    End Sub

    ''' <summary>Writes every preference to the registry.</summary>
    Public Sub SavePreferenze()
        ScriviStruttura(PreferenzeGenerali, SEZIONEPREF)
    End Sub

    ''' <summary>
    ''' Writes one preference at once and updates it in memory. sezione "PreferenzeGenerali"
    ''' (or "") is a field of PreferenzeGenerali; the name of a nested structure
    ''' (GraficoTitoli, GraficoScreenFondi, ...) is a field of that structure.
    ''' </summary>
    Public Sub ScriviPreferenze(ByVal sezione As String, ByVal chiave As String, ByVal valore As String)
        Const CERCA As BindingFlags = BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase
        Dim o As ValueType = PreferenzeGenerali
        Dim sez As String = SEZIONEPREF
        If sezione = "" Or UCase(sezione) = "PREFERENZEGENERALI" Then
            Dim fi As FieldInfo = GetType(StructPreferenzeGenerali).GetField(chiave, CERCA)
            If fi IsNot Nothing AndAlso Not IsSottoSezione(fi.FieldType) Then
                fi.SetValue(o, Str2Pref(valore, fi.FieldType, fi.GetValue(o)))
                chiave = fi.Name
            End If
        Else
            sez = SEZIONEPREF & "\" & sezione
            Dim fs As FieldInfo = GetType(StructPreferenzeGenerali).GetField(sezione, CERCA)
            If fs IsNot Nothing AndAlso IsSottoSezione(fs.FieldType) Then
                sez = SEZIONEPREF & "\" & fs.Name
                Dim sottostr As ValueType = CType(fs.GetValue(o), ValueType)
                Dim fi As FieldInfo = fs.FieldType.GetField(chiave, CERCA)
                If fi IsNot Nothing Then
                    fi.SetValue(sottostr, Str2Pref(valore, fi.FieldType, fi.GetValue(sottostr)))
                    fs.SetValue(o, sottostr)
                    chiave = fi.Name
                End If
            End If
        End If
        PreferenzeGenerali = CType(o, StructPreferenzeGenerali)
        SaveSetting(My.Application.Info.Title, sez, chiave, valore)
    End Sub

    ' ==========================================================================================
    ' Database helpers
    ' ==========================================================================================

    ' Runs a SELECT with positional ? parameters and returns its table.
    Public Function LeggiTabella(ByVal conn As OleDbConnection, ByVal sql As String, ByVal ParamArray valori() As Object) As DataTable
        Dim comando As New OleDbCommand
        comando.Connection = conn
        comando.CommandType = CommandType.Text
        comando.CommandText = sql
        For Each v As Object In valori
            comando.Parameters.AddWithValue("?", v)
        Next
        Dim adattatore As New OleDbDataAdapter
        adattatore.SelectCommand = comando
        Dim ds As New DataSet
        adattatore.Fill(ds)
        Return ds.Tables(0)
    End Function

    ' Runs a statement with positional ? parameters.
    Public Sub EseguiSQL(ByVal conn As OleDbConnection, ByVal sql As String, ByVal ParamArray valori() As Object)
        Dim comando As New OleDbCommand
        comando.Connection = conn
        comando.CommandType = CommandType.Text
        comando.CommandText = sql
        For Each v As Object In valori
            comando.Parameters.AddWithValue("?", v)
        Next
        comando.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Fills the markers of sql from left to right, one argument each: %n number ("." decimal),
    ''' %s quoted text, %d Jet date #MM/dd/yyyy# (date only), %b -1/0. Null for a missing value.
    ''' The arguments may also come as one array.
    ''' </summary>
    Public Sub SetParSQL(ByRef sql As String, ByVal ParamArray parametri() As Object)
        If sql Is Nothing OrElse parametri Is Nothing Then Exit Sub
        Dim posizione As Integer = 0
        For Each parametro As Object In parametri
            ' Next marker after the text already inserted.
            Dim p As Integer = posizione
            Dim tipo As Char = Nothing
            Do
                p = sql.IndexOf("%"c, p)
                If p < 0 OrElse p + 1 >= sql.Length Then Exit Sub
                tipo = sql.Chars(p + 1)
                If "nsdb".IndexOf(tipo) >= 0 Then Exit Do
                p += 1
            Loop
            Dim testo As String
            Select Case tipo
                Case "n"c : testo = SQLNumero(parametro)
                Case "s"c : testo = SQLTesto(parametro)
                Case "d"c : testo = SQLData(parametro)
                Case Else : testo = SQLFlag(parametro)
            End Select
            sql = sql.Substring(0, p) & testo & sql.Substring(p + 2)
            posizione = p + testo.Length
        Next
    End Sub

    Private Function SQLNumero(ByVal v As Object) As String
        If v Is Nothing OrElse IsDBNull(v) Then Return "Null"
        Dim inv As CultureInfo = CultureInfo.InvariantCulture
        If TypeOf v Is Single Then Return CSng(v).ToString("R", inv)
        If TypeOf v Is Double Then Return CDbl(v).ToString("R", inv)
        If TypeOf v Is Boolean Then Return CStr(CInt(CBool(v)))
        If TypeOf v Is [Enum] Then Return CLng(v).ToString(inv)
        If TypeOf v Is String Then
            Dim s As String = Trim(CStr(v))
            If s = "" Then Return "Null"
            Dim d As Double
            ' Text made by CStr in the current culture first, then "." decimal text.
            If Double.TryParse(s, NumberStyles.Float, CultureInfo.CurrentCulture, d) Then Return d.ToString("R", inv)
            If Double.TryParse(s, NumberStyles.Float, inv, d) Then Return d.ToString("R", inv)
            Return Val(s).ToString("R", inv)
        End If
        If TypeOf v Is IConvertible Then Return Convert.ToString(v, inv)
        Return Val(v).ToString("R", inv)
    End Function

    Private Function SQLTesto(ByVal v As Object) As String
        If v Is Nothing OrElse IsDBNull(v) Then Return "Null"
        Return "'" & CStr(v).Replace("'", "''") & "'"
    End Function

    Private Function SQLData(ByVal v As Object) As String
        If v Is Nothing OrElse IsDBNull(v) Then Return "Null"
        Dim d As Date
        If TypeOf v Is Date Then
            d = CDate(v)
        ElseIf TypeOf v Is String Then
            Dim s As String = Trim(CStr(v))
            If s = "" Then Return "Null"
            If Not Date.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, d) Then
                If Not Date.TryParse(s, New CultureInfo("it-IT"), DateTimeStyles.None, d) Then
                    d = Date.Parse(s, CultureInfo.InvariantCulture)
                End If
            End If
        Else
            ' A number is a Jet date serial (0 = 30/12/1899).
            d = Date.FromOADate(CDbl(v))
        End If
        Return "#" & d.ToString("MM'/'dd'/'yyyy", CultureInfo.InvariantCulture) & "#"
    End Function

    Private Function SQLFlag(ByVal v As Object) As String
        If v Is Nothing OrElse IsDBNull(v) Then Return "0"
        If CBool(v) Then Return "-1"
        Return "0"
    End Function

    ''' <summary>"" for a DBNull or Nothing value, otherwise its text.</summary>
    Public Function ChkDBNull(ByVal v As Object) As String
        If v Is Nothing OrElse IsDBNull(v) Then Return ""
        Return CStr(v)
    End Function

    ''' <summary>A single space for an empty text (the database's empty text).</summary>
    Public Function CheckBlank(ByVal s As String) As String
        If s Is Nothing OrElse Trim(s) = "" Then Return " "
        Return s
    End Function

    ''' <summary>As CheckBlank, for text going to a %s marker (quotes are doubled by SetParSQL).</summary>
    Public Function CheckBlankSQL(ByVal s As String) As String
        If s Is Nothing OrElse Trim(s) = "" Then Return " "
        Return s
    End Function

    ''' <summary>Removes the "%" characters, which SetParSQL would take for markers.</summary>
    Public Function ClearPercent(ByVal s As String) As String
        If s Is Nothing Then Return ""
        Return s.Replace("%", "")
    End Function

    ''' <summary>Replaces the non-printable characters with spaces, keeping the length.</summary>
    Public Function ClearNPC(ByVal s As String) As String
        If s Is Nothing Then Return ""
        Dim c() As Char = s.ToCharArray()
        For i As Integer = 0 To c.Length - 1
            If AscW(c(i)) < 32 Then c(i) = " "c
        Next
        Return New String(c)
    End Function

    ''' <summary>Text of an amount that Val reads: "." decimal, no currency sign or grouping.</summary>
    Public Function ClearValuta(ByVal v As Object) As String
        If v Is Nothing OrElse IsDBNull(v) Then Return "0"
        If Not TypeOf v Is String AndAlso IsNumeric(v) Then Return Trim(Str(CDbl(v)))
        Dim s As String = CStr(v)
        For Each c As String In New String() {"€", "$", "£", " ", ChrW(160)}
            s = s.Replace(c, "")
        Next
        Dim pv As Integer = s.LastIndexOf(","c)
        Dim pp As Integer = s.LastIndexOf("."c)
        If pv >= 0 And pp >= 0 Then
            ' The last of the two is the decimal separator, the other groups thousands.
            If pv > pp Then
                s = s.Replace(".", "").Replace(",", ".")
            Else
                s = s.Replace(",", "")
            End If
        ElseIf pv >= 0 Then
            s = s.Replace(",", ".")
        End If
        Return s
    End Function

    ''' <summary>File name without the characters a file name can't hold.</summary>
    Public Function CheckSlash(ByVal s As String) As String
        If s Is Nothing Then Return ""
        For Each c As String In New String() {"/", "\", ":", "*", "?", """", "<", ">", "|"}
            s = s.Replace(c, "-")
        Next
        Return s
    End Function

    ''' <summary>Date of a "dd-MMM-yy" text (e.g. "07-Jun-07"), English or Italian months.</summary>
    Public Function ParseDate(ByVal s As String) As Date
        Dim parti() As String = Trim(s).Split("-"c)
        Dim mesiEn() As String = {"JAN", "FEB", "MAR", "APR", "MAY", "JUN", "JUL", "AUG", "SEP", "OCT", "NOV", "DEC"}
        Dim mesiIt() As String = {"GEN", "FEB", "MAR", "APR", "MAG", "GIU", "LUG", "AGO", "SET", "OTT", "NOV", "DIC"}
        Dim m As Integer = Array.IndexOf(mesiEn, UCase(Left(parti(1), 3))) + 1
        If m = 0 Then m = Array.IndexOf(mesiIt, UCase(Left(parti(1), 3))) + 1
        If m = 0 Then Throw New FormatException("Mese non riconosciuto: " & s)
        Dim anno As Integer = CInt(parti(2))
        If anno < 100 Then anno = If(anno < 30, 2000 + anno, 1900 + anno)
        Return DateSerial(anno, m, CInt(parti(0)))
    End Function

    ''' <summary>VB6 RGB value r + g*256 + b*65536.</summary>
    Public Function RGBToLong(ByVal r As Integer, ByVal g As Integer, ByVal b As Integer) As Long
        Return CLng(r And &HFF) + CLng(g And &HFF) * 256 + CLng(b And &HFF) * 65536
    End Function

    ''' <summary>Red, green and blue of a VB6 RGB value.</summary>
    Public Function LongToRGB(ByVal c As Long) As StructColorRGB
        Dim rgb As StructColorRGB
        rgb.r = CInt(c And &HFF)
        rgb.g = CInt((c >> 8) And &HFF)
        rgb.b = CInt((c >> 16) And &HFF)
        Return rgb
    End Function

    ''' <summary>Swaps "." and "," in a number's text.</summary>
    Public Function ScambiaSeparatore(ByVal s As String) As String
        If s Is Nothing Then Return ""
        Return s.Replace(".", ChrW(1)).Replace(",", ".").Replace(ChrW(1), ",")
    End Function

    ''' <summary>Excel column letters of a 1-based position (1 "A", 27 "AA"; 0 "").</summary>
    Public Function Pos2ExcelCol(ByVal pos As Integer) As String
        Dim s As String = ""
        Do While pos > 0
            Dim resto As Integer = (pos - 1) Mod 26
            s = Chr(65 + resto) & s
            pos = (pos - 1 - resto) \ 26
        Loop
        Return s
    End Function

    ''' <summary>1-based position of Excel column letters; 0 for "" or invalid text.</summary>
    Public Function ExcelCol2Pos(ByVal col As String) As Integer
        If col Is Nothing Then Return 0
        Dim s As String = UCase(Trim(col))
        If s = "" Then Return 0
        Dim pos As Integer = 0
        For Each c As Char In s
            If c < "A"c Or c > "Z"c Then Return 0
            pos = pos * 26 + (AscW(c) - 64)
        Next
        Return pos
    End Function

    ''' <summary>Name of a security; "" when not found.</summary>
    Public Function GetNameTitolo(ByVal rn As Long) As String
        If rn = 0 Then Return ""
        Dim t As DataTable = LeggiTabella(DBConnessione2, "SELECT Nome FROM Titoli WHERE RN=?", rn)
        If t.Rows.Count = 0 Then Return ""
        Return Trim(ChkDBNull(t.Rows(0).Item(0)))
    End Function

    Private Function CampoS(ByVal r As DataRow, ByVal nome As String) As String
        If Not r.Table.Columns.Contains(nome) Then Return ""
        Return Trim(ChkDBNull(r.Item(nome)))
    End Function

    Private Function CampoN(ByVal r As DataRow, ByVal nome As String) As Double
        If Not r.Table.Columns.Contains(nome) OrElse IsDBNull(r.Item(nome)) Then Return 0
        Return Val(Str(r.Item(nome)))
    End Function

    Private Function CampoB(ByVal r As DataRow, ByVal nome As String) As Boolean
        If Not r.Table.Columns.Contains(nome) OrElse IsDBNull(r.Item(nome)) Then Return False
        Return CBool(r.Item(nome))
    End Function

    ''' <summary>Parameters of a security (Titoli row); an empty structure when not found.</summary>
    Public Function ReadParTitolo(ByVal rn As Long) As StructParamAT
        Dim p As StructParamAT
        p.Nome = "" : p.Paniere = "" : p.Ticker1 = "" : p.Ticker2 = "" : p.Ticker3 = ""
        p.Ticker4 = "" : p.Ticker5 = "" : p.Ticker6 = "" : p.PreferenzaTS = ""
        p.ModelloGrafico30 = "" : p.FileMetastock = "" : p.Data1 = " " : p.Data2 = " "

        Dim t As DataTable = LeggiTabella(DBConnessione2, "SELECT * FROM Titoli WHERE RN=?", rn)
        If t.Rows.Count = 0 Then Return p
        Dim r As DataRow = t.Rows(0)

        p.Nome = CampoS(r, "Nome")
        p.Paniere = CampoS(r, "Paniere")
        p.Ticker1 = CampoS(r, "Ticker1")
        p.Ticker2 = CampoS(r, "Ticker2")
        p.Ticker3 = CampoS(r, "Ticker3")
        p.Ticker4 = CampoS(r, "Ticker4")
        p.Ticker5 = CampoS(r, "Ticker5")
        p.Ticker6 = CampoS(r, "Ticker6")
        p.PreferenzaTS = CampoS(r, "PreferenzaTS")
        p.ModelloGrafico30 = CampoS(r, "Aux1")
        p.FlagTrading = CampoB(r, "FlagTrading")
        p.TipoMetastock = CampoB(r, "TipoMetastock")
        p.FileMetastock = CampoS(r, "FileMetastock")
        p.AttivazioneMM1 = CampoB(r, "AttivazioneMM1")
        p.AttivazioneMM2 = CampoB(r, "AttivazioneMM2")
        p.AttivazioneMM3 = CampoB(r, "AttivazioneMM3")
        p.AttivazioneTSPr = CampoB(r, "AttivazioneTSPr")
        p.AttivazioneTSSec = CampoB(r, "AttivazioneTSSec")
        p.TSPrGGMediaM1 = CInt(CampoN(r, "TSPrGGMediaM1"))
        p.TSPrGGMediaM2 = CInt(CampoN(r, "TSPrGGMediaM2"))
        p.TSSecSogliaPercRSI = CSng(CampoN(r, "TSSecSogliaPercRSI"))
        p.TSSecSogliaPercROC = CSng(CampoN(r, "TSSecSogliaPercROC"))
        p.TSSecSogliaPercMACD = CSng(CampoN(r, "TSSecSogliaPercMACD"))
        p.TSSecSogliaPercPC = CSng(CampoN(r, "TSSecSogliaPercPC"))
        p.TSSecSogliaPercStocastico = CSng(CampoN(r, "TSSecSogliaPercStocastico"))
        p.TSSecSogliaPercOBV = CSng(CampoN(r, "TSSecSogliaPercOBV"))
        p.TSSecSogliaPercVolatilita = CSng(CampoN(r, "TSSecSogliaPercVolatilita"))
        p.TSSecSogliaPercADX = CSng(CampoN(r, "TSSecSogliaPercADX"))
        p.GGBaseRSI = CInt(CampoN(r, "GGBaseRSI"))
        p.GGMediaMRSI = CInt(CampoN(r, "GGMediaMRSI"))
        p.GGBaseROC = CInt(CampoN(r, "GGBaseROC"))
        p.GGMediaMROC = CInt(CampoN(r, "GGMediaMROC"))
        p.GGMediaMMACD = CInt(CampoN(r, "GGMediaMMACD"))
        p.GGPistaC = CInt(CampoN(r, "GGPistaC"))
        p.GGMediaPistaC = CInt(CampoN(r, "GGMediaPistaC"))
        p.GGBaseStocastico = CInt(CampoN(r, "GGBaseStocastico"))
        p.GGMediaStocastico = CInt(CampoN(r, "GGMediaStocastico"))
        p.GGMediaOBV = CInt(CampoN(r, "GGMediaOBV"))
        p.GGBaseVolatilita = CInt(CampoN(r, "GGBaseVolatilita"))
        p.GGMediaVolatilita = CInt(CampoN(r, "GGMediaVolatilita"))
        p.GGBaseADX = CInt(CampoN(r, "GGBaseADX"))
        p.GGMediaADX = CInt(CampoN(r, "GGMediaADX"))
        p.GGBaseDEMA = CInt(CampoN(r, "GGBaseDEMA"))
        p.GGBaseSMA = CInt(CampoN(r, "GGBaseSMA"))
        p.GGMediaM1 = CInt(CampoN(r, "GGMediaM1"))
        p.GGMediaM2 = CInt(CampoN(r, "GGMediaM2"))
        p.GGMediaM3 = CInt(CampoN(r, "GGMediaM3"))
        p.GGMediaVolume = CInt(CampoN(r, "GGMediaVolume"))
        p.GGBaseBollinger = CInt(CampoN(r, "GGBaseBollinger"))
        p.NSTDDEVBollinger = CInt(CampoN(r, "NSTDDEVBollinger"))
        p.TSCommissInFisse = CSng(CampoN(r, "TSCommissInFisse"))
        p.TSCommissInPerc = CSng(CampoN(r, "TSCommissInPerc"))
        p.TSCommissOutFisse = CSng(CampoN(r, "TSCommissOutFisse"))
        p.TSCommissOutPerc = CSng(CampoN(r, "TSCommissOutPerc"))
        ' No column for it in the schema: the genetic preference gives it otherwise.
        If r.Table.Columns.Contains("EquityLineCumulative") Then
            p.EquityLineCumulative = If(CampoN(r, "EquityLineCumulative") <> 0, 1, 0)
        Else
            p.EquityLineCumulative = If(PreferenzeGenerali.GeneticoEquityCumulativa <> 0, 1, 0)
        End If

        ' First and last quote date.
        Dim tp As DataTable = LeggiTabella(DBConnessione2, "SELECT TOP 1 Data FROM Valori WHERE RNTitolo=? ORDER BY Data", rn)
        If tp.Rows.Count > 0 AndAlso Not IsDBNull(tp.Rows(0).Item(0)) Then p.Data1 = CStr(CDate(tp.Rows(0).Item(0)).Date)
        Dim tu As DataTable = LeggiTabella(DBConnessione2, "SELECT TOP 1 Data FROM Valori WHERE RNTitolo=? ORDER BY Data DESC", rn)
        If tu.Rows.Count > 0 AndAlso Not IsDBNull(tu.Rows(0).Item(0)) Then p.Data2 = CStr(CDate(tu.Rows(0).Item(0)).Date)

        Return p
    End Function

    ' Default indicator and trading-system parameters of a new security.
    Private ReadOnly DefaultTitoli(,) As Object = { _
        {"AttivazioneMM1", 0}, {"GGMediaM1", 20}, {"AttivazioneMM2", 0}, {"GGMediaM2", 50}, _
        {"AttivazioneMM3", 0}, {"GGMediaM3", 200}, {"GGMediaVolume", 20}, {"GGBaseBollinger", 20}, _
        {"NSTDDEVBollinger", 2}, {"AllarmeSL", 0}, {"AllarmeTP", 0}, {"AllarmePerfUp", 0}, _
        {"AllarmePerfDown", 0}, {"AllarmeTSPr", 0}, {"AllarmeTSSec", 0}, {"FlagTrading", 0}, _
        {"AllarmeTSL", 0}, {"TSLSoglia", 5.0}, {"TSLNumGG", 20}, _
        {"AttivazioneTSPr", 0}, {"TSPrGGMediaM1", 9}, {"TSPrGGMediaM2", 26}, {"AttivazioneTSSec", 0}, _
        {"TSSecSogliaPercRSI", 0.0}, {"TSSecSogliaPercROC", 0.0}, {"TSSecSogliaPercMACD", 0.0}, _
        {"TSSecSogliaPercPC", 0.0}, {"TSSecSogliaPercStocastico", 0.0}, {"TSSecSogliaPercOBV", 0.0}, _
        {"TSSecSogliaPercVolatilita", 0.0}, {"TSSecSogliaPercADX", 0.0}, _
        {"GGBaseRSI", 14}, {"GGMediaMRSI", 9}, {"GGBaseROC", 12}, {"GGMediaMROC", 9}, _
        {"GGMediaMMACD", 9}, {"GGPistaC", 20}, {"GGMediaPistaC", 9}, {"GGBaseStocastico", 14}, _
        {"GGMediaStocastico", 3}, {"GGMediaOBV", 9}, {"GGBaseVolatilita", 20}, {"GGMediaVolatilita", 9}, _
        {"GGBaseADX", 14}, {"GGMediaADX", 9}, _
        {"TSCommissInFisse", 0.0}, {"TSCommissInPerc", 0.0}, {"TSCommissOutFisse", 0.0}, {"TSCommissOutPerc", 0.0}, _
        {"GGBaseDEMA", 20}, {"GGBaseSMA", 20}}

    ' Text columns that get the empty text " " when a new security leaves them blank; the basket gets
    ' "Nuovi Titoli" instead, since the title picker (f_scegli) files every title in its basket's folder.
    Private ReadOnly TestiTitoli() As String = {"Nome", "Tipo", "Paniere", "Commento", "Ticker1", "Ticker2", "Ticker3", _
        "Ticker4", "Ticker5", "Ticker6", "PreferenzaTS", "Aux1", "NoteBreve", "NoteLungo", _
        "OperativitaBreve", "OperativitaLungo", "FileMetastock"}

    ''' <summary>
    ''' Gives a newly inserted security (which has only name, type, basket and ticker) the
    ''' default indicator, trading-system and alarm parameters.
    ''' </summary>
    Public Sub UpdateDefaultTitoli(ByRef rn As Long)
        Dim t As DataTable = LeggiTabella(DBConnessione2, "SELECT * FROM Titoli WHERE RN=?", rn)
        If t.Rows.Count = 0 Then Exit Sub
        Dim r As DataRow = t.Rows(0)

        Dim sql As String = ""
        Dim valori As New List(Of Object)
        For i As Integer = 0 To DefaultTitoli.GetUpperBound(0)
            If t.Columns.Contains(CStr(DefaultTitoli(i, 0))) Then
                sql &= If(sql = "", "", ", ") & CStr(DefaultTitoli(i, 0)) & "=?"
                valori.Add(DefaultTitoli(i, 1))
            End If
        Next
        For Each nome As String In TestiTitoli
            If t.Columns.Contains(nome) AndAlso Trim(ChkDBNull(r.Item(nome))) = "" Then
                sql &= If(sql = "", "", ", ") & nome & "=?"
                valori.Add(If(nome = "PreferenzaTS", "RSI", If(nome = "Paniere", "Nuovi Titoli", " ")))
            End If
        Next
        If sql = "" Then Exit Sub
        valori.Add(rn)
        EseguiSQL(DBConnessione2, "UPDATE Titoli SET " & sql & " WHERE RN=?", valori.ToArray())
    End Sub

    ' DELETE on the data database; rntit = 0 means every row.
    Private Sub SQLDeleteTabella(ByVal tabella As String, ByVal colonna As String, ByVal rntit As Long)
        If rntit = 0 Then
            EseguiSQL(DBConnessione2, "DELETE FROM " & tabella)
        Else
            EseguiSQL(DBConnessione2, "DELETE FROM " & tabella & " WHERE " & colonna & "=?", rntit)
        End If
    End Sub

    Public Sub SQLDeletePortafogli()
        EseguiSQL(DBConnessione2, "DELETE FROM Portafogli")
    End Sub

    Public Sub SQLDeleteOperazioni(ByVal rntit As Long)
        SQLDeleteTabella("Operazioni", "RNTitolo", rntit)
    End Sub

    Public Sub SQLDeleteTitoliPortafoglio(ByVal rntit As Long)
        SQLDeleteTabella("TitoliPortafoglio", "RNTitolo", rntit)
    End Sub

    Public Sub SQLDeleteTitoli(ByVal rntit As Long)
        SQLDeleteTabella("Titoli", "RN", rntit)
    End Sub

    ''' <summary>Deletes quotes: rntit 0 = all securities; dtini/dtfin Nothing = all dates.</summary>
    Public Sub SQLDeleteValori(ByVal rntit As Long, ByVal dtini As Date, ByVal dtfin As Date)
        Dim sql As String = "DELETE FROM Valori"
        Dim valori As New List(Of Object)
        If rntit <> 0 Then
            sql &= " WHERE RNTitolo=?"
            valori.Add(rntit)
        End If
        If dtini <> Nothing Or dtfin <> Nothing Then
            sql &= If(valori.Count = 0, " WHERE ", " AND ") & "Data>=? AND Data<=?"
            valori.Add(dtini.Date)
            valori.Add(dtfin.Date)
        End If
        EseguiSQL(DBConnessione2, sql, valori.ToArray())
    End Sub

    Public Sub SQLDeleteDatiGenetico(ByVal rntit As Long)
        SQLDeleteTabella("DatiGenetico", "RNTitolo", rntit)
    End Sub

    Public Sub SQLDeleteElementiGrafici(ByVal rntit As Long)
        SQLDeleteTabella("ElementiGrafici", "RNTitolo", rntit)
    End Sub

    Public Sub SQLDeleteSLeTP(ByVal rntit As Long)
        SQLDeleteTabella("SLeTP", "RNTitolo", rntit)
    End Sub

    Public Sub SQLDeleteAlarm(ByVal rntit As Long)
        SQLDeleteTabella("Allarmi", "RNTitolo", rntit)
    End Sub

    ' ==========================================================================================
    ' Interface helpers (on the default instance frmMain)
    ' ==========================================================================================

    ' Progress of ValBarraAvanzamento, kept with its fractions.
    Private avanzamento As Double = 0

    ''' <summary>Busy state: wait cursor, message in the status bar, progress bar at zero.</summary>
    Public Sub CursorOff(ByVal msg As String)
        Cursor.Current = Cursors.WaitCursor
        frmMain.Cursor = Cursors.WaitCursor
        frmMain.ToolStripStatusLabel.Text = msg
        frmMain.pbar1.Value = 0
        avanzamento = 0
        Application.DoEvents()
    End Sub

    ''' <summary>End of the busy state: the cursor comes back, the message stays.</summary>
    Public Sub CursorOn()
        frmMain.Cursor = Cursors.Default
        Cursor.Current = Cursors.Default
        Application.DoEvents()
    End Sub

    ''' <summary>Message in the status bar of frmMain.</summary>
    Public Sub PrintMsg(ByVal msg As String)
        frmMain.ToolStripStatusLabel.Text = msg
        Application.DoEvents()
    End Sub

    ''' <summary>Adds incremento percent to the progress bar of frmMain, up to 100.</summary>
    Public Sub ValBarraAvanzamento(ByVal incremento As Double)
        ' The callers also set pbar1.Value themselves: start again from there.
        If CInt(Int(avanzamento)) <> frmMain.pbar1.Value Then avanzamento = frmMain.pbar1.Value
        avanzamento += incremento
        If avanzamento > 100 Then avanzamento = 100
        If avanzamento < 0 Then avanzamento = 0
        frmMain.pbar1.Value = Math.Min(CInt(Int(avanzamento)), frmMain.pbar1.Maximum)
        Application.DoEvents()
    End Sub

    ''' <summary>Yes/No question, Yes the default: -1 for Yes, 0 for No.</summary>
    Public Function SeiSicuro(ByVal msg As String) As Integer
        If MsgBox(msg, MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton1, PGLABEL) = MsgBoxResult.Yes Then Return -1
        Return 0
    End Function

    ''' <summary>Yes/No question, No the default: -1 for Yes, 0 for No.</summary>
    Public Function SeiSicuroNo(ByVal msg As String) As Integer
        If MsgBox(msg, MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, PGLABEL) = MsgBoxResult.Yes Then Return -1
        Return 0
    End Function

    ' ==========================================================================================
    ' Ticker lists, backup, shell
    ' ==========================================================================================

    ''' <summary>
    ''' Tickers of a list "Liste Titoli Yahoo\name.lis" (rows "ticker;description") into
    ''' lista(1..num); rows "&lt;LISTA&gt;;other.lis" bring in that list's tickers.
    ''' </summary>
    Public Sub ListTitoli2Vett(ByRef lista() As String, ByRef num As Integer, ByVal nomelista As String)
        Dim tickers As New List(Of String)
        Dim visitate As New List(Of String)
        If Trim(nomelista) <> "" Then LeggiLista(Trim(nomelista), tickers, visitate)
        num = tickers.Count
        ReDim lista(num)
        For i As Integer = 1 To num
            lista(i) = tickers(i - 1)
        Next
    End Sub

    Private Sub LeggiLista(ByVal nomelista As String, ByVal tickers As List(Of String), ByVal visitate As List(Of String))
        If LCase(Right(nomelista, 4)) = ".lis" Then nomelista = Left(nomelista, Len(nomelista) - 4)
        ' A list that includes itself, directly or not, is read once.
        If visitate.Contains(UCase(nomelista)) Then Exit Sub
        visitate.Add(UCase(nomelista))
        Dim nomefile As String = path_db & "Liste Titoli Yahoo\" & nomelista & ".lis"
        If Not File.Exists(nomefile) Then Exit Sub
        Using lettore As New Microsoft.VisualBasic.FileIO.TextFieldParser(nomefile)
            lettore.TextFieldType = FileIO.FieldType.Delimited
            lettore.SetDelimiters(";")
            While Not lettore.EndOfData
                Dim campi() As String
                Try
                    campi = lettore.ReadFields()
                Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                    Continue While
                End Try
                If campi Is Nothing OrElse campi.Length = 0 Then Continue While
                Dim ticker As String = Trim(campi(0))
                If ticker = "" Then Continue While
                If UCase(ticker) = "<LISTA>" Then
                    If campi.Length > 1 AndAlso Trim(campi(1)) <> "" Then LeggiLista(Trim(campi(1)), tickers, visitate)
                Else
                    tickers.Add(ticker)
                End If
            End While
        End Using
    End Sub

    ''' <summary>Zip of the two databases and of the data folders into nomefile.</summary>
    Public Sub CreaBackupZip(ByVal nomefile As String, ByVal modo As Integer)
        ' modo: its meaning is unknown and the only caller passes 0; it is not used.
        Using zip As New ZipFile()
            For Each db As String In New String() {name_db, name_db2}
                If db <> "" AndAlso File.Exists(db) Then zip.AddFile(db, "")
            Next
            For Each cartella As String In New String() {"Liste Titoli Yahoo", "Modelli", "Export", "Import", "LogGenetico"}
                If Directory.Exists(path_db & cartella) Then zip.AddDirectory(path_db & cartella, cartella)
            Next
            zip.Save(nomefile)
        End Using
    End Sub

    ''' <summary>
    ''' Opens a file, web page or mail address with the desktop's opener (xdg-open), in place of
    ''' the Win32 ShellExecute. Returns a value above 32 on success, 2 when the file is missing
    ''' and 31 when nothing can open it, as Win32 does. lpDirectory is not used.
    ''' </summary>
    Public Function ShellExecute(ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
        If lpFile Is Nothing OrElse Trim(lpFile) = "" Then Return 2
        Dim destinazione As String = Trim(lpFile)
        Dim indirizzo As Boolean = destinazione.Contains("://") OrElse LCase(destinazione).StartsWith("mailto:")
        If Not indirizzo Then
            If Not File.Exists(destinazione) AndAlso Not Directory.Exists(destinazione) Then Return 2
            ' The opener gets a real path: "\" becomes the system separator.
            If Path.DirectorySeparatorChar <> "\"c Then destinazione = destinazione.Replace("\"c, Path.DirectorySeparatorChar)
        End If
        Try
            Dim info As New ProcessStartInfo("xdg-open", """" & destinazione.Replace("""", "\""") & """")
            info.UseShellExecute = False
            Process.Start(info)
            Return 33
        Catch
            Return 31
        End Try
    End Function

    ''' <summary>
    ''' Docks f in padre, or undocks it when padre is Nothing, as MdiParent = padre does on Windows.
    ''' Under Mono the change makes a new window handle and raises Load again once it is shown, and
    ''' a form that leaves the main window keeps the handlers of its MDI window manager, which then
    ''' fail on the missing parent at the next move, resize, title change or close. Those handlers
    ''' are taken off, and that second Load is skipped and the controls are stacked again. Windows
    ''' has neither of the two.
    ''' </summary>
    Public Sub ImpostaMdiParent(ByVal f As Form, ByVal padre As Form)
        Const privati As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim gestore As Object = GetType(Form).GetField("window_manager", privati)?.GetValue(f)
        If padre Is Nothing AndAlso gestore IsNot Nothing AndAlso gestore.GetType().Name = "MdiWindowManager" Then
            For Each evento As String In New String() {"Closed", "TextChanged", "SizeChanged", "LocationChanged", "VisibleChanged"}
                Dim metodo As MethodInfo = gestore.GetType().GetMethod(If(evento = "Closed", "FormClosed", "Form" & evento & "Handler"), privati)
                If metodo IsNot Nothing Then GetType(Form).GetEvent(evento).RemoveEventHandler(f, [Delegate].CreateDelegate(GetType(EventHandler), gestore, metodo))
            Next
        End If
        Dim chiave As Object = GetType(Form).GetField("LoadEvent", BindingFlags.NonPublic Or BindingFlags.Static)?.GetValue(Nothing)
        If chiave IsNot Nothing AndAlso f.IsHandleCreated AndAlso f.Visible AndAlso padre IsNot f.MdiParent Then
            Dim eventi As ComponentModel.EventHandlerList = GetType(ComponentModel.Component).GetProperty("Events", privati).GetValue(f)
            Dim carica As [Delegate] = eventi(chiave)
            Dim salta As EventHandler = Nothing
            salta = Sub(o, e)
                        eventi.RemoveHandler(chiave, salta)
                        eventi.AddHandler(chiave, carica)
                        f.BeginInvoke(New MethodInvoker(Sub() RiordinaControlli(f)))
                    End Sub
            eventi.RemoveHandler(chiave, carica)
            eventi.AddHandler(chiave, salta)
        End If
        f.MdiParent = padre
    End Sub

    ' The new windows of the controls are stacked in the reverse order of each Controls
    ' collection; they are brought to the front again from the last to the first (the date
    ' pickers that lie over the chart's tool strip).
    Private Sub RiordinaControlli(ByVal contenitore As Control)
        Dim figli(contenitore.Controls.Count - 1) As Control
        contenitore.Controls.CopyTo(figli, 0)
        For i As Integer = figli.Length - 1 To 0 Step -1
            figli(i).BringToFront()
            RiordinaControlli(figli(i))
        Next
    End Sub

    ' ==========================================================================================
    ' Licence
    ' ==========================================================================================

    ''' <summary>
    ''' True when codice is the 24-character key of the user and company: each character must
    ''' match the one taken from a SHA-256 digest of the program name, user and company.
    ''' </summary>
    Public Function CheckECode(ByVal utente As String, ByVal azienda As String, ByVal codice As String) As Boolean
        Const ALFABETO As String = "ABCDEFGHJKLMNPQRSTUVWXYZ23456789"
        Dim u As String = UCase(Trim(If(utente, "")))
        Dim a As String = UCase(Trim(If(azienda, "")))
        Dim k As String = UCase(Trim(If(codice, "")))
        If u = "" Or a = "" Or Len(k) <> 24 Then Return False
        If u = UCase(NOTREG1) Or a = UCase(NOTREG2) Then Return False
        Dim impronta() As Byte
        Using sha As Security.Cryptography.SHA256 = Security.Cryptography.SHA256.Create()
            impronta = sha.ComputeHash(System.Text.Encoding.UTF8.GetBytes(UCase(PROGRAM) & "|" & u & "|" & a))
        End Using
        For i As Integer = 0 To 23
            If k.Chars(i) <> ALFABETO.Chars(impronta(i) And 31) Then Return False
        Next
        Return True
    End Function

    ''' <summary>Shifts each character code by 1 to 5 according to its position.</summary>
    Public Function IncrS(ByVal s As String) As String
        If s Is Nothing Then Return ""
        Dim c() As Char = s.ToCharArray()
        For i As Integer = 0 To c.Length - 1
            c(i) = ChrW((AscW(c(i)) + (i Mod 5) + 1) And &HFFFF)
        Next
        Return New String(c)
    End Function

    ''' <summary>Text safe for the registry: four hex digits for each character.</summary>
    Public Function CheckCh(ByVal s As String) As String
        If s Is Nothing Then Return ""
        Dim sb As New System.Text.StringBuilder(s.Length * 4)
        For Each c As Char In s
            sb.Append(Hex(AscW(c) And &HFFFF).PadLeft(4, "0"c))
        Next
        Return sb.ToString()
    End Function

    ''' <summary>Unregistered state, after "Ignora" in f_text: evaluation title, no DEMA.</summary>
    Public Sub VerFormat1()
        LicDEMA = 0
        PGLABEL = NOTREG1 & " " & NOTREG2
    End Sub

    ' ==========================================================================================
    ' Engines still to be written
    ' ==========================================================================================

    ''' <summary>Stop Loss / Take Profit test of the SLeTP levels on the last close.</summary>
    Public Sub TestSegnali()
        ' Levels "<" and "<=" are supports (Stop Loss), ">" and ">=" resistances (Take Profit),
        ' as f_grafse writes them. A fired level is marked Scattato until ReimpostaSLTP.
        Dim t As DataTable = LeggiTabella(DBConnessione2, "SELECT SLeTP.RN, SLeTP.RNTitolo, SLeTP.Tipo, SLeTP.Valore, SLeTP.Note, Titoli.Nome, Titoli.AllarmeSL, Titoli.AllarmeTP " & _
            "FROM SLeTP INNER JOIN Titoli ON SLeTP.RNTitolo = Titoli.RN WHERE SLeTP.Attivo<>0 AND SLeTP.Scattato=0")
        For Each r As DataRow In t.Rows
            ValBarraAvanzamento(100 / t.Rows.Count)
            Dim q As DataTable = ChiusureTitolo(r("RNTitolo"), DateAdd("yyyy", -3, Today))
            If q.Rows.Count = 0 Then Continue For
            Dim ult As DataRow = q.Rows(q.Rows.Count - 1)
            Dim c As Double = ult("Chiusura"), v As Double = r("Valore"), tipo As String = ""
            Select Case Trim(CStr(r("Tipo")))
                Case "<" : If c < v And CBool(r("AllarmeSL")) Then tipo = "Stop Loss"
                Case "<=" : If c <= v And CBool(r("AllarmeSL")) Then tipo = "Stop Loss"
                Case ">" : If c > v And CBool(r("AllarmeTP")) Then tipo = "Take Profit"
                Case ">=" : If c >= v And CBool(r("AllarmeTP")) Then tipo = "Take Profit"
            End Select
            If tipo = "" Then Continue For
            EseguiSQL(DBConnessione2, "UPDATE SLeTP SET Scattato=? WHERE RN=?", True, r("RN"))
            ScriviAllarme(r("RNTitolo"), CStr(r("Nome")), ult("Data"), tipo, c, Trim(r("Tipo") & " " & Format(v, "0.0000") & " " & r("Note").ToString()), False)
        Next
    End Sub

    ''' <summary>Trend-line perforation test of the ElementiGrafici marked TRENDLINE.</summary>
    Public Sub TestTrendline()
        Dim t As DataTable = LeggiTabella(DBConnessione2, "SELECT ElementiGrafici.RNTitolo, ElementiGrafici.DataP1, ElementiGrafici.ValoreP1, ElementiGrafici.DataP2, ElementiGrafici.ValoreP2, Titoli.Nome, Titoli.AllarmePerfUp, Titoli.AllarmePerfDown " & _
            "FROM ElementiGrafici INNER JOIN Titoli ON ElementiGrafici.RNTitolo = Titoli.RN WHERE ElementiGrafici.Testo='TRENDLINE' AND (Titoli.AllarmePerfUp<>0 OR Titoli.AllarmePerfDown<>0)")
        For Each r As DataRow In t.Rows
            ValBarraAvanzamento(100 / t.Rows.Count)
            If IsDBNull(r("DataP1")) Or IsDBNull(r("DataP2")) Then Continue For
            Dim q As DataTable = ChiusureTitolo(r("RNTitolo"), Date.MinValue)
            Dim n As Integer = q.Rows.Count
            ' The chart's x axis counts sessions: the line through its two points is extended,
            ' session by session, to the last two sessions up to today.
            Dim i1 As Integer = IndiceSeduta(q, r("DataP1")), i2 As Integer = IndiceSeduta(q, r("DataP2"))
            If i1 = i2 Or n < 2 Or n - 2 < Math.Min(i1, i2) Then Continue For
            Dim l0 As Double = r("ValoreP1") + (r("ValoreP2") - r("ValoreP1")) * (n - 2 - i1) / (i2 - i1)
            Dim l1 As Double = r("ValoreP1") + (r("ValoreP2") - r("ValoreP1")) * (n - 1 - i1) / (i2 - i1)
            Dim c0 As Double = q.Rows(n - 2)("Chiusura"), c1 As Double = q.Rows(n - 1)("Chiusura")
            If c0 <= l0 And c1 > l1 And CBool(r("AllarmePerfUp")) Then
                ScriviAllarme(r("RNTitolo"), CStr(r("Nome")), q.Rows(n - 1)("Data"), "Cross-Up", c1, "Perforazione al Rialzo della Trendline a " & Format(l1, "0.0000"))
            ElseIf c0 >= l0 And c1 < l1 And CBool(r("AllarmePerfDown")) Then
                ScriviAllarme(r("RNTitolo"), CStr(r("Nome")), q.Rows(n - 1)("Data"), "Cross-Down", c1, "Perforazione al Ribasso della Trendline a " & Format(l1, "0.0000"))
            End If
        Next
    End Sub

    ''' <summary>Primary and secondary trading-system signals on the last bar.</summary>
    Public Sub TestTS()
        ' The signals of the last bar as f_segf.ElabGrid computes them on three years of closes.
        Dim t As DataTable = LeggiTabella(DBConnessione2, "SELECT RN, Nome, AllarmeTSPr, AllarmeTSSec FROM Titoli WHERE AllarmeTSPr<>0 OR AllarmeTSSec<>0")
        For Each r As DataRow In t.Rows
            ValBarraAvanzamento(100 / t.Rows.Count)
            Dim p As StructParamAT = ReadParTitolo(r("RN"))
            Dim q As DataTable = ChiusureTitolo(r("RN"), DateAdd("yyyy", -3, Today))
            Dim n As Integer = q.Rows.Count, i As Integer, sgn As Integer = 0, ult As Integer = 0
            If n < 2 Then Continue For
            Dim c(n) As Single
            For i = 1 To n : c(i) = q.Rows(i - 1)("Chiusura") : Next
            If CBool(r("AllarmeTSPr")) And p.AttivazioneTSPr Then
                ' Crossing of the two exponential averages; buys and sells alternate, the first is a buy.
                Dim m1() As Single = MediaTS(c, p.TSPrGGMediaM1), m2() As Single = MediaTS(c, p.TSPrGGMediaM2)
                For i = Math.Max(p.TSPrGGMediaM1, p.TSPrGGMediaM2) + 1 To n
                    sgn = 0
                    If i < 2 Then Continue For
                    If ult <> 1 And m1(i - 1) <= m2(i - 1) And m1(i) > m2(i) Then
                        sgn = 1 : ult = 1
                    ElseIf ult = 1 And m1(i - 1) >= m2(i - 1) And m1(i) < m2(i) Then
                        sgn = 2 : ult = 2
                    End If
                Next
                If sgn <> 0 Then ScriviAllarme(r("RN"), CStr(r("Nome")), q.Rows(n - 1)("Data"), IIf(sgn = 1, "TS-Buy", "TS-Sell"), c(n), _
                    "TS Principale: incrocio delle medie esponenziali a " & p.TSPrGGMediaM1 & " e " & p.TSPrGGMediaM2 & " gg")
            End If
            If CBool(r("AllarmeTSSec")) And p.AttivazioneTSSec Then
                sgn = SegnaleTSSec(c, p)
                If sgn <> 0 Then ScriviAllarme(r("RN"), CStr(r("Nome")), q.Rows(n - 1)("Data"), IIf(sgn = 1, "TS-Buy", "TS-Sell"), c(n), _
                    "TS Secondario: " & p.PreferenzaTS & " incrocia la sua media mobile")
            End If
        Next
    End Sub

    ' Secondary signal on the last bar (1 buy, 2 sell, 0 none): the PreferenzaTS indicator
    ' crossing its moving average past the TSSecSogliaPerc threshold, as f_segf.ElabGrid does.
    Private Function SegnaleTSSec(ByVal c() As Single, ByVal p As StructParamAT) As Integer
        Dim n As Integer = UBound(c), i As Integer, j As Integer
        Dim ind(n) As Single, indm() As Single, aux(n) As Single, vmax As Single, vmin As Single, rmax As Single = 0
        Dim su As Boolean, giu As Boolean, soglia As Boolean
        Select Case p.PreferenzaTS
            Case "RSI"
                For i = p.GGBaseRSI + 1 To n
                    vmax = 0 : vmin = 0
                    For j = i - p.GGBaseRSI + 1 To i
                        If c(j) > c(j - 1) Then vmax += c(j) - c(j - 1) Else vmin += c(j - 1) - c(j)
                    Next
                    ind(i) = IIf(vmin = 0, IIf(vmax = 0, 50, 100), 100 - 100 / (1 + vmax / vmin))
                Next
                indm = MediaTS(ind, p.GGMediaMRSI)
                soglia = Math.Abs(indm(n)) >= 50 + (p.TSSecSogliaPercRSI / 100) * 50 Or Math.Abs(ind(n)) <= 50 - (p.TSSecSogliaPercRSI / 100) * 50
            Case "ROC"
                For i = p.GGBaseROC + 1 To n : ind(i) = 100 * (c(i) - c(i - p.GGBaseROC)) / c(i - p.GGBaseROC) : Next
                indm = MediaTS(ind, p.GGMediaMROC)
                For i = 1 To n : rmax = Math.Max(rmax, Math.Max(ind(i), indm(i))) : Next
                soglia = Math.Abs(indm(n)) >= (p.TSSecSogliaPercROC / 100) * rmax
            Case "MACD"
                Dim lenta() As Single = MediaTS(c, 26), veloce() As Single = MediaTS(c, 12)
                For i = 1 To n : ind(i) = veloce(i) - lenta(i) : Next
                indm = MediaTS(ind, p.GGMediaMMACD)
                For i = 1 To n : rmax = Math.Max(rmax, Math.Max(ind(i), indm(i))) : Next
                soglia = Math.Abs(indm(n)) >= (p.TSSecSogliaPercMACD / 100) * rmax
                ' The MACD counts equality as below.
                su = ind(n - 1) <= indm(n - 1) And ind(n) > indm(n)
                giu = ind(n - 1) > indm(n - 1) And ind(n) <= indm(n)
            Case "Pista Ciclica"
                For i = 1 To n
                    aux(i) = IIf(i > p.GGPistaC, c(i) * (2 / (p.GGPistaC + 1)) + aux(i - 1) * (1 - 2 / (p.GGPistaC + 1)), c(1))
                    If i > p.GGPistaC Then ind(i) = 100 * (c(i) - aux(i)) / c(i)
                Next
                indm = MediaTS(ind, p.GGMediaPistaC)
                For i = 1 To n : rmax = Math.Max(rmax, Math.Max(ind(i), indm(i))) : Next
                soglia = Math.Abs(indm(n)) >= (p.TSSecSogliaPercPC / 100) * rmax
            Case "Stocastico"
                For i = 1 To n
                    aux(i) = 50
                    If i > p.GGBaseStocastico Then
                        vmax = 0 : vmin = 10000000
                        For j = i - p.GGBaseStocastico + 1 To i
                            vmax = Math.Max(vmax, c(j)) : vmin = Math.Min(vmin, c(j))
                        Next
                        aux(i) = IIf(vmax - vmin <> 0, 100 * (c(i) - vmin) / (vmax - vmin), aux(i - 1))
                    End If
                Next
                For i = 1 To n
                    If i < 3 Then
                        ind(i) = aux(1)
                    Else
                        ind(i) = IIf(i = 3, (aux(1) + aux(2) + aux(3)) / 3, 0.5 * aux(i) + 0.5 * ind(i - 1))
                    End If
                Next
                indm = MediaTS(ind, p.GGMediaStocastico)
                ' The band of the chart's secondary TS on the stochastic (f_grafse.Indicatori.vb).
                soglia = Math.Abs(indm(n)) >= 50 + (p.TSSecSogliaPercStocastico / 100) * 50 Or Math.Abs(ind(n)) <= 50 - (p.TSSecSogliaPercStocastico / 100) * 50
            Case Else
                Return 0
        End Select
        If p.PreferenzaTS <> "MACD" Then
            su = ind(n - 1) < indm(n - 1) And ind(n) > indm(n)
            giu = ind(n - 1) > indm(n - 1) And ind(n) < indm(n)
        End If
        If su And soglia Then Return 1
        If giu And soglia Then Return 2
        Return 0
    End Function

    ' Moving average of f_segf: the first value up to bar N-1, the simple mean of values 1..N at
    ' bar N, exponential with weight 2/(N+1) after it. Arrays run from 1.
    Private Function MediaTS(ByVal v() As Single, ByVal gg As Integer) As Single()
        Dim m(UBound(v)) As Single, i As Integer, j As Integer
        For i = 1 To UBound(v)
            If i < gg Then
                m(i) = v(1)
            ElseIf i = gg Then
                For j = 1 To gg : m(i) += v(j) / gg : Next
            Else
                m(i) = (2 / (gg + 1)) * v(i) + (1 - 2 / (gg + 1)) * m(i - 1)
            End If
        Next
        Return m
    End Function

    ''' <summary>Trailing stop loss test (TSLSoglia, TSLNumGG).</summary>
    Public Sub TestTSL()
        ' Fires when the last close is TSLSoglia % or more below the highest close of the last
        ' TSLNumGG sessions (the last one included).
        Dim t As DataTable = LeggiTabella(DBConnessione2, "SELECT RN, Nome, TSLSoglia, TSLNumGG FROM Titoli WHERE AllarmeTSL<>0")
        For Each r As DataRow In t.Rows
            ValBarraAvanzamento(100 / t.Rows.Count)
            If IsDBNull(r("TSLSoglia")) Or IsDBNull(r("TSLNumGG")) Then Continue For
            Dim q As DataTable = ChiusureTitolo(r("RN"), DateAdd("yyyy", -3, Today))
            Dim n As Integer = q.Rows.Count, mx As Double = 0
            If n = 0 Or r("TSLNumGG") < 1 Then Continue For
            For i As Integer = Math.Max(0, n - r("TSLNumGG")) To n - 1
                mx = Math.Max(mx, q.Rows(i)("Chiusura"))
            Next
            Dim c As Double = q.Rows(n - 1)("Chiusura")
            If mx > 0 AndAlso (mx - c) / mx * 100 >= r("TSLSoglia") Then
                ScriviAllarme(r("RN"), CStr(r("Nome")), q.Rows(n - 1)("Data"), "Trail Stop Loss", c, _
                    "Ribasso del " & Format((mx - c) / mx * 100, "0.00") & "% dal massimo " & Format(mx, "0.0000") & " degli ultimi " & r("TSLNumGG") & " gg (soglia " & r("TSLSoglia") & "%)")
            End If
        Next
    End Sub

    ''' <summary>Re-arms the Stop Loss and Take Profit alarms.</summary>
    Public Sub ReimpostaSLTP()
        EseguiSQL(DBConnessione2, "UPDATE SLeTP SET Scattato=? WHERE Scattato<>0", False)
    End Sub

    ' Closes of a security from dal up to today (the evaluation date), oldest first.
    Private Function ChiusureTitolo(ByVal rn As Long, ByVal dal As Date) As DataTable
        Return LeggiTabella(DBConnessione2, "SELECT Data, Chiusura FROM Valori WHERE RNTitolo=? AND Data>=? AND Data<=? ORDER BY Data", rn, dal, Today)
    End Function

    ' Index (from 0) of the first session on or after giorno.
    Private Function IndiceSeduta(ByVal q As DataTable, ByVal giorno As Date) As Integer
        Dim i As Integer = 0
        While i < q.Rows.Count AndAlso q.Rows(i)("Data") < giorno
            i += 1
        End While
        Return i
    End Function

    ' Writes a fired alarm in Allarmi (once per security, session, type and note, unless the
    ' caller keeps its own mark as SLeTP.Scattato), sets flagallscattati and, when the
    ' preferences ask for it, shows the f_alarm pop-up.
    Private Sub ScriviAllarme(ByVal rn As Long, ByVal nome As String, ByVal seduta As Date, ByVal tipo As String, ByVal valore As Double, ByVal note As String, Optional ByVal unaVolta As Boolean = True)
        If unaVolta AndAlso LeggiTabella(DBConnessione2, "SELECT RN FROM Allarmi WHERE RNTitolo=? AND Data=? AND Tipo=? AND [Note]=?", rn, seduta, tipo, note).Rows.Count > 0 Then Exit Sub
        EseguiSQL(DBConnessione2, "INSERT INTO Allarmi (RNTitolo, Data, Ora, Tipo, Valore, [Note]) VALUES (?, ?, ?, ?, ?, ?)", _
            rn, seduta, New Date(1899, 12, 30, Now.Hour, Now.Minute, Now.Second), tipo, valore, note)
        flagallscattati = YES
        If PreferenzeGenerali.AllarmiVisualizzaTutti <> 0 Then
            Dim fa As New f_alarm
            fa.msgtext.Text = nome & " - " & tipo & " del " & Format(seduta, "dd/MM/yyyy") & ": " & note
            fa.t_rntitall.Text = CStr(rn)
            fa.Show()
        End If
    End Sub

    ''' <summary>Rescales the chart objects of a security after a split by fattore.</summary>
    Public Sub SplitGrafico(ByVal rntit As Long, ByVal fattore As Single)
        ' fattore is stored close / file close (ImportaDirMS), so the price levels drawn on the
        ' chart are divided by it as f_split divides the prices: the drawings (ElementiGrafici)
        ' and the stop loss / take profit levels set on the chart (SLeTP). A zero factor (stored
        ' close 0) would wipe them, so nothing is changed then.
        If fattore = 0 Then Exit Sub
        EseguiSQL(DBConnessione2, "UPDATE ElementiGrafici SET ValoreP1=ValoreP1/?, ValoreP2=ValoreP2/?, ValoreP3=ValoreP3/? WHERE RNTitolo=?", fattore, fattore, fattore, rntit)
        EseguiSQL(DBConnessione2, "UPDATE SLeTP SET Valore=Valore/? WHERE RNTitolo=?", fattore, rntit)
    End Sub

    ''' <summary>
    ''' Downloads the history CSV of each title of Lista2DownloadStorici, for the last 5 years or
    ''' the period of the preferences, into path_htm as YAHOOSTOR&lt;n&gt;.TXT and imports it into
    ''' Valori when YahooAzioniImporta. "Stop" in the status bar ends it.
    ''' </summary>
    Public Sub DownloadPageYahooStorici()
        Dim dal As Date = DateAdd(DateInterval.Year, -5, Today)
        Dim al As Date = Today
        If PreferenzeGenerali.YahooStoriciScaricaPeriodo <> 0 Then
            If IsDate(PreferenzeGenerali.YahooStoriciScaricaPeriodoDal) Then dal = CDate(PreferenzeGenerali.YahooStoriciScaricaPeriodoDal)
            If IsDate(PreferenzeGenerali.YahooStoriciScaricaPeriodoAl) Then al = CDate(PreferenzeGenerali.YahooStoriciScaricaPeriodoAl)
        End If
        CursorOff("Download dei Dati Storici da Yahoo ...")
        stopaggstor = 0
        frmMain.Interrompi.Visible = True
        Dim importate As Integer = 0
        For i As Integer = 1 To NumTitoliStorici
            If stopaggstor Then Exit For
            Dim ticker As String = Lista2DownloadStorici(i)
            PrintMsg("Download dei Dati Storici da Yahoo: " & ticker & " (" & i & " di " & NumTitoliStorici & ")")
            ' Yahoo's months (a, d) count from 0.
            Dim url As String = PreferenzeGenerali.YahooAvanzateWebStoriciP1 & Uri.EscapeDataString(ticker) & _
                "&d=" & (al.Month - 1) & "&e=" & al.Day & "&f=" & al.Year & "&g=d&a=" & (dal.Month - 1) & "&b=" & dal.Day & "&c=" & dal.Year & "&ignore=.csv"
            Dim pagina As String = path_htm & "YAHOOSTOR" & i & ".TXT"
            If ScaricaPagina(url, pagina) And PreferenzeGenerali.YahooAzioniImporta <> 0 Then importate += ImportaStorici(ticker, pagina)
            ValBarraAvanzamento(100 / NumTitoliStorici)
        Next
        frmMain.Interrompi.Visible = False
        PrintMsg("Dati Storici da Yahoo: " & importate & " quotazioni importate")
    End Sub

    ''' <summary>
    ''' Downloads the end-of-day quotes of each title of Lista2DownloadEOD into path_htm as
    ''' YAHOOEOD&lt;n&gt;.TXT (URL: EODP1 + EODP2 + ticker + EODP3).
    ''' </summary>
    Public Sub DownloadPageYahooEOD()
        CursorOff("Download dei Dati Odierni da Yahoo ...")
        stopaggstor = 0
        frmMain.Interrompi.Visible = True
        ' The pages of an earlier run would be imported again.
        For Each vecchia As String In Directory.GetFiles(path_htm, "YAHOOEOD*.TXT")
            File.Delete(vecchia)
        Next
        For i As Integer = 1 To NumTitoliEOD
            If stopaggstor Then Exit For
            Dim ticker As String = Lista2DownloadEOD(i)
            PrintMsg("Download dei Dati Odierni da Yahoo: " & ticker & " (" & i & " di " & NumTitoliEOD & ")")
            ScaricaPagina(PreferenzeGenerali.YahooAvanzateWebEODP1 & PreferenzeGenerali.YahooAvanzateWebEODP2 & Uri.EscapeDataString(ticker) & PreferenzeGenerali.YahooAvanzateWebEODP3, _
                path_htm & "YAHOOEOD" & i & ".TXT")
            ValBarraAvanzamento(100 / NumTitoliEOD)
        Next
        frmMain.Interrompi.Visible = False
    End Sub

    ''' <summary>
    ''' Imports the end-of-day pages YAHOOEOD*.TXT of path_htm: one CSV line per ticker, its fields
    ''' in the order of the f= letters of YahooAvanzateWebEODP3 (s ticker, n name, l1 close,
    ''' d1 date M/d/yyyy, c1 change, o open, h high, g low, v volume). Lines without a date or a
    ''' close (Yahoo's "N/A" for an unknown ticker) are skipped.
    ''' </summary>
    Public Sub ReadPageYahooEOD()
        Dim campi As New List(Of String)
        Dim p3 As String = PreferenzeGenerali.YahooAvanzateWebEODP3
        Dim f As Integer = InStr(p3, "f=")
        If f > 0 Then
            Dim lettere As String = Mid(p3, f + 2)
            If InStr(lettere, "&") > 0 Then lettere = Left(lettere, InStr(lettere, "&") - 1)
            ' A letter and the digits after it make one field: "sl1d1" is s, l1, d1.
            For Each m As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(lettere, "[a-zA-Z][0-9]*")
                campi.Add(m.Value)
            Next
        End If
        stopaggstor = 0
        frmMain.Interrompi.Visible = True
        Dim pagine() As String = Directory.GetFiles(path_htm, "YAHOOEOD*.TXT")
        ' In the order of the list: YAHOOEOD2 before YAHOOEOD10.
        Array.Sort(pagine, Function(x, y) If(x.Length <> y.Length, x.Length - y.Length, String.CompareOrdinal(x, y)))
        For Each pagina As String In pagine
            If stopaggstor Then Exit For
            Using lettore As New Microsoft.VisualBasic.FileIO.TextFieldParser(pagina)
                lettore.TextFieldType = FileIO.FieldType.Delimited
                lettore.SetDelimiters(",")
                lettore.HasFieldsEnclosedInQuotes = True
                While Not lettore.EndOfData
                    Dim riga() As String
                    Try
                        riga = lettore.ReadFields()
                    Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                        Continue While
                    End Try
                    Dim v As New Dictionary(Of String, String)
                    For k As Integer = 0 To Math.Min(campi.Count, riga.Length) - 1
                        v(campi(k)) = Trim(riga(k))
                    Next
                    Dim data As Date
                    If Not v.ContainsKey("s") OrElse Not v.ContainsKey("l1") OrElse Not v.ContainsKey("d1") Then Continue While
                    If Not Date.TryParseExact(v("d1"), "M/d/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, data) Then Continue While
                    Dim chiusura As Double = Val(v("l1"))
                    If v("s") = "" Or chiusura = 0 Then Continue While
                    PrintMsg("Caricamento delle pagine TXT ...  Titolo: " & v("s"))
                    Dim rntit As Long = TitoloDaTicker3(v("s"), If(v.ContainsKey("n"), v("n"), ""))
                    If rntit = 0 Then Continue While
                    Dim precedente As Double = ChiusuraPrecedente(rntit, data)
                    ' Without an earlier day in the archive the change of the page gives the close before.
                    If precedente = 0 And v.ContainsKey("c1") Then precedente = chiusura - Val(v("c1"))
                    ScriviValore(rntit, data, Val(If(v.ContainsKey("o"), v("o"), "")), Val(If(v.ContainsKey("g"), v("g"), "")), _
                        Val(If(v.ContainsKey("h"), v("h"), "")), chiusura, Val(If(v.ContainsKey("v"), v("v"), "")), precedente)
                End While
            End Using
            ValBarraAvanzamento(100 / pagine.Length)
        Next
        frmMain.Interrompi.Visible = False
    End Sub

    ''' <summary>
    ''' Asks for a basket or index, downloads its page (the folder of YahooAvanzateWebPAginaRicerca
    ''' + basket + ".html", a table of ticker and name rows) and writes the list
    ''' "Liste Titoli Yahoo\&lt;basket&gt;.lis" as ticker;name rows, the name cut to 24 characters.
    ''' </summary>
    Public Sub DownloadListaTitoliPaniereYahoo()
        Dim paniere As String = Trim(InputBox("Paniere o Indice (es. FTSEMIB):", PGLABEL))
        If paniere = "" Then Exit Sub
        Dim url As String = PreferenzeGenerali.YahooAvanzateWebPAginaRicerca
        url = Left(url, InStrRev(url, "/")) & Uri.EscapeDataString(paniere) & ".html"
        CursorOff("Download della Lista Titoli del Paniere " & paniere & " ...")
        Dim pagina As String = path_htm & "YAHOOLISTA.TXT"
        If Not ScaricaPagina(url, pagina) Then
            CursorOn()
            Exit Sub
        End If
        Dim lista As New System.Text.StringBuilder
        Dim n As Integer = 0
        Dim opzioni As System.Text.RegularExpressions.RegexOptions = System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Singleline
        For Each tr As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(File.ReadAllText(pagina), "<tr[^>]*>(.*?)</tr>", opzioni)
            Dim celle As System.Text.RegularExpressions.MatchCollection = System.Text.RegularExpressions.Regex.Matches(tr.Groups(1).Value, "<td[^>]*>(.*?)</td>", opzioni)
            If celle.Count < 2 Then Continue For
            ' The text of the cells, without tags and entities.
            Dim ticker As String = Trim(System.Net.WebUtility.HtmlDecode(System.Text.RegularExpressions.Regex.Replace(celle(0).Groups(1).Value, "<[^>]*>", "")))
            Dim nome As String = Trim(System.Net.WebUtility.HtmlDecode(System.Text.RegularExpressions.Regex.Replace(celle(1).Groups(1).Value, "<[^>]*>", "")))
            If ticker = "" Then Continue For
            lista.Append(ticker & ";" & Trim(Left(nome.Replace(";", ","), 24)) & vbCrLf)
            n += 1
        Next
        If n = 0 Then
            PrintMsg("Nessun Titolo trovato per il Paniere " & paniere & ": la lista non è stata scritta")
        Else
            File.WriteAllText(path_db & "Liste Titoli Yahoo\" & CheckSlash(paniere) & ".lis", lista.ToString())
            PrintMsg("Lista Titoli " & CheckSlash(paniere) & ".lis scritta: " & n & " Titoli")
        End If
        CursorOn()
    End Sub

    ' Downloads url into the file nomefile; False (and a message) when the page can't be had.
    Private Function ScaricaPagina(ByVal url As String, ByVal nomefile As String) As Boolean
        Try
            Using client As New System.Net.WebClient()
                client.DownloadFile(url, nomefile)
            End Using
            Return True
        Catch ex As Exception
            PrintMsg("Pagina non scaricata: " & url & " (" & ex.Message & ")")
            Return False
        End Try
    End Function

    ' Imports a history page (Date,Open,High,Low,Close,Volume[,Adj Close], newest first) of
    ' ticker; gives the number of days written. A page without rows writes nothing.
    Private Function ImportaStorici(ByVal ticker As String, ByVal pagina As String) As Integer
        Dim righe As New List(Of String())
        Dim data As Date
        For Each riga As String In File.ReadAllLines(pagina)
            Dim c() As String = Split(riga, ",")
            If c.Length >= 5 AndAlso Date.TryParseExact(Trim(c(0)), "yyyy-MM-dd", CultureInfo.InvariantCulture, DateTimeStyles.None, data) Then righe.Add(c)
        Next
        If righe.Count = 0 Then Return 0
        Dim rntit As Long = TitoloDaTicker3(ticker, "")
        If rntit = 0 Then Return 0
        ' Oldest first, so each day's change is against the day before.
        righe.Sort(Function(x, y) String.CompareOrdinal(Trim(x(0)), Trim(y(0))))
        Dim precedente As Double = -1
        Dim scritte As Integer = 0
        For Each c() As String In righe
            If stopaggstor Then Exit For
            data = Date.ParseExact(Trim(c(0)), "yyyy-MM-dd", CultureInfo.InvariantCulture)
            If precedente < 0 Then precedente = ChiusuraPrecedente(rntit, data)
            Dim chiusura As Double = Val(c(4))
            If chiusura = 0 Then Continue For
            ScriviValore(rntit, data, Val(c(1)), Val(c(3)), Val(c(2)), chiusura, If(c.Length > 5, Val(c(5)), 0), precedente)
            precedente = chiusura
            scritte += 1
            If scritte Mod 50 = 0 Then Application.DoEvents()
        Next
        Return scritte
    End Function

    ' RN of the title whose Ticker3 is ticker. A missing title is created (named nome, or the
    ' ticker) when YahooAzioniCreaTitoli, otherwise 0; YahooAzioniImportDescrizione overwrites
    ' the name of a title found.
    Private Function TitoloDaTicker3(ByVal ticker As String, ByVal nome As String) As Long
        Dim t As DataTable = LeggiTabella(DBConnessione2, "SELECT RN FROM Titoli WHERE Ticker3=?", ticker)
        If t.Rows.Count > 0 Then
            If PreferenzeGenerali.YahooAzioniImportDescrizione <> 0 And Trim(nome) <> "" Then
                EseguiSQL(DBConnessione2, "UPDATE Titoli SET Nome=? WHERE RN=?", Left(Trim(nome), 60), t.Rows(0).Item(0))
            End If
            Return CLng(t.Rows(0).Item(0))
        End If
        If PreferenzeGenerali.YahooAzioniCreaTitoli = 0 Then Return 0
        If Trim(nome) = "" Then nome = ticker
        EseguiSQL(DBConnessione2, "INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker3) VALUES (?, ?, ?, ?)", Left(Trim(nome), 60), "TITOLO", "Titoli Importati", ticker)
        Dim rn As Long = CLng(LeggiTabella(DBConnessione2, "SELECT RN FROM Titoli ORDER BY RN DESC").Rows(0).Item(0))
        UpdateDefaultTitoli(rn)
        Return rn
    End Function

    ' Close of the last day before data in Valori, 0 when there is none.
    Private Function ChiusuraPrecedente(ByVal rntit As Long, ByVal data As Date) As Double
        Dim t As DataTable = LeggiTabella(DBConnessione2, "SELECT TOP 1 Chiusura FROM Valori WHERE RNTitolo=? AND Data<? ORDER BY Data DESC", rntit, data)
        If t.Rows.Count = 0 OrElse IsDBNull(t.Rows(0).Item(0)) Then Return 0
        Return CDbl(t.Rows(0).Item(0))
    End Function

    ' Writes the day data of rntit: a new row, or the row of that day updated. Differenza is the
    ' % change against the close before (0 without it); missing prices are taken from the open,
    ' the open from the close, as the ASCII import does (f_wizardio).
    Private Sub ScriviValore(ByVal rntit As Long, ByVal data As Date, ByVal apertura As Double, ByVal minimo As Double, ByVal massimo As Double, ByVal chiusura As Double, ByVal volume As Double, ByVal precedente As Double)
        Dim differenza As Double = 0
        If precedente <> 0 And chiusura <> 0 Then differenza = chiusura / precedente * 100 - 100
        If apertura = 0 Then apertura = chiusura
        If minimo = 0 Then minimo = apertura
        If massimo = 0 Then massimo = apertura
        Dim t As DataTable = LeggiTabella(DBConnessione2, "SELECT RN FROM Valori WHERE RNTitolo=? AND Data=?", rntit, data)
        If t.Rows.Count = 0 Then
            EseguiSQL(DBConnessione2, "INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) VALUES (?, ?, ?, ?, ?, ?, ?, ?)", _
                rntit, data, apertura, minimo, massimo, chiusura, volume, differenza)
        Else
            EseguiSQL(DBConnessione2, "UPDATE Valori SET Apertura=?, Minimo=?, Massimo=?, Chiusura=?, Volume=?, Differenza=? WHERE RN=?", _
                apertura, minimo, massimo, chiusura, volume, differenza, t.Rows(0).Item(0))
        End If
    End Sub

    ''' <summary>Updates the quotes from the Excel file of the preferences.</summary>
    Public Sub EseguiAggiornaDaExcel()
        Dim nomefile As String = Trim(PreferenzeGenerali.ExcelFilePerAggiornamento)
        If nomefile = "" OrElse Dir(nomefile) = "" Then Exit Sub
        ' Shared read: the real-time feed keeps the workbook open while writing it.
        Using flusso As New FileStream(nomefile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Using lettore As ExcelDataReader.IExcelDataReader = ExcelDataReader.ExcelReaderFactory.CreateReader(flusso)
                Do
                    If String.Compare(Trim(lettore.Name), Trim(PreferenzeGenerali.ExcelNomeFoglioPerAggiornamento), True) = 0 Then
                        Do While lettore.Read()
                            AggiornaRigaExcel(lettore)
                        Loop
                        Exit Do
                    End If
                Loop While lettore.NextResult()
            End Using
        End Using
    End Sub

    ' Cell of the current row at a 1-based column (A = 1); Nothing for column 0 or past the row.
    Private Function CellaExcel(ByVal lettore As ExcelDataReader.IExcelDataReader, ByVal colonna As Integer) As Object
        If colonna < 1 OrElse colonna > lettore.FieldCount Then Return Nothing
        Return lettore.GetValue(colonna - 1)
    End Function

    Private Function NumeroExcel(ByVal v As Object, ByVal predefinito As Double) As Double
        If v Is Nothing OrElse IsDBNull(v) Then Return predefinito
        If TypeOf v Is String AndAlso Trim(CStr(v)) = "" Then Return predefinito
        If IsNumeric(v) Then Return CDbl(v)
        Return predefinito
    End Function

    ' One sheet row: the title whose Ticker2 is the TICKER cell gets the row of its date (the DATA
    ' cell, else today) inserted or updated in Valori. Rows without a known ticker or a numeric
    ' close (headings, other symbols) are skipped.
    Private Sub AggiornaRigaExcel(ByVal lettore As ExcelDataReader.IExcelDataReader)
        Dim ticker As Object = CellaExcel(lettore, PreferenzeGenerali.ExcelDefColonnaTicker)
        If ticker Is Nothing OrElse IsDBNull(ticker) OrElse Trim(CStr(ticker)) = "" Then Exit Sub
        Dim chiusura As Double = NumeroExcel(CellaExcel(lettore, PreferenzeGenerali.ExcelDefColonnaClose), Double.NaN)
        If Double.IsNaN(chiusura) Then Exit Sub
        Dim titoli As DataTable = LeggiTabella(DBConnessione2, "SELECT RN FROM Titoli WHERE Ticker2=?", Trim(CStr(ticker)))
        If titoli.Rows.Count = 0 Then Exit Sub
        Dim rntit As Long = CLng(titoli.Rows(0)(0))

        Dim giorno As Date = Today
        Dim vdata As Object = CellaExcel(lettore, PreferenzeGenerali.ExcelDefColonnaData)
        If TypeOf vdata Is Date Then
            giorno = CDate(vdata).Date
        ElseIf vdata IsNot Nothing AndAlso Not IsDBNull(vdata) AndAlso IsDate(vdata) Then
            giorno = CDate(vdata).Date
        End If

        Dim apertura As Double = NumeroExcel(CellaExcel(lettore, PreferenzeGenerali.ExcelDefColonnaOpen), chiusura)
        Dim minimo As Double = NumeroExcel(CellaExcel(lettore, PreferenzeGenerali.ExcelDefColonnaMin), chiusura)
        Dim massimo As Double = NumeroExcel(CellaExcel(lettore, PreferenzeGenerali.ExcelDefColonnaMax), chiusura)
        Dim volume As Double = NumeroExcel(CellaExcel(lettore, PreferenzeGenerali.ExcelDefColonnaVolume), 0)
        ' Without a DIFF column the % change is taken against the previous close in Valori, as
        ' the MetaStock import does against the previous record.
        Dim differenza As Double = NumeroExcel(CellaExcel(lettore, PreferenzeGenerali.ExcelDefColonnaDiff), Double.NaN)
        If Double.IsNaN(differenza) Then
            differenza = 0
            Dim prec As DataTable = LeggiTabella(DBConnessione2, "SELECT Chiusura FROM Valori WHERE RNTitolo=? AND Data<? ORDER BY Data DESC", rntit, giorno)
            If prec.Rows.Count > 0 AndAlso Val(ChkDBNull(prec.Rows(0)(0))) <> 0 Then
                differenza = ((chiusura / CDbl(prec.Rows(0)(0))) * 100) - 100
            End If
        End If

        Dim esistente As DataTable = LeggiTabella(DBConnessione2, "SELECT RN FROM Valori WHERE RNTitolo=? AND Data=?", rntit, giorno)
        If esistente.Rows.Count > 0 Then
            EseguiSQL(DBConnessione2, "UPDATE Valori SET Apertura=?, Minimo=?, Massimo=?, Chiusura=?, Volume=?, Differenza=? WHERE RN=?", _
                      apertura, minimo, massimo, chiusura, volume, differenza, CLng(esistente.Rows(0)(0)))
        Else
            EseguiSQL(DBConnessione2, "INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) VALUES (?, ?, ?, ?, ?, ?, ?, ?)", _
                      rntit, giorno, apertura, minimo, massimo, chiusura, volume, differenza)
        End If
    End Sub

End Module

' Imported by f_grafse.StrumentiDisegno.vb; it has no members of its own.
Namespace NewGen
End Namespace
