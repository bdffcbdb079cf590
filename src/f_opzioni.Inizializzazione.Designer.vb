Partial Class f_opzioni
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Generale", 14, 14)
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Dati Yahoo", 42, 42)
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Dati Metastock", 50, 50)
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("RT da Excel", 33, 33)
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Grafici Avanzati", 45, 45)
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Grafici Lineari", 48, 48)
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Algoritmo Genetico", 40, 40)
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Allarmi", 41, 41)
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Visualizza", 43, 43)
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Barra dei Ticker", 53, 53)
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Dati di Licenza", 30, 30)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_opzioni))
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.p14DatiRegistr = New System.Windows.Forms.Panel
        Me.caricalic = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.lblink2 = New System.Windows.Forms.LinkLabel
        Me.lblink1 = New System.Windows.Forms.LinkLabel
        Me.t_licenza = New System.Windows.Forms.TextBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.t_azienda = New System.Windows.Forms.TextBox
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.PictureBox42 = New System.Windows.Forms.PictureBox
        Me.t_utente = New System.Windows.Forms.TextBox
        Me.Label79 = New System.Windows.Forms.Label
        Me.PictureBox38 = New System.Windows.Forms.PictureBox
        Me.GroupBox30 = New System.Windows.Forms.GroupBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.p13BarraTicker = New System.Windows.Forms.Panel
        Me.c_ntickerbar = New System.Windows.Forms.ComboBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.listtitbarra = New System.Windows.Forms.ListBox
        Me.muovigiu = New System.Windows.Forms.Button
        Me.muovisu = New System.Windows.Forms.Button
        Me.eliminatitolo = New System.Windows.Forms.Button
        Me.aggiungititolo = New System.Windows.Forms.Button
        Me.Label42 = New System.Windows.Forms.Label
        Me.caricalistat = New System.Windows.Forms.Button
        Me.salvalistat = New System.Windows.Forms.Button
        Me.Label50 = New System.Windows.Forms.Label
        Me.t_secondibarra = New System.Windows.Forms.TextBox
        Me.PictureBox24 = New System.Windows.Forms.PictureBox
        Me.GroupBox22 = New System.Windows.Forms.GroupBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.PictureBox23 = New System.Windows.Forms.PictureBox
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.p12Visualizzazione = New System.Windows.Forms.Panel
        Me.ch_visp8 = New System.Windows.Forms.CheckBox
        Me.PictureBox39 = New System.Windows.Forms.PictureBox
        Me.PictureBox40 = New System.Windows.Forms.PictureBox
        Me.PictureBox41 = New System.Windows.Forms.PictureBox
        Me.ch_vispgr3 = New System.Windows.Forms.CheckBox
        Me.ch_vispgr2 = New System.Windows.Forms.CheckBox
        Me.ch_vispgr1 = New System.Windows.Forms.CheckBox
        Me.PictureBox37 = New System.Windows.Forms.PictureBox
        Me.GroupBox27 = New System.Windows.Forms.GroupBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.PictureBox36 = New System.Windows.Forms.PictureBox
        Me.PictureBox34 = New System.Windows.Forms.PictureBox
        Me.PictureBox35 = New System.Windows.Forms.PictureBox
        Me.PictureBox32 = New System.Windows.Forms.PictureBox
        Me.PictureBox33 = New System.Windows.Forms.PictureBox
        Me.PictureBox31 = New System.Windows.Forms.PictureBox
        Me.PictureBox30 = New System.Windows.Forms.PictureBox
        Me.ch_visp7 = New System.Windows.Forms.CheckBox
        Me.ch_visp6 = New System.Windows.Forms.CheckBox
        Me.ch_visp5 = New System.Windows.Forms.CheckBox
        Me.ch_visp4 = New System.Windows.Forms.CheckBox
        Me.ch_visp3 = New System.Windows.Forms.CheckBox
        Me.ch_visp2 = New System.Windows.Forms.CheckBox
        Me.ch_visp1 = New System.Windows.Forms.CheckBox
        Me.PictureBox29 = New System.Windows.Forms.PictureBox
        Me.GroupBox26 = New System.Windows.Forms.GroupBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.ch_GraficoToolTip = New System.Windows.Forms.CheckBox
        Me.ch_GraficoOnTop = New System.Windows.Forms.CheckBox
        Me.ch_GraficoMDIChild = New System.Windows.Forms.CheckBox
        Me.PictureBox22 = New System.Windows.Forms.PictureBox
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.p11Allarmi = New System.Windows.Forms.Panel
        Me.ch_testtsl = New System.Windows.Forms.CheckBox
        Me.ch_opengridall = New System.Windows.Forms.CheckBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.ch_visualall = New System.Windows.Forms.CheckBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.ch_testtspr = New System.Windows.Forms.CheckBox
        Me.ch_testptl = New System.Windows.Forms.CheckBox
        Me.ch_testsltp = New System.Windows.Forms.CheckBox
        Me.PictureBox20 = New System.Windows.Forms.PictureBox
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.p09Genetico = New System.Windows.Forms.Panel
        Me.GroupBox28 = New System.Windows.Forms.GroupBox
        Me.t_parub5 = New System.Windows.Forms.TextBox
        Me.t_parub4 = New System.Windows.Forms.TextBox
        Me.t_parlb5 = New System.Windows.Forms.TextBox
        Me.t_parlb4 = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.GroupBox29 = New System.Windows.Forms.GroupBox
        Me.ch_longshort = New System.Windows.Forms.CheckBox
        Me.ch_equityc = New System.Windows.Forms.CheckBox
        Me.t_parlb13 = New System.Windows.Forms.TextBox
        Me.t_parlb11 = New System.Windows.Forms.TextBox
        Me.t_mutat = New System.Windows.Forms.TextBox
        Me.t_xover = New System.Windows.Forms.TextBox
        Me.t_gener = New System.Windows.Forms.TextBox
        Me.t_popol = New System.Windows.Forms.TextBox
        Me.t_parlb12 = New System.Windows.Forms.TextBox
        Me.t_parlb10 = New System.Windows.Forms.TextBox
        Me.t_capitale = New System.Windows.Forms.TextBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.PictureBox19 = New System.Windows.Forms.PictureBox
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.p08GraficiLineari = New System.Windows.Forms.Panel
        Me.SvuotaLTitoli = New System.Windows.Forms.Button
        Me.LoadLTitoli = New System.Windows.Forms.Button
        Me.SaveLTitoli = New System.Windows.Forms.Button
        Me.ColorT12 = New System.Windows.Forms.Button
        Me.ScegliT12 = New System.Windows.Forms.Button
        Me.t_Titolo12 = New System.Windows.Forms.TextBox
        Me.ColorT11 = New System.Windows.Forms.Button
        Me.ScegliT11 = New System.Windows.Forms.Button
        Me.t_Titolo11 = New System.Windows.Forms.TextBox
        Me.ColorT10 = New System.Windows.Forms.Button
        Me.ScegliT10 = New System.Windows.Forms.Button
        Me.t_Titolo10 = New System.Windows.Forms.TextBox
        Me.ColorT9 = New System.Windows.Forms.Button
        Me.ScegliT9 = New System.Windows.Forms.Button
        Me.t_Titolo9 = New System.Windows.Forms.TextBox
        Me.ColorT8 = New System.Windows.Forms.Button
        Me.ScegliT8 = New System.Windows.Forms.Button
        Me.t_Titolo8 = New System.Windows.Forms.TextBox
        Me.ColorT7 = New System.Windows.Forms.Button
        Me.ScegliT7 = New System.Windows.Forms.Button
        Me.t_Titolo7 = New System.Windows.Forms.TextBox
        Me.ColorT6 = New System.Windows.Forms.Button
        Me.ScegliT6 = New System.Windows.Forms.Button
        Me.t_Titolo6 = New System.Windows.Forms.TextBox
        Me.ColorT5 = New System.Windows.Forms.Button
        Me.ScegliT5 = New System.Windows.Forms.Button
        Me.t_Titolo5 = New System.Windows.Forms.TextBox
        Me.ColorT4 = New System.Windows.Forms.Button
        Me.ScegliT4 = New System.Windows.Forms.Button
        Me.t_Titolo4 = New System.Windows.Forms.TextBox
        Me.ColorT3 = New System.Windows.Forms.Button
        Me.ScegliT3 = New System.Windows.Forms.Button
        Me.t_Titolo3 = New System.Windows.Forms.TextBox
        Me.ColorT2 = New System.Windows.Forms.Button
        Me.ScegliT2 = New System.Windows.Forms.Button
        Me.t_Titolo2 = New System.Windows.Forms.TextBox
        Me.ColorT1 = New System.Windows.Forms.Button
        Me.ScegliT1 = New System.Windows.Forms.Button
        Me.t_Titolo1 = New System.Windows.Forms.TextBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.PictureBox17 = New System.Windows.Forms.PictureBox
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.p07GraficiAvanzati = New System.Windows.Forms.Panel
        Me.c_spessf = New System.Windows.Forms.ComboBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.Colorf = New System.Windows.Forms.Button
        Me.Label60 = New System.Windows.Forms.Label
        Me.c_indicatoref = New System.Windows.Forms.ComboBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.c_tipof = New System.Windows.Forms.ComboBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.c_periodof = New System.Windows.Forms.ComboBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.c_spesst = New System.Windows.Forms.ComboBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.Colort = New System.Windows.Forms.Button
        Me.Label55 = New System.Windows.Forms.Label
        Me.c_indicatoret = New System.Windows.Forms.ComboBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.c_tipot = New System.Windows.Forms.ComboBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.c_periodot = New System.Windows.Forms.ComboBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.buttvisualf = New System.Windows.Forms.Button
        Me.buttcolorf = New System.Windows.Forms.Button
        Me.buttlayoutf = New System.Windows.Forms.Button
        Me.Label47 = New System.Windows.Forms.Label
        Me.ch_GraficoUsaModelloPredefinito = New System.Windows.Forms.CheckBox
        Me.ch_GraficoScreenDefault = New System.Windows.Forms.CheckBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.t_GraficoRefreshCiclicoSecondi = New System.Windows.Forms.TextBox
        Me.ch_GraficoRefreshCiclico = New System.Windows.Forms.CheckBox
        Me.ch_GraficoScrollWZoom = New System.Windows.Forms.CheckBox
        Me.PictureBox27 = New System.Windows.Forms.PictureBox
        Me.GroupBox25 = New System.Windows.Forms.GroupBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.buttvisualt = New System.Windows.Forms.Button
        Me.buttcolort = New System.Windows.Forms.Button
        Me.buttlayoutt = New System.Windows.Forms.Button
        Me.Label48 = New System.Windows.Forms.Label
        Me.PictureBox26 = New System.Windows.Forms.PictureBox
        Me.GroupBox24 = New System.Windows.Forms.GroupBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.PictureBox16 = New System.Windows.Forms.PictureBox
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.p03Excel = New System.Windows.Forms.Panel
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.c_coldiff = New System.Windows.Forms.ComboBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.caricamodexcel = New System.Windows.Forms.Button
        Me.salvamodexcel = New System.Windows.Forms.Button
        Me.c_colvol = New System.Windows.Forms.ComboBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.c_colmax = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.c_colmin = New System.Windows.Forms.ComboBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.c_colopen = New System.Windows.Forms.ComboBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.c_colclose = New System.Windows.Forms.ComboBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.c_coldata = New System.Windows.Forms.ComboBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.c_colticker = New System.Windows.Forms.ComboBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.t_nomefoglio = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.t_secondiexcel = New System.Windows.Forms.TextBox
        Me.PictureBox21 = New System.Windows.Forms.PictureBox
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.ch_ripetiexcel = New System.Windows.Forms.CheckBox
        Me.sfogliaexcel = New System.Windows.Forms.Button
        Me.t_fileexcel = New System.Windows.Forms.TextBox
        Me.PictureBox15 = New System.Windows.Forms.PictureBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.ch_visoptexcel = New System.Windows.Forms.CheckBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.l_prop = New System.Windows.Forms.Label
        Me.p02Metastock = New System.Windows.Forms.Panel
        Me.c_numfieldms = New System.Windows.Forms.ComboBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.ch_aggdescr = New System.Windows.Forms.CheckBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.PictureBox11 = New System.Windows.Forms.PictureBox
        Me.ch_creatitoli = New System.Windows.Forms.CheckBox
        Me.r_importadef = New System.Windows.Forms.RadioButton
        Me.g_datirecenti = New System.Windows.Forms.GroupBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.ch_split = New System.Windows.Forms.CheckBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.c_numerogg = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.l_help1 = New System.Windows.Forms.Label
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.r_importrecenti = New System.Windows.Forms.RadioButton
        Me.r_importall = New System.Windows.Forms.RadioButton
        Me.sfogliams = New System.Windows.Forms.Button
        Me.t_pathms = New System.Windows.Forms.TextBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.ch_visualizzaopt = New System.Windows.Forms.CheckBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.p01Yahoo = New System.Windows.Forms.Panel
        Me.l_aldt = New System.Windows.Forms.Label
        Me.DTPicker2 = New System.Windows.Forms.DateTimePicker
        Me.DTPicker1 = New System.Windows.Forms.DateTimePicker
        Me.r_storiciperiodo = New System.Windows.Forms.RadioButton
        Me.r_storici5y = New System.Windows.Forms.RadioButton
        Me.opzioniavanzatey = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.ch_importdescr = New System.Windows.Forms.CheckBox
        Me.t_lanciohhmm = New System.Windows.Forms.TextBox
        Me.ch_lanciogg = New System.Windows.Forms.CheckBox
        Me.ch_dwnlavvio = New System.Windows.Forms.CheckBox
        Me.ch_lferiali = New System.Windows.Forms.CheckBox
        Me.t_ahhmm = New System.Windows.Forms.TextBox
        Me.l_alle = New System.Windows.Forms.Label
        Me.t_dahhmm = New System.Windows.Forms.TextBox
        Me.ch_lintervallo = New System.Windows.Forms.CheckBox
        Me.l_minuti = New System.Windows.Forms.Label
        Me.t_minuti = New System.Windows.Forms.TextBox
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.ch_ciclico = New System.Windows.Forms.CheckBox
        Me.ch_eliminatxt = New System.Windows.Forms.CheckBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.gestliste2 = New System.Windows.Forms.Button
        Me.c_listaodierni = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.gestliste = New System.Windows.Forms.Button
        Me.c_listastorici = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.ch_importa = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.ch_creatit = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.p00Generale = New System.Windows.Forms.Panel
        Me.ch_openPDF = New System.Windows.Forms.CheckBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.t_ultimodb = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.c_ultimodb = New System.Windows.Forms.CheckBox
        Me.separatore1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.t_ultimoport = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.c_ultimoport = New System.Windows.Forms.CheckBox
        Me.PictureBox13 = New System.Windows.Forms.PictureBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.PictureBox25 = New System.Windows.Forms.PictureBox
        Me.ch_ambiente = New System.Windows.Forms.CheckBox
        Me.GroupBox23 = New System.Windows.Forms.GroupBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.annulla = New System.Windows.Forms.Button
        Me.ok = New System.Windows.Forms.Button
        Me.Label86 = New System.Windows.Forms.Label
        Me.PictureBox12 = New System.Windows.Forms.PictureBox
        Me.PictureBox14 = New System.Windows.Forms.PictureBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.opzioniint = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.p14DatiRegistr.SuspendLayout()
        CType(Me.PictureBox42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox38, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p13BarraTicker.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p12Visualizzazione.SuspendLayout()
        CType(Me.PictureBox39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p11Allarmi.SuspendLayout()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p09Genetico.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p08GraficiLineari.SuspendLayout()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p07GraficiAvanzati.SuspendLayout()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p03Excel.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p02Metastock.SuspendLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.g_datirecenti.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p01Yahoo.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p00Generale.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TreeView1
        '
        Me.TreeView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeView1.FullRowSelect = True
        Me.TreeView1.HideSelection = False
        Me.TreeView1.ImageIndex = 0
        Me.TreeView1.ImageList = Me.ImageList1
        Me.TreeView1.Indent = 19
        Me.TreeView1.ItemHeight = 24
        Me.TreeView1.LineColor = System.Drawing.Color.DarkBlue
        Me.TreeView1.Location = New System.Drawing.Point(5, 5)
        Me.TreeView1.Name = "TreeView1"
        TreeNode1.ImageIndex = 14
        TreeNode1.Name = "generale"
        TreeNode1.SelectedImageIndex = 14
        TreeNode1.Text = "Generale"
        TreeNode2.ImageIndex = 42
        TreeNode2.Name = "yahoo"
        TreeNode2.SelectedImageIndex = 42
        TreeNode2.Text = "Dati Yahoo"
        TreeNode3.ImageIndex = 50
        TreeNode3.Name = "metastock"
        TreeNode3.SelectedImageIndex = 50
        TreeNode3.Text = "Dati Metastock"
        TreeNode4.ImageIndex = 33
        TreeNode4.Name = "excel2mom"
        TreeNode4.SelectedImageIndex = 33
        TreeNode4.Text = "RT da Excel"
        TreeNode5.ImageIndex = 45
        TreeNode5.Name = "graficiavanzati"
        TreeNode5.SelectedImageIndex = 45
        TreeNode5.Text = "Grafici Avanzati"
        TreeNode6.ImageIndex = 48
        TreeNode6.Name = "graficilineari"
        TreeNode6.SelectedImageIndex = 48
        TreeNode6.Text = "Grafici Lineari"
        TreeNode7.ImageIndex = 40
        TreeNode7.Name = "analisigenetico"
        TreeNode7.SelectedImageIndex = 40
        TreeNode7.Text = "Algoritmo Genetico"
        TreeNode8.ImageIndex = 41
        TreeNode8.Name = "allarmi"
        TreeNode8.SelectedImageIndex = 41
        TreeNode8.Text = "Allarmi"
        TreeNode9.ImageIndex = 43
        TreeNode9.Name = "visualizza"
        TreeNode9.SelectedImageIndex = 43
        TreeNode9.Text = "Visualizza"
        TreeNode10.ImageIndex = 53
        TreeNode10.Name = "visualizzaticker"
        TreeNode10.SelectedImageIndex = 53
        TreeNode10.Text = "Barra dei Ticker"
        TreeNode11.ImageIndex = 30
        TreeNode11.Name = "datilicenza"
        TreeNode11.SelectedImageIndex = 30
        TreeNode11.Text = "Dati di Licenza"
        Me.TreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4, TreeNode5, TreeNode6, TreeNode7, TreeNode8, TreeNode9, TreeNode10, TreeNode11})
        Me.TreeView1.SelectedImageIndex = 0
        Me.TreeView1.Size = New System.Drawing.Size(173, 494)
        Me.TreeView1.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "AlignTableCellMiddleLeftJustHS.png")
        Me.ImageList1.Images.SetKeyName(1, "CascadeWindowsHS.png")
        Me.ImageList1.Images.SetKeyName(2, "CheckBoxHS.png")
        Me.ImageList1.Images.SetKeyName(3, "ColorHS.png")
        Me.ImageList1.Images.SetKeyName(4, "CommentHS.png")
        Me.ImageList1.Images.SetKeyName(5, "compareversionsHS.png")
        Me.ImageList1.Images.SetKeyName(6, "ConflictHS.png")
        Me.ImageList1.Images.SetKeyName(7, "CopyFolderHS.png")
        Me.ImageList1.Images.SetKeyName(8, "DisplayInColorHS.png")
        Me.ImageList1.Images.SetKeyName(9, "DocumentHS.png")
        Me.ImageList1.Images.SetKeyName(10, "EditTableHS.png")
        Me.ImageList1.Images.SetKeyName(11, "ExpirationHS.png")
        Me.ImageList1.Images.SetKeyName(12, "graphhs.png")
        Me.ImageList1.Images.SetKeyName(13, "Help.png")
        Me.ImageList1.Images.SetKeyName(14, "HomeHS.png")
        Me.ImageList1.Images.SetKeyName(15, "ImportXMLHS.png")
        Me.ImageList1.Images.SetKeyName(16, "LegendHS.png")
        Me.ImageList1.Images.SetKeyName(17, "LineColorHS.png")
        Me.ImageList1.Images.SetKeyName(18, "MonthlyViewHS.png")
        Me.ImageList1.Images.SetKeyName(19, "MoveToFolderHS.png")
        Me.ImageList1.Images.SetKeyName(20, "NoteHS.png")
        Me.ImageList1.Images.SetKeyName(21, "openHS.png")
        Me.ImageList1.Images.SetKeyName(22, "OpenSelectedItemHS.png")
        Me.ImageList1.Images.SetKeyName(23, "OptionsHS.png")
        Me.ImageList1.Images.SetKeyName(24, "PageUpHS.png")
        Me.ImageList1.Images.SetKeyName(25, "PieChartHS.png")
        Me.ImageList1.Images.SetKeyName(26, "PointerHS.png")
        Me.ImageList1.Images.SetKeyName(27, "PrimaryKeyHS.png")
        Me.ImageList1.Images.SetKeyName(28, "PrintHS.png")
        Me.ImageList1.Images.SetKeyName(29, "PropertiesHS.png")
        Me.ImageList1.Images.SetKeyName(30, "ProtectFormHS.png")
        Me.ImageList1.Images.SetKeyName(31, "PublishPlanHS.png")
        Me.ImageList1.Images.SetKeyName(32, "RefreshDocViewHS.png")
        Me.ImageList1.Images.SetKeyName(33, "RepeatHS.png")
        Me.ImageList1.Images.SetKeyName(34, "SaveAllHS.png")
        Me.ImageList1.Images.SetKeyName(35, "SaveFormDesignHS.png")
        Me.ImageList1.Images.SetKeyName(36, "saveHS.png")
        Me.ImageList1.Images.SetKeyName(37, "ShowGridlinesHS.png")
        Me.ImageList1.Images.SetKeyName(38, "SychronizeListHS.png")
        Me.ImageList1.Images.SetKeyName(39, "TableHS.png")
        Me.ImageList1.Images.SetKeyName(40, "TaskHS.png")
        Me.ImageList1.Images.SetKeyName(41, "WarningHS.png")
        Me.ImageList1.Images.SetKeyName(42, "Web.png")
        Me.ImageList1.Images.SetKeyName(43, "WindowsHS.png")
        Me.ImageList1.Images.SetKeyName(44, "ZoomHS.png")
        Me.ImageList1.Images.SetKeyName(45, "GraficoJC.png")
        Me.ImageList1.Images.SetKeyName(46, "Archivio.png")
        Me.ImageList1.Images.SetKeyName(47, "SLeTP.png")
        Me.ImageList1.Images.SetKeyName(48, "Gmultipli.png")
        Me.ImageList1.Images.SetKeyName(49, "Griglia.png")
        Me.ImageList1.Images.SetKeyName(50, "Metastock.png")
        Me.ImageList1.Images.SetKeyName(51, "Cancella.png")
        Me.ImageList1.Images.SetKeyName(52, "Grafico.png")
        Me.ImageList1.Images.SetKeyName(53, "GoToPreviousMessage.png")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.p14DatiRegistr)
        Me.Panel1.Controls.Add(Me.p13BarraTicker)
        Me.Panel1.Controls.Add(Me.p12Visualizzazione)
        Me.Panel1.Controls.Add(Me.p11Allarmi)
        Me.Panel1.Controls.Add(Me.p09Genetico)
        Me.Panel1.Controls.Add(Me.p08GraficiLineari)
        Me.Panel1.Controls.Add(Me.p07GraficiAvanzati)
        Me.Panel1.Controls.Add(Me.p03Excel)
        Me.Panel1.Controls.Add(Me.l_prop)
        Me.Panel1.Controls.Add(Me.p02Metastock)
        Me.Panel1.Controls.Add(Me.p01Yahoo)
        Me.Panel1.Controls.Add(Me.p00Generale)
        Me.Panel1.Location = New System.Drawing.Point(184, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(633, 566)
        Me.Panel1.TabIndex = 3
        '
        'p14DatiRegistr
        '
        Me.p14DatiRegistr.Controls.Add(Me.caricalic)
        Me.p14DatiRegistr.Controls.Add(Me.Label21)
        Me.p14DatiRegistr.Controls.Add(Me.lblink2)
        Me.p14DatiRegistr.Controls.Add(Me.lblink1)
        Me.p14DatiRegistr.Controls.Add(Me.t_licenza)
        Me.p14DatiRegistr.Controls.Add(Me.Label85)
        Me.p14DatiRegistr.Controls.Add(Me.t_azienda)
        Me.p14DatiRegistr.Controls.Add(Me.Label84)
        Me.p14DatiRegistr.Controls.Add(Me.Label75)
        Me.p14DatiRegistr.Controls.Add(Me.PictureBox42)
        Me.p14DatiRegistr.Controls.Add(Me.t_utente)
        Me.p14DatiRegistr.Controls.Add(Me.Label79)
        Me.p14DatiRegistr.Controls.Add(Me.PictureBox38)
        Me.p14DatiRegistr.Controls.Add(Me.GroupBox30)
        Me.p14DatiRegistr.Controls.Add(Me.Label67)
        Me.p14DatiRegistr.Location = New System.Drawing.Point(1000, 51)
        Me.p14DatiRegistr.Name = "p14DatiRegistr"
        Me.p14DatiRegistr.Size = New System.Drawing.Size(624, 508)
        Me.p14DatiRegistr.TabIndex = 17
        '
        'caricalic
        '
        Me.caricalic.Location = New System.Drawing.Point(408, 187)
        Me.caricalic.Name = "caricalic"
        Me.caricalic.Size = New System.Drawing.Size(127, 27)
        Me.caricalic.TabIndex = 157
        Me.caricalic.Text = "Carica Dati Licenza"
        Me.caricalic.UseVisualStyleBackColor = True
        Me.caricalic.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(37, 336)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(245, 13)
        Me.Label21.TabIndex = 75
        Me.Label21.Text = "Per altre informazioni utilizzare i seguenti riferimenti:"
        '
        'lblink2
        '
        Me.lblink2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblink2.Location = New System.Drawing.Point(303, 343)
        Me.lblink2.Name = "lblink2"
        Me.lblink2.Size = New System.Drawing.Size(202, 20)
        Me.lblink2.TabIndex = 72
        Me.lblink2.TabStop = True
        Me.lblink2.Text = "software@tradingtools.example"
        '
        'lblink1
        '
        Me.lblink1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblink1.Location = New System.Drawing.Point(303, 322)
        Me.lblink1.Name = "lblink1"
        Me.lblink1.Size = New System.Drawing.Size(202, 20)
        Me.lblink1.TabIndex = 71
        Me.lblink1.TabStop = True
        Me.lblink1.Text = "http://www.tradingtools.example"
        '
        't_licenza
        '
        Me.t_licenza.Location = New System.Drawing.Point(40, 189)
        Me.t_licenza.MaxLength = 24
        Me.t_licenza.Name = "t_licenza"
        Me.t_licenza.Size = New System.Drawing.Size(252, 20)
        Me.t_licenza.TabIndex = 156
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(37, 173)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(98, 13)
        Me.Label85.TabIndex = 69
        Me.Label85.Text = "Numero di Licenza:"
        '
        't_azienda
        '
        Me.t_azienda.Location = New System.Drawing.Point(40, 123)
        Me.t_azienda.MaxLength = 70
        Me.t_azienda.Name = "t_azienda"
        Me.t_azienda.Size = New System.Drawing.Size(495, 20)
        Me.t_azienda.TabIndex = 155
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(37, 107)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(147, 13)
        Me.Label84.TabIndex = 67
        Me.Label84.Text = "Ragione Sociale dell'Azienda:"
        '
        'Label75
        '
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label75.Location = New System.Drawing.Point(59, 236)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(449, 29)
        Me.Label75.TabIndex = 66
        Me.Label75.Text = "NOTA:  Momentum è un programma ShareWare e si basa sul principio ""try before buy"" " & _
            "ovvero prova prima di acquistare, ed è utilizzabile esclusivamente per un period" & _
            "o di prova di 30 giorni."
        '
        'PictureBox42
        '
        Me.PictureBox42.Image = My.Resources.Resources.Help
        Me.PictureBox42.Location = New System.Drawing.Point(40, 238)
        Me.PictureBox42.Name = "PictureBox42"
        Me.PictureBox42.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox42.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox42.TabIndex = 65
        Me.PictureBox42.TabStop = False
        '
        't_utente
        '
        Me.t_utente.Location = New System.Drawing.Point(40, 72)
        Me.t_utente.MaxLength = 70
        Me.t_utente.Name = "t_utente"
        Me.t_utente.Size = New System.Drawing.Size(495, 20)
        Me.t_utente.TabIndex = 154
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(37, 56)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(148, 13)
        Me.Label79.TabIndex = 63
        Me.Label79.Text = "Nome e Cognome dell'Utente:"
        '
        'PictureBox38
        '
        Me.PictureBox38.Image = My.Resources.Resources.ProtectFormHS
        Me.PictureBox38.Location = New System.Drawing.Point(16, 8)
        Me.PictureBox38.Name = "PictureBox38"
        Me.PictureBox38.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox38.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox38.TabIndex = 5
        Me.PictureBox38.TabStop = False
        '
        'GroupBox30
        '
        Me.GroupBox30.Location = New System.Drawing.Point(16, 26)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(593, 3)
        Me.GroupBox30.TabIndex = 1
        Me.GroupBox30.TabStop = False
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(36, 7)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(143, 19)
        Me.Label67.TabIndex = 0
        Me.Label67.Text = "Dati della Licenza"
        '
        'p13BarraTicker
        '
        Me.p13BarraTicker.Controls.Add(Me.c_ntickerbar)
        Me.p13BarraTicker.Controls.Add(Me.Label44)
        Me.p13BarraTicker.Controls.Add(Me.Label43)
        Me.p13BarraTicker.Controls.Add(Me.GroupBox21)
        Me.p13BarraTicker.Controls.Add(Me.Label50)
        Me.p13BarraTicker.Controls.Add(Me.t_secondibarra)
        Me.p13BarraTicker.Controls.Add(Me.PictureBox24)
        Me.p13BarraTicker.Controls.Add(Me.GroupBox22)
        Me.p13BarraTicker.Controls.Add(Me.Label52)
        Me.p13BarraTicker.Controls.Add(Me.PictureBox23)
        Me.p13BarraTicker.Controls.Add(Me.GroupBox19)
        Me.p13BarraTicker.Controls.Add(Me.Label31)
        Me.p13BarraTicker.Location = New System.Drawing.Point(1000, 51)
        Me.p13BarraTicker.Name = "p13BarraTicker"
        Me.p13BarraTicker.Size = New System.Drawing.Size(624, 508)
        Me.p13BarraTicker.TabIndex = 16
        '
        'c_ntickerbar
        '
        Me.c_ntickerbar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_ntickerbar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_ntickerbar.FormattingEnabled = True
        Me.c_ntickerbar.Items.AddRange(New Object() {"Ticker1", "Ticker2", "Ticker3", "Ticker4", "Ticker5", "Ticker6"})
        Me.c_ntickerbar.Location = New System.Drawing.Point(394, 38)
        Me.c_ntickerbar.MaxDropDownItems = 24
        Me.c_ntickerbar.MaxLength = 60
        Me.c_ntickerbar.Name = "c_ntickerbar"
        Me.c_ntickerbar.Size = New System.Drawing.Size(122, 21)
        Me.c_ntickerbar.TabIndex = 145
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(37, 42)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(346, 13)
        Me.Label44.TabIndex = 73
        Me.Label44.Text = "Nella Barra visualizza come simbolo di ogni Titolo il Ticker di Momentum:"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(37, 475)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(284, 13)
        Me.Label43.TabIndex = 72
        Me.Label43.Text = "Ripeti l'aggiornamento dei valori sulla Barra dei Ticker ogni:"
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.listtitbarra)
        Me.GroupBox21.Controls.Add(Me.muovigiu)
        Me.GroupBox21.Controls.Add(Me.muovisu)
        Me.GroupBox21.Controls.Add(Me.eliminatitolo)
        Me.GroupBox21.Controls.Add(Me.aggiungititolo)
        Me.GroupBox21.Controls.Add(Me.Label42)
        Me.GroupBox21.Controls.Add(Me.caricalistat)
        Me.GroupBox21.Controls.Add(Me.salvalistat)
        Me.GroupBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox21.Location = New System.Drawing.Point(40, 70)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(554, 345)
        Me.GroupBox21.TabIndex = 71
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Lista dei Ticker da visualizzare nella Barra:"
        '
        'listtitbarra
        '
        Me.listtitbarra.Font = New System.Drawing.Font("Lucida Console", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listtitbarra.FormattingEnabled = True
        Me.listtitbarra.HorizontalScrollbar = True
        Me.listtitbarra.Location = New System.Drawing.Point(6, 21)
        Me.listtitbarra.Name = "listtitbarra"
        Me.listtitbarra.Size = New System.Drawing.Size(542, 251)
        Me.listtitbarra.TabIndex = 146
        '
        'muovigiu
        '
        Me.muovigiu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.muovigiu.Image = My.Resources.Resources.giu
        Me.muovigiu.Location = New System.Drawing.Point(480, 280)
        Me.muovigiu.Name = "muovigiu"
        Me.muovigiu.Size = New System.Drawing.Size(22, 22)
        Me.muovigiu.TabIndex = 150
        Me.muovigiu.UseVisualStyleBackColor = True
        '
        'muovisu
        '
        Me.muovisu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.muovisu.Image = My.Resources.Resources.su
        Me.muovisu.Location = New System.Drawing.Point(452, 280)
        Me.muovisu.Name = "muovisu"
        Me.muovisu.Size = New System.Drawing.Size(22, 22)
        Me.muovisu.TabIndex = 149
        Me.muovisu.UseVisualStyleBackColor = True
        '
        'eliminatitolo
        '
        Me.eliminatitolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eliminatitolo.Image = My.Resources.Resources.Cancella
        Me.eliminatitolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.eliminatitolo.Location = New System.Drawing.Point(175, 280)
        Me.eliminatitolo.Name = "eliminatitolo"
        Me.eliminatitolo.Size = New System.Drawing.Size(104, 22)
        Me.eliminatitolo.TabIndex = 148
        Me.eliminatitolo.Text = "Elimina Titolo"
        Me.eliminatitolo.UseVisualStyleBackColor = True
        '
        'aggiungititolo
        '
        Me.aggiungititolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aggiungititolo.Image = My.Resources.Resources.NewDocumentHS
        Me.aggiungititolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.aggiungititolo.Location = New System.Drawing.Point(52, 280)
        Me.aggiungititolo.Name = "aggiungititolo"
        Me.aggiungititolo.Size = New System.Drawing.Size(104, 22)
        Me.aggiungititolo.TabIndex = 147
        Me.aggiungititolo.Text = "Aggiungi Titolo"
        Me.aggiungititolo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.aggiungititolo.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(374, 285)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(72, 13)
        Me.Label42.TabIndex = 36
        Me.Label42.Text = "Sposta Titolo:"
        '
        'caricalistat
        '
        Me.caricalistat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.caricalistat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.caricalistat.Location = New System.Drawing.Point(301, 313)
        Me.caricalistat.Name = "caricalistat"
        Me.caricalistat.Size = New System.Drawing.Size(210, 24)
        Me.caricalistat.TabIndex = 152
        Me.caricalistat.Text = "Carica la Lista da File Modello"
        Me.caricalistat.UseVisualStyleBackColor = True
        '
        'salvalistat
        '
        Me.salvalistat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.salvalistat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.salvalistat.Location = New System.Drawing.Point(44, 313)
        Me.salvalistat.Name = "salvalistat"
        Me.salvalistat.Size = New System.Drawing.Size(210, 24)
        Me.salvalistat.TabIndex = 151
        Me.salvalistat.Text = "Salva la Lista su File Modello"
        Me.salvalistat.UseVisualStyleBackColor = True
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(386, 475)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(161, 13)
        Me.Label50.TabIndex = 69
        Me.Label50.Text = "secondi (minimo 1, massimo 500)"
        '
        't_secondibarra
        '
        Me.t_secondibarra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_secondibarra.Location = New System.Drawing.Point(337, 472)
        Me.t_secondibarra.MaxLength = 60
        Me.t_secondibarra.Name = "t_secondibarra"
        Me.t_secondibarra.Size = New System.Drawing.Size(47, 20)
        Me.t_secondibarra.TabIndex = 153
        '
        'PictureBox24
        '
        Me.PictureBox24.Image = My.Resources.Resources.RepeatHS
        Me.PictureBox24.Location = New System.Drawing.Point(16, 440)
        Me.PictureBox24.Name = "PictureBox24"
        Me.PictureBox24.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox24.TabIndex = 67
        Me.PictureBox24.TabStop = False
        '
        'GroupBox22
        '
        Me.GroupBox22.Location = New System.Drawing.Point(16, 458)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(593, 3)
        Me.GroupBox22.TabIndex = 66
        Me.GroupBox22.TabStop = False
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(36, 439)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(213, 19)
        Me.Label52.TabIndex = 65
        Me.Label52.Text = "Aggiornamento della Barra"
        '
        'PictureBox23
        '
        Me.PictureBox23.Image = My.Resources.Resources.GoToPreviousMessage1
        Me.PictureBox23.Location = New System.Drawing.Point(16, 8)
        Me.PictureBox23.Name = "PictureBox23"
        Me.PictureBox23.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox23.TabIndex = 5
        Me.PictureBox23.TabStop = False
        '
        'GroupBox19
        '
        Me.GroupBox19.Location = New System.Drawing.Point(16, 26)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(593, 3)
        Me.GroupBox19.TabIndex = 1
        Me.GroupBox19.TabStop = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(36, 7)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(273, 19)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "Impostazioni della Barra Dei Ticker"
        '
        'p12Visualizzazione
        '
        Me.p12Visualizzazione.Controls.Add(Me.ch_visp8)
        Me.p12Visualizzazione.Controls.Add(Me.PictureBox39)
        Me.p12Visualizzazione.Controls.Add(Me.PictureBox40)
        Me.p12Visualizzazione.Controls.Add(Me.PictureBox41)
        Me.p12Visualizzazione.Controls.Add(Me.ch_vispgr3)
        Me.p12Visualizzazione.Controls.Add(Me.ch_vispgr2)
        Me.p12Visualizzazione.Controls.Add(Me.ch_vispgr1)
        Me.p12Visualizzazione.Controls.Add(Me.PictureBox37)
        Me.p12Visualizzazione.Controls.Add(Me.GroupBox27)
        Me.p12Visualizzazione.Controls.Add(Me.Label65)
        Me.p12Visualizzazione.Controls.Add(Me.PictureBox36)
        Me.p12Visualizzazione.Controls.Add(Me.PictureBox34)
        Me.p12Visualizzazione.Controls.Add(Me.PictureBox35)
        Me.p12Visualizzazione.Controls.Add(Me.PictureBox32)
        Me.p12Visualizzazione.Controls.Add(Me.PictureBox33)
        Me.p12Visualizzazione.Controls.Add(Me.PictureBox31)
        Me.p12Visualizzazione.Controls.Add(Me.PictureBox30)
        Me.p12Visualizzazione.Controls.Add(Me.ch_visp7)
        Me.p12Visualizzazione.Controls.Add(Me.ch_visp6)
        Me.p12Visualizzazione.Controls.Add(Me.ch_visp5)
        Me.p12Visualizzazione.Controls.Add(Me.ch_visp4)
        Me.p12Visualizzazione.Controls.Add(Me.ch_visp3)
        Me.p12Visualizzazione.Controls.Add(Me.ch_visp2)
        Me.p12Visualizzazione.Controls.Add(Me.ch_visp1)
        Me.p12Visualizzazione.Controls.Add(Me.PictureBox29)
        Me.p12Visualizzazione.Controls.Add(Me.GroupBox26)
        Me.p12Visualizzazione.Controls.Add(Me.Label45)
        Me.p12Visualizzazione.Controls.Add(Me.ch_GraficoToolTip)
        Me.p12Visualizzazione.Controls.Add(Me.ch_GraficoOnTop)
        Me.p12Visualizzazione.Controls.Add(Me.ch_GraficoMDIChild)
        Me.p12Visualizzazione.Controls.Add(Me.PictureBox22)
        Me.p12Visualizzazione.Controls.Add(Me.GroupBox18)
        Me.p12Visualizzazione.Controls.Add(Me.Label30)
        Me.p12Visualizzazione.Location = New System.Drawing.Point(1000, 51)
        Me.p12Visualizzazione.Name = "p12Visualizzazione"
        Me.p12Visualizzazione.Size = New System.Drawing.Size(624, 508)
        Me.p12Visualizzazione.TabIndex = 15
        '
        'ch_visp8
        '
        Me.ch_visp8.AutoSize = True
        Me.ch_visp8.Location = New System.Drawing.Point(40, 467)
        Me.ch_visp8.Name = "ch_visp8"
        Me.ch_visp8.Size = New System.Drawing.Size(448, 17)
        Me.ch_visp8.TabIndex = 145
        Me.ch_visp8.Text = "Dati Odierni: Attiva o Disattiva il Test dei Trailing Stop Loss dopo ogni Aggiorn" & _
            "amento Dati"
        Me.ch_visp8.UseVisualStyleBackColor = True
        '
        'PictureBox39
        '
        Me.PictureBox39.Image = My.Resources.Resources.Cancella
        Me.PictureBox39.Location = New System.Drawing.Point(375, 214)
        Me.PictureBox39.Name = "PictureBox39"
        Me.PictureBox39.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox39.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox39.TabIndex = 46
        Me.PictureBox39.TabStop = False
        '
        'PictureBox40
        '
        Me.PictureBox40.Image = My.Resources.Resources.PTL
        Me.PictureBox40.Location = New System.Drawing.Point(375, 191)
        Me.PictureBox40.Name = "PictureBox40"
        Me.PictureBox40.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox40.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox40.TabIndex = 45
        Me.PictureBox40.TabStop = False
        '
        'PictureBox41
        '
        Me.PictureBox41.Image = My.Resources.Resources.PointerHS
        Me.PictureBox41.Location = New System.Drawing.Point(375, 168)
        Me.PictureBox41.Name = "PictureBox41"
        Me.PictureBox41.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox41.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox41.TabIndex = 44
        Me.PictureBox41.TabStop = False
        '
        'ch_vispgr3
        '
        Me.ch_vispgr3.AutoSize = True
        Me.ch_vispgr3.Location = New System.Drawing.Point(40, 214)
        Me.ch_vispgr3.Name = "ch_vispgr3"
        Me.ch_vispgr3.Size = New System.Drawing.Size(211, 17)
        Me.ch_vispgr3.TabIndex = 137
        Me.ch_vispgr3.Text = "Cancella una Entità grafica dallo Studio"
        Me.ch_vispgr3.UseVisualStyleBackColor = True
        '
        'ch_vispgr2
        '
        Me.ch_vispgr2.AutoSize = True
        Me.ch_vispgr2.Location = New System.Drawing.Point(40, 191)
        Me.ch_vispgr2.Name = "ch_vispgr2"
        Me.ch_vispgr2.Size = New System.Drawing.Size(268, 17)
        Me.ch_vispgr2.TabIndex = 136
        Me.ch_vispgr2.Text = "Seleziona una Trendline per Allarme di Perforazione"
        Me.ch_vispgr2.UseVisualStyleBackColor = True
        '
        'ch_vispgr1
        '
        Me.ch_vispgr1.AutoSize = True
        Me.ch_vispgr1.Location = New System.Drawing.Point(40, 168)
        Me.ch_vispgr1.Name = "ch_vispgr1"
        Me.ch_vispgr1.Size = New System.Drawing.Size(122, 17)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub
#End Region
End Class
