Partial Class f_titoli
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_titoli))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.apriyahoo = New System.Windows.Forms.Button
        Me._lblLabels_7 = New System.Windows.Forms.Label
        Me.ck_trading = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.t_tslsoglia = New System.Windows.Forms.TextBox
        Me.t_tslnumgg = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.ck_trailstoploss = New System.Windows.Forms.CheckBox
        Me.modificasltp = New System.Windows.Forms.Button
        Me.ck_tssecondario = New System.Windows.Forms.CheckBox
        Me.ck_tsprimario = New System.Windows.Forms.CheckBox
        Me.ck_ptlribasso = New System.Windows.Forms.CheckBox
        Me.ck_ptlrialzo = New System.Windows.Forms.CheckBox
        Me.ck_takeprofit = New System.Windows.Forms.CheckBox
        Me.ck_stoploss = New System.Windows.Forms.CheckBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ch_metastock = New System.Windows.Forms.CheckBox
        Me.l_filemetastock = New System.Windows.Forms.Label
        Me.l_ultimoval = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.EditDati = New System.Windows.Forms.Button
        Me.l_data2 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.l_data1 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.combo2 = New System.Windows.Forms.ComboBox
        Me.combo1 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.t_commento = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.t_nome = New System.Windows.Forms.TextBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.l_help1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.cercatickeryah = New System.Windows.Forms.Button
        Me.cercatickerms = New System.Windows.Forms.Button
        Me.t_ticker5 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.t_ticker6 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.t_ticker3 = New System.Windows.Forms.TextBox
        Me.t_ticker2 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.t_ticker4 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.t_ticker1 = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.t_ggadx = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.t_ggmmadx = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.t_ggvs = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.t_ggmmvs = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.t_ggmmobv = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.t_ggsto = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.t_ggmmsto = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.t_ggpc = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.t_ggmmpc = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.t_ggmmmacd = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.t_ggroc = New System.Windows.Forms.TextBox
        Me.t_ggmmroc = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.t_ggrsi = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.t_ggmmrsi = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.combo3 = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.t_ggvol = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.t_ggmm3 = New System.Windows.Forms.TextBox
        Me.t_ggmm2 = New System.Windows.Forms.TextBox
        Me.t_ggbb = New System.Windows.Forms.TextBox
        Me.t_ggmm1 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.t_ndevstd = New System.Windows.Forms.TextBox
        Me.ck_mm3 = New System.Windows.Forms.CheckBox
        Me.ck_mm2 = New System.Windows.Forms.CheckBox
        Me.ck_mm1 = New System.Windows.Forms.CheckBox
        Me.combo4 = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.t_sogliaadx = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.t_sogliapc = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.t_sogliavol = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.t_sogliamacd = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.t_sogliaobv = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.t_sogliaroc = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.t_sogliasto = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.t_sogliarsi = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.ch_AttivaTSSEC = New System.Windows.Forms.CheckBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.l_dtalelab = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.ElaboraGenetico = New System.Windows.Forms.Button
        Me.ConsultaGenetico = New System.Windows.Forms.Button
        Me.Label52 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.t_tsprggmm2 = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.t_tsprggmm1 = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.ch_AttivaTSPR = New System.Windows.Forms.CheckBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.c_note2 = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.t_note2 = New System.Windows.Forms.TextBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.c_note1 = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.t_note1 = New System.Windows.Forms.TextBox
        Me.l_prop = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.proprieta = New System.Windows.Forms.Button
        Me.eliminazioniavanzate = New System.Windows.Forms.Button
        Me.griglia = New System.Windows.Forms.Button
        Me.elimina = New System.Windows.Forms.Button
        Me.nuovo = New System.Windows.Forms.Button
        Me.cercatit = New System.Windows.Forms.Button
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ButtonChiudi = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Controls.Add(Me.l_prop)
        Me.Panel1.Location = New System.Drawing.Point(299, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(595, 491)
        Me.Panel1.TabIndex = 4
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.ItemSize = New System.Drawing.Size(143, 22)
        Me.TabControl1.Location = New System.Drawing.Point(6, 45)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(582, 441)
        Me.TabControl1.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox8)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(574, 411)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Dati Generali"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.apriyahoo)
        Me.GroupBox8.Controls.Add(Me._lblLabels_7)
        Me.GroupBox8.Controls.Add(Me.ck_trading)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(13, 308)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(356, 87)
        Me.GroupBox8.TabIndex = 11
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Altre Impostazioni"
        '
        'apriyahoo
        '
        Me.apriyahoo.BackColor = System.Drawing.SystemColors.Control
        Me.apriyahoo.Cursor = System.Windows.Forms.Cursors.Default
        Me.apriyahoo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.apriyahoo.Image = CType(resources.GetObject("apriyahoo.Image"), System.Drawing.Image)
        Me.apriyahoo.Location = New System.Drawing.Point(170, 42)
        Me.apriyahoo.Name = "apriyahoo"
        Me.apriyahoo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.apriyahoo.Size = New System.Drawing.Size(161, 37)
        Me.apriyahoo.TabIndex = 15
        Me.apriyahoo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.apriyahoo.UseVisualStyleBackColor = False
        '
        '_lblLabels_7
        '
        Me._lblLabels_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabels_7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblLabels_7.Location = New System.Drawing.Point(9, 44)
        Me._lblLabels_7.Name = "_lblLabels_7"
        Me._lblLabels_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabels_7.Size = New System.Drawing.Size(155, 32)
        Me._lblLabels_7.TabIndex = 51
        Me._lblLabels_7.Text = "Apri il Browser con la pagina del Titolo su Yahoo Finanza:"
        Me._lblLabels_7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ck_trading
        '
        Me.ck_trading.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_trading.Location = New System.Drawing.Point(12, 19)
        Me.ck_trading.Name = "ck_trading"
        Me.ck_trading.Size = New System.Drawing.Size(195, 18)
        Me.ck_trading.TabIndex = 14
        Me.ck_trading.Text = "Segnalato per il Trading"
        Me.ck_trading.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.t_tslsoglia)
        Me.GroupBox4.Controls.Add(Me.t_tslnumgg)
        Me.GroupBox4.Controls.Add(Me.Label56)
        Me.GroupBox4.Controls.Add(Me.ck_trailstoploss)
        Me.GroupBox4.Controls.Add(Me.modificasltp)
        Me.GroupBox4.Controls.Add(Me.ck_tssecondario)
        Me.GroupBox4.Controls.Add(Me.ck_tsprimario)
        Me.GroupBox4.Controls.Add(Me.ck_ptlribasso)
        Me.GroupBox4.Controls.Add(Me.ck_ptlrialzo)
        Me.GroupBox4.Controls.Add(Me.ck_takeprofit)
        Me.GroupBox4.Controls.Add(Me.ck_stoploss)
        Me.GroupBox4.Controls.Add(Me.Label58)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(384, 145)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(178, 250)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Gestione Allarmi"
        '
        't_tslsoglia
        '
        Me.t_tslsoglia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_tslsoglia.Location = New System.Drawing.Point(36, 160)
        Me.t_tslsoglia.MaxLength = 10
        Me.t_tslsoglia.Name = "t_tslsoglia"
        Me.t_tslsoglia.Size = New System.Drawing.Size(38, 20)
        Me.t_tslsoglia.TabIndex = 23
        '
        't_tslnumgg
        '
        Me.t_tslnumgg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_tslnumgg.Location = New System.Drawing.Point(91, 183)
        Me.t_tslnumgg.MaxLength = 10
        Me.t_tslnumgg.Name = "t_tslnumgg"
        Me.t_tslnumgg.Size = New System.Drawing.Size(38, 20)
        Me.t_tslnumgg.TabIndex = 24
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(76, 163)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(99, 13)
        Me.Label56.TabIndex = 64
        Me.Label56.Text = "% dal Top di prezzo"
        '
        'ck_trailstoploss
        '
        Me.ck_trailstoploss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_trailstoploss.Location = New System.Drawing.Point(15, 142)
        Me.ck_trailstoploss.Name = "ck_trailstoploss"
        Me.ck_trailstoploss.Size = New System.Drawing.Size(163, 18)
        Me.ck_trailstoploss.TabIndex = 22
        Me.ck_trailstoploss.Text = "Trailing Stop Loss:"
        Me.ck_trailstoploss.UseVisualStyleBackColor = True
        '
        'modificasltp
        '
        Me.modificasltp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.modificasltp.Image = My.Resources.Resources.SLeTP
        Me.modificasltp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.modificasltp.Location = New System.Drawing.Point(32, 217)
        Me.modificasltp.Name = "modificasltp"
        Me.modificasltp.Size = New System.Drawing.Size(118, 25)
        Me.modificasltp.TabIndex = 25
        Me.modificasltp.Text = "Modifica SL e TP"
        Me.modificasltp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.modificasltp.UseVisualStyleBackColor = True
        '
        'ck_tssecondario
        '
        Me.ck_tssecondario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_tssecondario.Location = New System.Drawing.Point(15, 122)
        Me.ck_tssecondario.Name = "ck_tssecondario"
        Me.ck_tssecondario.Size = New System.Drawing.Size(163, 18)
        Me.ck_tssecondario.TabIndex = 21
        Me.ck_tssecondario.Text = "TS Secondario"
        Me.ck_tssecondario.UseVisualStyleBackColor = True
        '
        'ck_tsprimario
        '
        Me.ck_tsprimario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_tsprimario.Location = New System.Drawing.Point(15, 102)
        Me.ck_tsprimario.Name = "ck_tsprimario"
        Me.ck_tsprimario.Size = New System.Drawing.Size(163, 18)
        Me.ck_tsprimario.TabIndex = 20
        Me.ck_tsprimario.Text = "TS Primario"
        Me.ck_tsprimario.UseVisualStyleBackColor = True
        '
        'ck_ptlribasso
        '
        Me.ck_ptlribasso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_ptlribasso.Location = New System.Drawing.Point(15, 82)
        Me.ck_ptlribasso.Name = "ck_ptlribasso"
        Me.ck_ptlribasso.Size = New System.Drawing.Size(163, 18)
        Me.ck_ptlribasso.TabIndex = 19
        Me.ck_ptlribasso.Text = "Rottura Trendline al ribasso"
        Me.ck_ptlribasso.UseVisualStyleBackColor = True
        '
        'ck_ptlrialzo
        '
        Me.ck_ptlrialzo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_ptlrialzo.Location = New System.Drawing.Point(15, 62)
        Me.ck_ptlrialzo.Name = "ck_ptlrialzo"
        Me.ck_ptlrialzo.Size = New System.Drawing.Size(163, 18)
        Me.ck_ptlrialzo.TabIndex = 18
        Me.ck_ptlrialzo.Text = "Rottura Trendline al rialzo"
        Me.ck_ptlrialzo.UseVisualStyleBackColor = True
        '
        'ck_takeprofit
        '
        Me.ck_takeprofit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_takeprofit.Location = New System.Drawing.Point(15, 42)
        Me.ck_takeprofit.Name = "ck_takeprofit"
        Me.ck_takeprofit.Size = New System.Drawing.Size(163, 18)
        Me.ck_takeprofit.TabIndex = 17
        Me.ck_takeprofit.Text = "Take Profit"
        Me.ck_takeprofit.UseVisualStyleBackColor = True
        '
        'ck_stoploss
        '
        Me.ck_stoploss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_stoploss.Location = New System.Drawing.Point(15, 22)
        Me.ck_stoploss.Name = "ck_stoploss"
        Me.ck_stoploss.Size = New System.Drawing.Size(163, 18)
        Me.ck_stoploss.TabIndex = 16
        Me.ck_stoploss.Text = "Stop Loss"
        Me.ck_stoploss.UseVisualStyleBackColor = True
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(33, 186)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(142, 13)
        Me.Label58.TabIndex = 66
        Me.Label58.Text = "delle ultime               giornate"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ch_metastock)
        Me.GroupBox2.Controls.Add(Me.l_filemetastock)
        Me.GroupBox2.Controls.Add(Me.l_ultimoval)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.EditDati)
        Me.GroupBox2.Controls.Add(Me.l_data2)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.l_data1)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(13, 145)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(356, 156)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Dati del Titolo"
        '
        'ch_metastock
        '
        Me.ch_metastock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_metastock.Location = New System.Drawing.Point(12, 94)
        Me.ch_metastock.Name = "ch_metastock"
        Me.ch_metastock.Size = New System.Drawing.Size(274, 18)
        Me.ch_metastock.TabIndex = 13
        Me.ch_metastock.Text = "Archivio Dati su File Metastock:"
        Me.ch_metastock.UseVisualStyleBackColor = True
        '
        'l_filemetastock
        '
        Me.l_filemetastock.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.l_filemetastock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.l_filemetastock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_filemetastock.Location = New System.Drawing.Point(12, 113)
        Me.l_filemetastock.Name = "l_filemetastock"
        Me.l_filemetastock.Size = New System.Drawing.Size(332, 20)
        Me.l_filemetastock.TabIndex = 34
        Me.l_filemetastock.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'l_ultimoval
        '
        Me.l_ultimoval.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.l_ultimoval.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.l_ultimoval.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_ultimoval.Location = New System.Drawing.Point(108, 67)
        Me.l_ultimoval.Name = "l_ultimoval"
        Me.l_ultimoval.Size = New System.Drawing.Size(88, 20)
        Me.l_ultimoval.TabIndex = 32
        Me.l_ultimoval.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(9, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 13)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Ultimo valore:"
        '
        'EditDati
        '
        Me.EditDati.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditDati.Image = My.Resources.Resources.EditTableHS
        Me.EditDati.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.EditDati.Location = New System.Drawing.Point(231, 40)
        Me.EditDati.Name = "EditDati"
        Me.EditDati.Size = New System.Drawing.Size(100, 25)
        Me.EditDati.TabIndex = 12
        Me.EditDati.Text = "Edit dei Dati"
        Me.EditDati.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EditDati.UseVisualStyleBackColor = True
        '
        'l_data2
        '
        Me.l_data2.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.l_data2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.l_data2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_data2.Location = New System.Drawing.Point(108, 43)
        Me.l_data2.Name = "l_data2"
        Me.l_data2.Size = New System.Drawing.Size(88, 20)
        Me.l_data2.TabIndex = 28
        Me.l_data2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(9, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 13)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Data ultimo valore:"
        '
        'l_data1
        '
        Me.l_data1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.l_data1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.l_data1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_data1.Location = New System.Drawing.Point(108, 20)
        Me.l_data1.Name = "l_data1"
        Me.l_data1.Size = New System.Drawing.Size(88, 20)
        Me.l_data1.TabIndex = 26
        Me.l_data1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(9, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(93, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Data primo valore:"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox1.Controls.Add(Me.combo2)
        Me.GroupBox1.Controls.Add(Me.combo1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.t_commento)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.t_nome)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(13, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(549, 129)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dati di Archiviazione"
        '
        'combo2
        '
        Me.combo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo2.FormattingEnabled = True
        Me.combo2.Location = New System.Drawing.Point(85, 72)
        Me.combo2.MaxDropDownItems = 24
        Me.combo2.MaxLength = 60
        Me.combo2.Name = "combo2"
        Me.combo2.Size = New System.Drawing.Size(364, 21)
        Me.combo2.TabIndex = 10
        '
        'combo1
        '
        Me.combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo1.FormattingEnabled = True
        Me.combo1.Location = New System.Drawing.Point(85, 46)
        Me.combo1.MaxLength = 20
        Me.combo1.Name = "combo1"
        Me.combo1.Size = New System.Drawing.Size(174, 21)
        Me.combo1.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Commento:"
        '
        't_commento
        '
        Me.t_commento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_commento.Location = New System.Drawing.Point(85, 99)
        Me.t_commento.MaxLength = 60
        Me.t_commento.Name = "t_commento"
        Me.t_commento.Size = New System.Drawing.Size(447, 20)
        Me.t_commento.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 76)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Paniere:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Tipo:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Descrizione:"
        '
        't_nome
        '
        Me.t_nome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_nome.Location = New System.Drawing.Point(85, 21)
        Me.t_nome.MaxLength = 60
        Me.t_nome.Name = "t_nome"
        Me.t_nome.Size = New System.Drawing.Size(447, 20)
        Me.t_nome.TabIndex = 8
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 26)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(574, 411)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Ticker"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox5.Controls.Add(Me.l_help1)
        Me.GroupBox5.Controls.Add(Me.PictureBox1)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.cercatickeryah)
        Me.GroupBox5.Controls.Add(Me.cercatickerms)
        Me.GroupBox5.Controls.Add(Me.t_ticker5)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.t_ticker6)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.t_ticker3)
        Me.GroupBox5.Controls.Add(Me.t_ticker2)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.t_ticker4)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.t_ticker1)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(13, 9)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(549, 387)
        Me.GroupBox5.TabIndex = 9
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Ticker per l'importazione dei Dati"
        '
        'l_help1
        '
        Me.l_help1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_help1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.l_help1.Location = New System.Drawing.Point(32, 322)
        Me.l_help1.Name = "l_help1"
        Me.l_help1.Size = New System.Drawing.Size(468, 47)
        Me.l_help1.TabIndex = 35
        Me.l_help1.Text = resources.GetString("l_help1.Text")
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Help
        Me.PictureBox1.Location = New System.Drawing.Point(16, 320)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 34
        Me.PictureBox1.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(400, 85)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(30, 13)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "<----"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(400, 31)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(30, 13)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "<----"
        '
        'cercatickeryah
        '
        Me.cercatickeryah.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cercatickeryah.ForeColor = System.Drawing.Color.Blue
        Me.cercatickeryah.Image = My.Resources.Resources.FindHS
        Me.cercatickeryah.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cercatickeryah.Location = New System.Drawing.Point(436, 79)
        Me.cercatickeryah.Name = "cercatickeryah"
        Me.cercatickeryah.Size = New System.Drawing.Size(96, 25)
        Me.cercatickeryah.TabIndex = 27
        Me.cercatickeryah.Text = "Cerca Ticker"
        Me.cercatickeryah.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cercatickeryah.UseVisualStyleBackColor = True
        '
        'cercatickerms
        '
        Me.cercatickerms.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cercatickerms.ForeColor = System.Drawing.Color.Blue
        Me.cercatickerms.Image = My.Resources.Resources.FindHS
        Me.cercatickerms.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cercatickerms.Location = New System.Drawing.Point(436, 25)
        Me.cercatickerms.Name = "cercatickerms"
        Me.cercatickerms.Size = New System.Drawing.Size(96, 25)
        Me.cercatickerms.TabIndex = 24
        Me.cercatickerms.Text = "Cerca Ticker"
        Me.cercatickerms.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cercatickerms.UseVisualStyleBackColor = True
        '
        't_ticker5
        '
        Me.t_ticker5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ticker5.Location = New System.Drawing.Point(280, 136)
        Me.t_ticker5.MaxLength = 30
        Me.t_ticker5.Name = "t_ticker5"
        Me.t_ticker5.Size = New System.Drawing.Size(103, 20)
        Me.t_ticker5.TabIndex = 29
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(9, 167)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(93, 13)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "Ticker 6   (Libero):"
        '
        't_ticker6
        '
        Me.t_ticker6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ticker6.Location = New System.Drawing.Point(280, 164)
        Me.t_ticker6.MaxLength = 30
        Me.t_ticker6.Name = "t_ticker6"
        Me.t_ticker6.Size = New System.Drawing.Size(103, 20)
        Me.t_ticker6.TabIndex = 30
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(9, 139)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(93, 13)
        Me.Label15.TabIndex = 19
        Me.Label15.Text = "Ticker 5   (Libero):"
        '
        't_ticker3
        '
        Me.t_ticker3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ticker3.Location = New System.Drawing.Point(280, 82)
        Me.t_ticker3.MaxLength = 30
        Me.t_ticker3.Name = "t_ticker3"
        Me.t_ticker3.Size = New System.Drawing.Size(103, 20)
        Me.t_ticker3.TabIndex = 26
        '
        't_ticker2
        '
        Me.t_ticker2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ticker2.Location = New System.Drawing.Point(280, 55)
        Me.t_ticker2.MaxLength = 30
        Me.t_ticker2.Name = "t_ticker2"
        Me.t_ticker2.Size = New System.Drawing.Size(103, 20)
        Me.t_ticker2.TabIndex = 25
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(9, 112)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(230, 13)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Ticker 4   (Dati dei Fondi Comuni fonte Cabras):"
        '
        't_ticker4
        '
        Me.t_ticker4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ticker4.Location = New System.Drawing.Point(280, 109)
        Me.t_ticker4.MaxLength = 30
        Me.t_ticker4.Name = "t_ticker4"
        Me.t_ticker4.Size = New System.Drawing.Size(103, 20)
        Me.t_ticker4.TabIndex = 28
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(9, 85)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(256, 13)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "Ticker 3 (Dati Storici e EOD da Yahoo / BorsaeDati):"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(9, 58)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(210, 13)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Ticker 2 (Aggiornamento RT da File Excel):"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(9, 31)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(227, 13)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "Ticker 1 (Dati Storici su File Metastock nativo):"
        '
        't_ticker1
        '
        Me.t_ticker1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ticker1.Location = New System.Drawing.Point(280, 28)
        Me.t_ticker1.MaxLength = 30
        Me.t_ticker1.Name = "t_ticker1"
        Me.t_ticker1.Size = New System.Drawing.Size(103, 20)
        Me.t_ticker1.TabIndex = 23
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 26)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(574, 411)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Parametri Tecnici"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox6.Controls.Add(Me.t_ggadx)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.t_ggmmadx)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.t_ggvs)
        Me.GroupBox6.Controls.Add(Me.Label28)
        Me.GroupBox6.Controls.Add(Me.t_ggmmvs)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.t_ggmmobv)
        Me.GroupBox6.Controls.Add(Me.Label31)
        Me.GroupBox6.Controls.Add(Me.t_ggsto)
        Me.GroupBox6.Controls.Add(Me.Label32)
        Me.GroupBox6.Controls.Add(Me.t_ggmmsto)
        Me.GroupBox6.Controls.Add(Me.Label33)
        Me.GroupBox6.Controls.Add(Me.t_ggpc)
        Me.GroupBox6.Controls.Add(Me.Label34)
        Me.GroupBox6.Controls.Add(Me.t_ggmmpc)
        Me.GroupBox6.Controls.Add(Me.Label35)
        Me.GroupBox6.Controls.Add(Me.Label36)
        Me.GroupBox6.Controls.Add(Me.t_ggmmmacd)
        Me.GroupBox6.Controls.Add(Me.Label37)
        Me.GroupBox6.Controls.Add(Me.t_ggroc)
        Me.GroupBox6.Controls.Add(Me.t_ggmmroc)
        Me.GroupBox6.Controls.Add(Me.Label38)
        Me.GroupBox6.Controls.Add(Me.t_ggrsi)
        Me.GroupBox6.Controls.Add(Me.Label39)
        Me.GroupBox6.Controls.Add(Me.t_ggmmrsi)
        Me.GroupBox6.Controls.Add(Me.Label40)
        Me.GroupBox6.Controls.Add(Me.combo3)
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Controls.Add(Me.t_ggvol)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Controls.Add(Me.t_ggmm3)
        Me.GroupBox6.Controls.Add(Me.t_ggmm2)
        Me.GroupBox6.Controls.Add(Me.t_ggbb)
        Me.GroupBox6.Controls.Add(Me.t_ggmm1)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.t_ndevstd)
        Me.GroupBox6.Controls.Add(Me.ck_mm3)
        Me.GroupBox6.Controls.Add(Me.ck_mm2)
        Me.GroupBox6.Controls.Add(Me.ck_mm1)
        Me.GroupBox6.Controls.Add(Me.combo4)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(13, 9)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(549, 396)
        Me.GroupBox6.TabIndex = 9
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Parametri Tecnici per il Grafico"
        '
        't_ggadx
        '
        Me.t_ggadx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggadx.Location = New System.Drawing.Point(255, 328)
        Me.t_ggadx.MaxLength = 60
        Me.t_ggadx.Name = "t_ggadx"
        Me.t_ggadx.Size = New System.Drawing.Size(71, 20)
        Me.t_ggadx.TabIndex = 53
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(354, 331)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(103, 13)
        Me.Label6.TabIndex = 124
        Me.Label6.Text = "Giorni Media Mobile:"
        '
        't_ggmmadx
        '
        Me.t_ggmmadx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmmadx.Location = New System.Drawing.Point(462, 328)
        Me.t_ggmmadx.MaxLength = 60
        Me.t_ggmmadx.Name = "t_ggmmadx"
        Me.t_ggmmadx.Size = New System.Drawing.Size(71, 20)
        Me.t_ggmmadx.TabIndex = 54
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(9, 331)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(236, 13)
        Me.Label22.TabIndex = 122
        Me.Label22.Text = "ADX                                                  Giorni Base:"
        '
        't_ggvs
        '
        Me.t_ggvs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggvs.Location = New System.Drawing.Point(255, 305)
        Me.t_ggvs.MaxLength = 60
        Me.t_ggvs.Name = "t_ggvs"
        Me.t_ggvs.Size = New System.Drawing.Size(71, 20)
        Me.t_ggvs.TabIndex = 51
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(354, 308)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(103, 13)
        Me.Label28.TabIndex = 120
        Me.Label28.Text = "Giorni Media Mobile:"
        '
        't_ggmmvs
        '
        Me.t_ggmmvs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmmvs.Location = New System.Drawing.Point(462, 305)
        Me.t_ggmmvs.MaxLength = 60
        Me.t_ggmmvs.Name = "t_ggmmvs"
        Me.t_ggmmvs.Size = New System.Drawing.Size(71, 20)
        Me.t_ggmmvs.TabIndex = 52
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(9, 308)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(235, 13)
        Me.Label29.TabIndex = 118
        Me.Label29.Text = "Volatilità Storica                                Giorni Base:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(354, 285)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(103, 13)
        Me.Label30.TabIndex = 116
        Me.Label30.Text = "Giorni Media Mobile:"
        '
        't_ggmmobv
        '
        Me.t_ggmmobv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmmobv.Location = New System.Drawing.Point(462, 282)
        Me.t_ggmmobv.MaxLength = 60
        Me.t_ggmmobv.Name = "t_ggmmobv"
        Me.t_ggmmobv.Size = New System.Drawing.Size(71, 20)
        Me.t_ggmmobv.TabIndex = 50
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(9, 285)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(29, 13)
        Me.Label31.TabIndex = 114
        Me.Label31.Text = "OBV"
        '
        't_ggsto
        '
        Me.t_ggsto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggsto.Location = New System.Drawing.Point(255, 259)
        Me.t_ggsto.MaxLength = 60
        Me.t_ggsto.Name = "t_ggsto"
        Me.t_ggsto.Size = New System.Drawing.Size(71, 20)
        Me.t_ggsto.TabIndex = 48
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(354, 262)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(103, 13)
        Me.Label32.TabIndex = 113
        Me.Label32.Text = "Giorni Media Mobile:"
        '
        't_ggmmsto
        '
        Me.t_ggmmsto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmmsto.Location = New System.Drawing.Point(462, 259)
        Me.t_ggmmsto.MaxLength = 60
        Me.t_ggmmsto.Name = "t_ggmmsto"
        Me.t_ggmmsto.Size = New System.Drawing.Size(71, 20)
        Me.t_ggmmsto.TabIndex = 49
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(9, 262)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(234, 13)
        Me.Label33.TabIndex = 111
        Me.Label33.Text = "Stocastico                                        Giorni Base:"
        '
        't_ggpc
        '
        Me.t_ggpc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggpc.Location = New System.Drawing.Point(255, 236)
        Me.t_ggpc.MaxLength = 60
        Me.t_ggpc.Name = "t_ggpc"
        Me.t_ggpc.Size = New System.Drawing.Size(71, 20)
        Me.t_ggpc.TabIndex = 46
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(354, 239)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(103, 13)
        Me.Label34.TabIndex = 109
        Me.Label34.Text = "Giorni Media Mobile:"
        '
        't_ggmmpc
        '
        Me.t_ggmmpc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmmpc.Location = New System.Drawing.Point(462, 236)
        Me.t_ggmmpc.MaxLength = 60
        Me.t_ggmmpc.Name = "t_ggmmpc"
        Me.t_ggmmpc.Size = New System.Drawing.Size(71, 20)
        Me.t_ggmmpc.TabIndex = 47
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(9, 239)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(235, 13)
        Me.Label35.TabIndex = 107
        Me.Label35.Text = "Pista Ciclica                                      Giorni Base:"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(354, 216)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(103, 13)
        Me.Label36.TabIndex = 105
        Me.Label36.Text = "Giorni Media Mobile:"
        '
        't_ggmmmacd
        '
        Me.t_ggmmmacd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmmmacd.Location = New System.Drawing.Point(462, 213)
        Me.t_ggmmmacd.MaxLength = 60
        Me.t_ggmmmacd.Name = "t_ggmmmacd"
        Me.t_ggmmmacd.Size = New System.Drawing.Size(71, 20)
        Me.t_ggmmmacd.TabIndex = 45
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(9, 216)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(38, 13)
        Me.Label37.TabIndex = 103
        Me.Label37.Text = "MACD"
        '
        't_ggroc
        '
        Me.t_ggroc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggroc.Location = New System.Drawing.Point(255, 190)
        Me.t_ggroc.MaxLength = 60
        Me.t_ggroc.Name = "t_ggroc"
        Me.t_ggroc.Size = New System.Drawing.Size(71, 20)
        Me.t_ggroc.TabIndex = 43
        '
        't_ggmmroc
        '
        Me.t_ggmmroc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmmroc.Location = New System.Drawing.Point(462, 190)
        Me.t_ggmmroc.MaxLength = 60
        Me.t_ggmmroc.Name = "t_ggmmroc"
        Me.t_ggmmroc.Size = New System.Drawing.Size(71, 20)
        Me.t_ggmmroc.TabIndex = 44
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(9, 193)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(234, 13)
        Me.Label38.TabIndex = 101
        Me.Label38.Text = "ROC                                                 Giorni Base:"
        '
        't_ggrsi
        '
        Me.t_ggrsi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggrsi.Location = New System.Drawing.Point(255, 167)
        Me.t_ggrsi.MaxLength = 60
        Me.t_ggrsi.Name = "t_ggrsi"
        Me.t_ggrsi.Size = New System.Drawing.Size(71, 20)
        Me.t_ggrsi.TabIndex = 41
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(354, 170)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(103, 13)
        Me.Label39.TabIndex = 99
        Me.Label39.Text = "Giorni Media Mobile:"
        '
        't_ggmmrsi
        '
        Me.t_ggmmrsi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmmrsi.Location = New System.Drawing.Point(462, 167)
        Me.t_ggmmrsi.MaxLength = 60
        Me.t_ggmmrsi.Name = "t_ggmmrsi"
        Me.t_ggmmrsi.Size = New System.Drawing.Size(71, 20)
        Me.t_ggmmrsi.TabIndex = 42
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(9, 170)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(235, 13)
        Me.Label40.TabIndex = 97
        Me.Label40.Text = "RSI                                                   Giorni Base:"
        '
        'combo3
        '
        Me.combo3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo3.FormattingEnabled = True
        Me.combo3.Location = New System.Drawing.Point(141, 365)
        Me.combo3.MaxDropDownItems = 24
        Me.combo3.MaxLength = 20
        Me.combo3.Name = "combo3"
        Me.combo3.Size = New System.Drawing.Size(319, 21)
        Me.combo3.TabIndex = 55
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(9, 368)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(99, 13)
        Me.Label25.TabIndex = 41
        Me.Label25.Text = "Indicatore Preferito:"
        '
        't_ggvol
        '
        Me.t_ggvol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggvol.Location = New System.Drawing.Point(255, 144)
        Me.t_ggvol.MaxLength = 60
        Me.t_ggvol.Name = "t_ggvol"
        Me.t_ggvol.Size = New System.Drawing.Size(71, 20)
        Me.t_ggvol.TabIndex = 40
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(9, 147)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(237, 13)
        Me.Label21.TabIndex = 40
        Me.Label21.Text = "Volume                        Giorni Base Media Mobile:"
        '
        't_ggmm3
        '
        Me.t_ggmm3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmm3.Location = New System.Drawing.Point(255, 98)
        Me.t_ggmm3.MaxLength = 60
        Me.t_ggmm3.Name = "t_ggmm3"
        Me.t_ggmm3.Size = New System.Drawing.Size(71, 20)
        Me.t_ggmm3.TabIndex = 37
        '
        't_ggmm2
        '
        Me.t_ggmm2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmm2.Location = New System.Drawing.Point(255, 75)
        Me.t_ggmm2.MaxLength = 60
        Me.t_ggmm2.Name = "t_ggmm2"
        Me.t_ggmm2.Size = New System.Drawing.Size(71, 20)
        Me.t_ggmm2.TabIndex = 35
        '
        't_ggbb
        '
        Me.t_ggbb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggbb.Location = New System.Drawing.Point(255, 121)
        Me.t_ggbb.MaxLength = 60
        Me.t_ggbb.Name = "t_ggbb"
        Me.t_ggbb.Size = New System.Drawing.Size(71, 20)
        Me.t_ggbb.TabIndex = 38
        '
        't_ggmm1
        '
        Me.t_ggmm1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ggmm1.Location = New System.Drawing.Point(255, 52)
        Me.t_ggmm1.MaxLength = 60
        Me.t_ggmm1.Name = "t_ggmm1"
        Me.t_ggmm1.Size = New System.Drawing.Size(71, 20)
        Me.t_ggmm1.TabIndex = 33
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(354, 124)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(106, 13)
        Me.Label19.TabIndex = 38
        Me.Label19.Text = "Num. Deviazioni Std:"
        '
        't_ndevstd
        '
        Me.t_ndevstd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ndevstd.Location = New System.Drawing.Point(462, 121)
        Me.t_ndevstd.MaxLength = 60
        Me.t_ndevstd.Name = "t_ndevstd"
        Me.t_ndevstd.Size = New System.Drawing.Size(71, 20)
        Me.t_ndevstd.TabIndex = 39
        '
        'ck_mm3
        '
        Me.ck_mm3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_mm3.Location = New System.Drawing.Point(12, 99)
        Me.ck_mm3.Name = "ck_mm3"
        Me.ck_mm3.Size = New System.Drawing.Size(239, 18)
        Me.ck_mm3.TabIndex = 36
        Me.ck_mm3.Text = "Attiva la Media Mobile 3              Giorni Base:"
        Me.ck_mm3.UseVisualStyleBackColor = True
        '
        'ck_mm2
        '
        Me.ck_mm2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_mm2.Location = New System.Drawing.Point(12, 76)
        Me.ck_mm2.Name = "ck_mm2"
        Me.ck_mm2.Size = New System.Drawing.Size(239, 18)
        Me.ck_mm2.TabIndex = 34
        Me.ck_mm2.Text = "Attiva la Media Mobile 2              Giorni Base:"
        Me.ck_mm2.UseVisualStyleBackColor = True
        '
        'ck_mm1
        '
        Me.ck_mm1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_mm1.Location = New System.Drawing.Point(12, 53)
        Me.ck_mm1.Name = "ck_mm1"
        Me.ck_mm1.Size = New System.Drawing.Size(239, 18)
        Me.ck_mm1.TabIndex = 32
        Me.ck_mm1.Text = "Attiva la Media Mobile 1              Giorni Base:"
        Me.ck_mm1.UseVisualStyleBackColor = True
        '
        'combo4
        '
        Me.combo4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo4.FormattingEnabled = True
        Me.combo4.Location = New System.Drawing.Point(141, 21)
        Me.combo4.MaxDropDownItems = 24
        Me.combo4.MaxLength = 30
        Me.combo4.Name = "combo4"
        Me.combo4.Size = New System.Drawing.Size(319, 21)
        Me.combo4.Sorted = True
        Me.combo4.TabIndex = 31
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(9, 124)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(236, 13)
        Me.Label18.TabIndex = 15
        Me.Label18.Text = "Bollinger Bands                                 Giorni Base:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(9, 24)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(126, 13)
        Me.Label20.TabIndex = 11
        Me.Label20.Text = "Modello Grafico Preferito:"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox11)
        Me.TabPage4.Controls.Add(Me.GroupBox7)
        Me.TabPage4.Location = New System.Drawing.Point(4, 26)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(574, 411)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Trading Systems"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox11.Controls.Add(Me.Label53)
        Me.GroupBox11.Controls.Add(Me.PictureBox4)
        Me.GroupBox11.Controls.Add(Me.t_sogliaadx)
        Me.GroupBox11.Controls.Add(Me.Label50)
        Me.GroupBox11.Controls.Add(Me.t_sogliapc)
        Me.GroupBox11.Controls.Add(Me.Label51)
        Me.GroupBox11.Controls.Add(Me.t_sogliavol)
        Me.GroupBox11.Controls.Add(Me.Label48)
        Me.GroupBox11.Controls.Add(Me.t_sogliamacd)
        Me.GroupBox11.Controls.Add(Me.Label49)
        Me.GroupBox11.Controls.Add(Me.t_sogliaobv)
        Me.GroupBox11.Controls.Add(Me.Label46)
        Me.GroupBox11.Controls.Add(Me.t_sogliaroc)
        Me.GroupBox11.Controls.Add(Me.Label47)
        Me.GroupBox11.Controls.Add(Me.Label45)
        Me.GroupBox11.Controls.Add(Me.t_sogliasto)
        Me.GroupBox11.Controls.Add(Me.Label41)
        Me.GroupBox11.Controls.Add(Me.t_sogliarsi)
        Me.GroupBox11.Controls.Add(Me.Label43)
        Me.GroupBox11.Controls.Add(Me.ch_AttivaTSSEC)
        Me.GroupBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.Location = New System.Drawing.Point(13, 277)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(549, 128)
        Me.GroupBox11.TabIndex = 11
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Trading System Secondario"
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label53.Location = New System.Drawing.Point(197, 26)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(352, 14)
        Me.Label53.TabIndex = 137
        Me.Label53.Text = "NOTA:  Trading System basato sull'incrocio dell'Indicatore con la sua Media Mobile" & _
            "."
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.Help
        Me.PictureBox4.Location = New System.Drawing.Point(181, 24)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 136
        Me.PictureBox4.TabStop = False
        '
        't_sogliaadx
        '
        Me.t_sogliaadx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_sogliaadx.Location = New System.Drawing.Point(488, 97)
        Me.t_sogliaadx.MaxLength = 60
        Me.t_sogliaadx.Name = "t_sogliaadx"
        Me.t_sogliaadx.Size = New System.Drawing.Size(47, 20)
        Me.t_sogliaadx.TabIndex = 69
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(452, 100)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(32, 13)
        Me.Label50.TabIndex = 135
        Me.Label50.Text = "ADX:"
        '
        't_sogliapc
        '
        Me.t_sogliapc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_sogliapc.Location = New System.Drawing.Point(488, 74)
        Me.t_sogliapc.MaxLength = 60
        Me.t_sogliapc.Name = "t_sogliapc"
        Me.t_sogliapc.Size = New System.Drawing.Size(47, 20)
        Me.t_sogliapc.TabIndex = 65
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(452, 77)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(24, 13)
        Me.Label51.TabIndex = 133
        Me.Label51.Text = "PC:"
        '
        't_sogliavol
        '
        Me.t_sogliavol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_sogliavol.Location = New System.Drawing.Point(356, 97)
        Me.t_sogliavol.MaxLength = 60
        Me.t_sogliavol.Name = "t_sogliavol"
        Me.t_sogliavol.Size = New System.Drawing.Size(47, 20)
        Me.t_sogliavol.TabIndex = 68
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(303, 100)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(49, 13)
        Me.Label48.TabIndex = 131
        Me.Label48.Text = "Volatilità:"
        '
        't_sogliamacd
        '
        Me.t_sogliamacd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_sogliamacd.Location = New System.Drawing.Point(356, 74)
        Me.t_sogliamacd.MaxLength = 60
        Me.t_sogliamacd.Name = "t_sogliamacd"
        Me.t_sogliamacd.Size = New System.Drawing.Size(47, 20)
        Me.t_sogliamacd.TabIndex = 64
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(303, 77)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(41, 13)
        Me.Label49.TabIndex = 129
        Me.Label49.Text = "MACD:"
        '
        't_sogliaobv
        '
        Me.t_sogliaobv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_sogliaobv.Location = New System.Drawing.Point(207, 97)
        Me.t_sogliaobv.MaxLength = 60
        Me.t_sogliaobv.Name = "t_sogliaobv"
        Me.t_sogliaobv.Size = New System.Drawing.Size(47, 20)
        Me.t_sogliaobv.TabIndex = 67
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(169, 100)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(30, 13)
        Me.Label46.TabIndex = 127
        Me.Label46.Text = "Obv:"
        '
        't_sogliaroc
        '
        Me.t_sogliaroc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_sogliaroc.Location = New System.Drawing.Point(207, 74)
        Me.t_sogliaroc.MaxLength = 60
        Me.t_sogliaroc.Name = "t_sogliaroc"
        Me.t_sogliaroc.Size = New System.Drawing.Size(47, 20)
        Me.t_sogliaroc.TabIndex = 63
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(169, 77)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(33, 13)
        Me.Label47.TabIndex = 125
        Me.Label47.Text = "ROC:"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(9, 53)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(132, 13)
        Me.Label45.TabIndex = 123
        Me.Label45.Text = "Soglia % rispetto Min/Max:"
        '
        't_sogliasto
        '
        Me.t_sogliasto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_sogliasto.Location = New System.Drawing.Point(73, 97)
        Me.t_sogliasto.MaxLength = 60
        Me.t_sogliasto.Name = "t_sogliasto"
        Me.t_sogliasto.Size = New System.Drawing.Size(47, 20)
        Me.t_sogliasto.TabIndex = 66
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(9, 100)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(60, 13)
        Me.Label41.TabIndex = 122
        Me.Label41.Text = "Stocastico:"
        '
        't_sogliarsi
        '
        Me.t_sogliarsi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_sogliarsi.Location = New System.Drawing.Point(73, 74)
        Me.t_sogliarsi.MaxLength = 60
        Me.t_sogliarsi.Name = "t_sogliarsi"
        Me.t_sogliarsi.Size = New System.Drawing.Size(47, 20)
        Me.t_sogliarsi.TabIndex = 62
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(9, 77)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(28, 13)
        Me.Label43.TabIndex = 118
        Me.Label43.Text = "RSI:"
        '
        'ch_AttivaTSSEC
        '
        Me.ch_AttivaTSSEC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_AttivaTSSEC.Location = New System.Drawing.Point(12, 23)
        Me.ch_AttivaTSSEC.Name = "ch_AttivaTSSEC"
        Me.ch_AttivaTSSEC.Size = New System.Drawing.Size(148, 18)
        Me.ch_AttivaTSSEC.TabIndex = 61
        Me.ch_AttivaTSSEC.Text = "Attiva il Trading System"
        Me.ch_AttivaTSSEC.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox7.Controls.Add(Me.GroupBox12)
        Me.GroupBox7.Controls.Add(Me.Label52)
        Me.GroupBox7.Controls.Add(Me.PictureBox3)
        Me.GroupBox7.Controls.Add(Me.t_tsprggmm2)
        Me.GroupBox7.Controls.Add(Me.Label42)
        Me.GroupBox7.Controls.Add(Me.t_tsprggmm1)
        Me.GroupBox7.Controls.Add(Me.Label44)
        Me.GroupBox7.Controls.Add(Me.ch_AttivaTSPR)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(13, 9)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(549, 246)
        Me.GroupBox7.TabIndex = 10
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Trading System Primario"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.l_dtalelab)
        Me.GroupBox12.Controls.Add(Me.Label57)
        Me.GroupBox12.Controls.Add(Me.Label55)
        Me.GroupBox12.Controls.Add(Me.PictureBox6)
        Me.GroupBox12.Controls.Add(Me.Label54)
        Me.GroupBox12.Controls.Add(Me.PictureBox5)
        Me.GroupBox12.Controls.Add(Me.ElaboraGenetico)
        Me.GroupBox12.Controls.Add(Me.ConsultaGenetico)
        Me.GroupBox12.Location = New System.Drawing.Point(12, 107)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(523, 130)
        Me.GroupBox12.TabIndex = 127
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Ottimizzazione dei Parametri mediante Algoritmo Genetico:"
        '
        'l_dtalelab
        '
        Me.l_dtalelab.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.l_dtalelab.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.l_dtalelab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_dtalelab.Location = New System.Drawing.Point(159, 21)
        Me.l_dtalelab.Name = "l_dtalelab"
        Me.l_dtalelab.Size = New System.Drawing.Size(88, 20)
        Me.l_dtalelab.TabIndex = 134
        Me.l_dtalelab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(25, 24)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(127, 13)
        Me.Label57.TabIndex = 133
        Me.Label57.Text = "Data ultima Elaborazione:"
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label55.Location = New System.Drawing.Point(250, 95)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(277, 14)
        Me.Label55.TabIndex = 132
        Me.Label55.Text = "NOTA:  Lista dei Migliori Parametri elaborati precedentemente."
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = My.Resources.Resources.Help
        Me.PictureBox6.Location = New System.Drawing.Point(234, 93)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox6.TabIndex = 131
        Me.PictureBox6.TabStop = False
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label54.Location = New System.Drawing.Point(250, 60)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(277, 14)
        Me.Label54.TabIndex = 130
        Me.Label54.Text = "NOTA:  Finestra per Calcolare i Parametri Migliori con l'AG."
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.Help
        Me.PictureBox5.Location = New System.Drawing.Point(234, 58)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 129
        Me.PictureBox5.TabStop = False
        '
        'ElaboraGenetico
        '
        Me.ElaboraGenetico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ElaboraGenetico.Image = My.Resources.Resources.RepeatHS
        Me.ElaboraGenetico.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ElaboraGenetico.Location = New System.Drawing.Point(27, 53)
        Me.ElaboraGenetico.Name = "ElaboraGenetico"
        Me.ElaboraGenetico.Size = New System.Drawing.Size(183, 25)
        Me.ElaboraGenetico.TabIndex = 59
        Me.ElaboraGenetico.Text = "Elabora con Algoritmo Genetico"
        Me.ElaboraGenetico.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ElaboraGenetico.UseVisualStyleBackColor = True
        '
        'ConsultaGenetico
        '
        Me.ConsultaGenetico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConsultaGenetico.Image = My.Resources.Resources.TableHS
        Me.ConsultaGenetico.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ConsultaGenetico.Location = New System.Drawing.Point(27, 88)
        Me.ConsultaGenetico.Name = "ConsultaGenetico"
        Me.ConsultaGenetico.Size = New System.Drawing.Size(183, 25)
        Me.ConsultaGenetico.TabIndex = 60
        Me.ConsultaGenetico.Text = "Consulta i Dati già Elaborati"
        Me.ConsultaGenetico.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ConsultaGenetico.UseVisualStyleBackColor = True
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label52.Location = New System.Drawing.Point(197, 26)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(277, 14)
        Me.Label52.TabIndex = 124
        Me.Label52.Text = "NOTA:  Trading System basato sull'incrocio di due Medie Mobili."
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.Help
        Me.PictureBox3.Location = New System.Drawing.Point(181, 24)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 123
        Me.PictureBox3.TabStop = False
        '
        't_tsprggmm2
        '
        Me.t_tsprggmm2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_tsprggmm2.Location = New System.Drawing.Point(155, 73)
        Me.t_tsprggmm2.MaxLength = 60
        Me.t_tsprggmm2.Name = "t_tsprggmm2"
        Me.t_tsprggmm2.Size = New System.Drawing.Size(53, 20)
        Me.t_tsprggmm2.TabIndex = 58
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(9, 76)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(139, 13)
        Me.Label42.TabIndex = 122
        Me.Label42.Text = "Giorni Base Media Mobile 2:"
        '
        't_tsprggmm1
        '
        Me.t_tsprggmm1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_tsprggmm1.Location = New System.Drawing.Point(155, 50)
        Me.t_tsprggmm1.MaxLength = 60
        Me.t_tsprggmm1.Name = "t_tsprggmm1"
        Me.t_tsprggmm1.Size = New System.Drawing.Size(53, 20)
        Me.t_tsprggmm1.TabIndex = 57
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(9, 53)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(139, 13)
        Me.Label44.TabIndex = 118
        Me.Label44.Text = "Giorni Base Media Mobile 1:"
        '
        'ch_AttivaTSPR
        '
        Me.ch_AttivaTSPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_AttivaTSPR.Location = New System.Drawing.Point(12, 23)
        Me.ch_AttivaTSPR.Name = "ch_AttivaTSPR"
        Me.ch_AttivaTSPR.Size = New System.Drawing.Size(148, 18)
        Me.ch_AttivaTSPR.TabIndex = 56
        Me.ch_AttivaTSPR.Text = "Attiva il Trading System"
        Me.ch_AttivaTSPR.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox10)
        Me.TabPage5.Controls.Add(Me.GroupBox9)
        Me.TabPage5.Location = New System.Drawing.Point(4, 26)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(574, 411)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Annotazioni per il Trading"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox10.Controls.Add(Me.c_note2)
        Me.GroupBox10.Controls.Add(Me.Label23)
        Me.GroupBox10.Controls.Add(Me.Label24)
        Me.GroupBox10.Controls.Add(Me.t_note2)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(13, 209)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(549, 186)
        Me.GroupBox10.TabIndex = 10
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Analisi di Lungo Periodo"
        '
        'c_note2
        '
        Me.c_note2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_note2.FormattingEnabled = True
        Me.c_note2.Location = New System.Drawing.Point(85, 28)
        Me.c_note2.MaxDropDownItems = 24
        Me.c_note2.MaxLength = 30
        Me.c_note2.Name = "c_note2"
        Me.c_note2.Size = New System.Drawing.Size(250, 21)
        Me.c_note2.TabIndex = 72
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(9, 58)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(33, 13)
        Me.Label23.TabIndex = 11
        Me.Label23.Text = "Note:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(9, 31)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(61, 13)
        Me.Label24.TabIndex = 9
        Me.Label24.Text = "Operatività:"
        '
        't_note2
        '
        Me.t_note2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_note2.Location = New System.Drawing.Point(85, 55)
        Me.t_note2.MaxLength = 60
        Me.t_note2.Multiline = True
        Me.t_note2.Name = "t_note2"
        Me.t_note2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.t_note2.Size = New System.Drawing.Size(448, 123)
        Me.t_note2.TabIndex = 73
        '
        'GroupBox9
        '
        Me.GroupBox9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox9.Controls.Add(Me.c_note1)
        Me.GroupBox9.Controls.Add(Me.Label26)
        Me.GroupBox9.Controls.Add(Me.Label27)
        Me.GroupBox9.Controls.Add(Me.t_note1)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(13, 9)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(549, 186)
        Me.GroupBox9.TabIndex = 9
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Analisi di Breve Periodo"
        '
        'c_note1
        '
        Me.c_note1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_note1.FormattingEnabled = True
        Me.c_note1.Location = New System.Drawing.Point(85, 28)
        Me.c_note1.MaxDropDownItems = 24
        Me.c_note1.MaxLength = 30
        Me.c_note1.Name = "c_note1"
        Me.c_note1.Size = New System.Drawing.Size(250, 21)
        Me.c_note1.TabIndex = 70
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(9, 58)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(33, 13)
        Me.Label26.TabIndex = 11
        Me.Label26.Text = "Note:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(9, 31)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(61, 13)
        Me.Label27.TabIndex = 9
        Me.Label27.Text = "Operatività:"
        '
        't_note1
        '
        Me.t_note1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_note1.Location = New System.Drawing.Point(85, 55)
        Me.t_note1.MaxLength = 60
        Me.t_note1.Multiline = True
        Me.t_note1.Name = "t_note1"
        Me.t_note1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.t_note1.Size = New System.Drawing.Size(448, 123)
        Me.t_note1.TabIndex = 71
        '
        'l_prop
        '
        Me.l_prop.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.l_prop.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_prop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.l_prop.Image = My.Resources.Resources.sfumatura
        Me.l_prop.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.l_prop.Location = New System.Drawing.Point(-20, -23)
        Me.l_prop.Margin = New System.Windows.Forms.Padding(20, 10, 20, 0)
        Me.l_prop.Name = "l_prop"
        Me.l_prop.Size = New System.Drawing.Size(633, 73)
        Me.l_prop.TabIndex = 2
        Me.l_prop.Text = "Selezionare un Titolo"
        Me.l_prop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(5, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Elenco dei Titoli:"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.CausesValidation = False
        Me.DataGridView1.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(4, 27)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(290, 294)
        Me.DataGridView1.StandardTab = True
        Me.DataGridView1.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.proprieta)
        Me.GroupBox3.Controls.Add(Me.eliminazioniavanzate)
        Me.GroupBox3.Controls.Add(Me.griglia)
        Me.GroupBox3.Controls.Add(Me.elimina)
        Me.GroupBox3.Controls.Add(Me.nuovo)
        Me.GroupBox3.Location = New System.Drawing.Point(4, 335)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(290, 120)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Operazioni sui Titoli"
        '
        'proprieta
        '
        Me.proprieta.Image = My.Resources.Resources.PropertiesHS1
        Me.proprieta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.proprieta.Location = New System.Drawing.Point(8, 81)
        Me.proprieta.Name = "proprieta"
        Me.proprieta.Size = New System.Drawing.Size(274, 25)
        Me.proprieta.TabIndex = 6
        Me.proprieta.Text = "&Modifica le Proprietà di tutti i Titoli"
        Me.proprieta.UseVisualStyleBackColor = True
        '
        'eliminazioniavanzate
        '
        Me.eliminazioniavanzate.Image = My.Resources.Resources.Cancella
        Me.eliminazioniavanzate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.eliminazioniavanzate.Location = New System.Drawing.Point(150, 50)
        Me.eliminazioniavanzate.Name = "eliminazioniavanzate"
        Me.eliminazioniavanzate.Size = New System.Drawing.Size(132, 25)
        Me.eliminazioniavanzate.TabIndex = 5
        Me.eliminazioniavanzate.Text = "Eliminazioni &Avanzate"
        Me.eliminazioniavanzate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.eliminazioniavanzate.UseVisualStyleBackColor = True
        '
        'griglia
        '
        Me.griglia.Image = My.Resources.Resources.ShowGridlinesHS
        Me.griglia.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.griglia.Location = New System.Drawing.Point(8, 50)
        Me.griglia.Name = "griglia"
        Me.griglia.Size = New System.Drawing.Size(132, 25)
        Me.griglia.TabIndex = 3
        Me.griglia.Text = "&Griglia Edit dei Titoli"
        Me.griglia.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.griglia.UseVisualStyleBackColor = True
        '
        'elimina
        '
        Me.elimina.Enabled = False
        Me.elimina.Image = My.Resources.Resources.Cancella
        Me.elimina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.elimina.Location = New System.Drawing.Point(150, 19)
        Me.elimina.Name = "elimina"
        Me.elimina.Size = New System.Drawing.Size(132, 25)
        Me.elimina.TabIndex = 4
        Me.elimina.Text = "&Elimina Titolo Corrente"
        Me.elimina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.elimina.UseVisualStyleBackColor = True
        '
        'nuovo
        '
        Me.nuovo.Image = My.Resources.Resources.NewDocumentHS
        Me.nuovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.nuovo.Location = New System.Drawing.Point(8, 19)
        Me.nuovo.Name = "nuovo"
        Me.nuovo.Size = New System.Drawing.Size(132, 25)
        Me.nuovo.TabIndex = 2
        Me.nuovo.Text = "Crea un &Nuovo Titolo"
        Me.nuovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.nuovo.UseVisualStyleBackColor = True
        '
        'cercatit
        '
        Me.cercatit.Location = New System.Drawing.Point(189, 4)
        Me.cercatit.Name = "cercatit"
        Me.cercatit.Size = New System.Drawing.Size(87, 20)
        Me.cercatit.TabIndex = 1
        Me.cercatit.Text = "Cerca Titolo"
        Me.cercatit.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.FindHS
        Me.PictureBox2.Location = New System.Drawing.Point(167, 6)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 52
        Me.PictureBox2.TabStop = False
        '
        'ButtonChiudi
        '
        Me.ButtonChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonChiudi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonChiudi.Image = My.Resources.Resources.chiudi
        Me.ButtonChiudi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonChiudi.Location = New System.Drawing.Point(106, 467)
        Me.ButtonChiudi.Name = "ButtonChiudi"
        Me.ButtonChiudi.Size = New System.Drawing.Size(86, 25)
        Me.ButtonChiudi.TabIndex = 7
        Me.ButtonChiudi.Text = "&Chiudi"
        Me.ButtonChiudi.UseVisualStyleBackColor = True
        '
        'f_titoli
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(898, 500)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.cercatit)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ButtonChiudi)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_titoli"
        Me.Text = "Archivio di tutti i Titoli ..."
        Me.TransparencyKey = System.Drawing.Color.Fuchsia
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
