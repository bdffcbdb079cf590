<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_videocorso
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_videocorso))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.p04Conclusione = New System.Windows.Forms.Panel
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.filmato16 = New System.Windows.Forms.Button
        Me.filmato15 = New System.Windows.Forms.Button
        Me.filmato14 = New System.Windows.Forms.Button
        Me.filmato13 = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.p03Campiascii = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.filmato12 = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.filmato11 = New System.Windows.Forms.Button
        Me.filmato10 = New System.Windows.Forms.Button
        Me.filmato09 = New System.Windows.Forms.Button
        Me.filmato08 = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.p02Selezione = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.filmato07 = New System.Windows.Forms.Button
        Me.filmato06 = New System.Windows.Forms.Button
        Me.filmato05 = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.p01Benvenuto = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.filmato04 = New System.Windows.Forms.Button
        Me.filmato03 = New System.Windows.Forms.Button
        Me.filmato02 = New System.Windows.Forms.Button
        Me.filmato01 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.ch_aggdescr = New System.Windows.Forms.CheckBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.l_prop = New System.Windows.Forms.Label
        Me.ButtonChiudi = New System.Windows.Forms.Button
        Me.avanti = New System.Windows.Forms.Button
        Me.Indietro = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Panel1.SuspendLayout()
        Me.p04Conclusione.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.p03Campiascii.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.p02Selezione.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.p01Benvenuto.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.l_prop)
        Me.Panel1.Controls.Add(Me.p04Conclusione)
        Me.Panel1.Controls.Add(Me.p03Campiascii)
        Me.Panel1.Controls.Add(Me.p02Selezione)
        Me.Panel1.Controls.Add(Me.p01Benvenuto)
        Me.Panel1.Location = New System.Drawing.Point(4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(633, 459)
        Me.Panel1.TabIndex = 4
        '
        'p04Conclusione
        '
        Me.p04Conclusione.Controls.Add(Me.GroupBox4)
        Me.p04Conclusione.Controls.Add(Me.CheckBox4)
        Me.p04Conclusione.Location = New System.Drawing.Point(1000, 50)
        Me.p04Conclusione.Name = "p04Conclusione"
        Me.p04Conclusione.Size = New System.Drawing.Size(625, 404)
        Me.p04Conclusione.TabIndex = 8
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.filmato16)
        Me.GroupBox4.Controls.Add(Me.filmato15)
        Me.GroupBox4.Controls.Add(Me.filmato14)
        Me.GroupBox4.Controls.Add(Me.filmato13)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(19, 15)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(590, 373)
        Me.GroupBox4.TabIndex = 70
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Comandi avanzati:"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(21, 256)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(487, 41)
        Me.Label14.TabIndex = 75
        Me.Label14.Text = "Utilizzo dei Trading Systems nel programma Momentum X, dal TS Secondario a quell" & _
            "o Principale con l'ottimizzazione dei parametri mediante Algoritmo Genetico."
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(21, 192)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(487, 41)
        Me.Label15.TabIndex = 74
        Me.Label15.Text = "Comandi di Utilità e Gestione delle Aree di Lavoro per il salvataggio di tutte le" & _
            " finestre aperte nel desktop di Momentum."
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(21, 113)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(487, 57)
        Me.Label16.TabIndex = 73
        Me.Label16.Text = "Gestione di tutti gli Allarmi: Stop Loss, Take Profit, Allarmi sulla Perforazione" & _
            " al rialzo o al ribasso delle trendline, segnali del Trading System e relative gr" & _
            "iglie di archiviazione e modifica."
        '
        'filmato16
        '
        Me.filmato16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato16.Image = Global.Momentum_X.My.Resources.Resources.PlayHS
        Me.filmato16.Location = New System.Drawing.Point(533, 262)
        Me.filmato16.Name = "filmato16"
        Me.filmato16.Size = New System.Drawing.Size(24, 24)
        Me.filmato16.TabIndex = 72
        Me.filmato16.UseVisualStyleBackColor = True
        '
        'filmato15
        '
        Me.filmato15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato15.Image = Global.Momentum_X.My.Resources.Resources.PlayHS
        Me.filmato15.Location = New System.Drawing.Point(533, 199)
        Me.filmato15.Name = "filmato15"
        Me.filmato15.Size = New System.Drawing.Size(24, 24)
        Me.filmato15.TabIndex = 71
        Me.filmato15.UseVisualStyleBackColor = True
        '
        'filmato14
        '
        Me.filmato14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato14.Image = Global.Momentum_X.My.Resources.Resources.PlayHS
        Me.filmato14.Location = New System.Drawing.Point(533, 126)
        Me.filmato14.Name = "filmato14"
        Me.filmato14.Size = New System.Drawing.Size(24, 24)
        Me.filmato14.TabIndex = 70
        Me.filmato14.UseVisualStyleBackColor = True
        '
        'filmato13
        '
        Me.filmato13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato13.Image = Global.Momentum_X.My.Resources.Resources.PlayHS
        Me.filmato13.Location = New System.Drawing.Point(533, 46)
        Me.filmato13.Name = "filmato13"
        Me.filmato13.Size = New System.Drawing.Size(24, 24)
        Me.filmato13.TabIndex = 69
        Me.filmato13.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(21, 33)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(487, 61)
        Me.Label17.TabIndex = 68
        Me.Label17.Text = resources.GetString("Label17.Text")
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(40, 470)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(487, 17)
        Me.CheckBox4.TabIndex = 63
        Me.CheckBox4.Text = "Aggiorna le Descrizioni dei Titoli nell'Archivio di Momentum ad ogni importazione" & _
            " da File Metastock"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'p03Campiascii
        '
        Me.p03Campiascii.Controls.Add(Me.GroupBox3)
        Me.p03Campiascii.Controls.Add(Me.CheckBox2)
        Me.p03Campiascii.Location = New System.Drawing.Point(1000, 50)
        Me.p03Campiascii.Name = "p03Campiascii"
        Me.p03Campiascii.Size = New System.Drawing.Size(625, 404)
        Me.p03Campiascii.TabIndex = 7
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.filmato12)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.filmato11)
        Me.GroupBox3.Controls.Add(Me.filmato10)
        Me.GroupBox3.Controls.Add(Me.filmato09)
        Me.GroupBox3.Controls.Add(Me.filmato08)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(19, 15)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(590, 373)
        Me.GroupBox3.TabIndex = 70
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Comandi per la gestione di Studi Grafici e Operatività:"
        '
        'filmato12
        '
        Me.filmato12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato12.Image = Global.Momentum_X.My.Resources.Resources.PlayHS
        Me.filmato12.Location = New System.Drawing.Point(533, 304)
        Me.filmato12.Name = "filmato12"
        Me.filmato12.Size = New System.Drawing.Size(24, 24)
        Me.filmato12.TabIndex = 77
        Me.filmato12.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(21, 39)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(487, 37)
        Me.Label18.TabIndex = 76
        Me.Label18.Text = "Il Grafico Avanzato - Parte 1                                                                                                          i comandi di base per realizzare Studi Grafici molto dettagliati."
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(21, 298)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(487, 37)
        Me.Label4.TabIndex = 75
        Me.Label4.Text = "La Gestione dei Portafogli: finestra per la creazione, ricerca e modifica, impost" & _
            "azione dei parametri e gestione delle Operazioni Buy/Sell dei Portafogli."
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(21, 235)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(487, 37)
        Me.Label10.TabIndex = 74
        Me.Label10.Text = "La Gestione dei Tititoli: finestra per la creazione, ricerca e modifica, impostaz" & _
            "ione dei parametri e personalizzazione dei Titoli."
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(21, 173)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(487, 37)
        Me.Label12.TabIndex = 73
        Me.Label12.Text = "Il Grafico Lineare Multiplo, che consente di graficare e confrontare analiticamen" & _
            "te sino a 12 Titoli contemporaneamente."
        '
        'filmato11
        '
        Me.filmato11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato11.Image = Global.Momentum_X.My.Resources.Resources.PlayHS
        Me.filmato11.Location = New System.Drawing.Point(533, 242)
        Me.filmato11.Name = "filmato11"
        Me.filmato11.Size = New System.Drawing.Size(24, 24)
        Me.filmato11.TabIndex = 72
        Me.filmato11.UseVisualStyleBackColor = True
        '
        'filmato10
        '
        Me.filmato10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato10.Image = Global.Momentum_X.My.Resources.Resources.PlayHS
        Me.filmato10.Location = New System.Drawing.Point(533, 179)
        Me.filmato10.Name = "filmato10"
        Me.filmato10.Size = New System.Drawing.Size(24, 24)
        Me.filmato10.TabIndex = 71
        Me.filmato10.UseVisualStyleBackColor = True
        '
        'filmato09
        '
        Me.filmato09.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato09.Image = Global.Momentum_X.My.Resources.Resources.PlayHS
        Me.filmato09.Location = New System.Drawing.Point(533, 115)
        Me.filmato09.Name = "filmato09"
        Me.filmato09.Size = New System.Drawing.Size(24, 24)
        Me.filmato09.TabIndex = 70
        Me.filmato09.UseVisualStyleBackColor = True
        '
        'filmato08
        '
        Me.filmato08.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato08.Image = Global.Momentum_X.My.Resources.Resources.PlayHS
        Me.filmato08.Location = New System.Drawing.Point(533, 46)
        Me.filmato08.Name = "filmato08"
        Me.filmato08.Size = New System.Drawing.Size(24, 24)
        Me.filmato08.TabIndex = 69
        Me.filmato08.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(21, 108)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(487, 37)
        Me.Label13.TabIndex = 68
        Me.Label13.Text = "Il Grafico Avanzato - Parte 2                                                                                                          i comandi più avanzati della finestra grafica."
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(40, 470)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(487, 17)
        Me.CheckBox2.TabIndex = 63
        Me.CheckBox2.Text = "Aggiorna le Descrizioni dei Titoli nell'Archivio di Momentum ad ogni importazione" & _
            " da File Metastock"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'p02Selezione
        '
        Me.p02Selezione.Controls.Add(Me.GroupBox2)
        Me.p02Selezione.Controls.Add(Me.CheckBox1)
        Me.p02Selezione.Location = New System.Drawing.Point(1000, 50)
        Me.p02Selezione.Name = "p02Selezione"
        Me.p02Selezione.Size = New System.Drawing.Size(625, 404)
        Me.p02Selezione.TabIndex = 6
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.filmato07)
        Me.GroupBox2.Controls.Add(Me.filmato06)
        Me.GroupBox2.Controls.Add(Me.filmato05)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(19, 15)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(590, 373)
        Me.GroupBox2.TabIndex = 69
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Altre funzioni per la gestione dei Dati:"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(21, 189)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(487, 95)
        Me.Label6.TabIndex = 75
        Me.Label6.Text = "Funzioni per la Gestione, utilizzo e personalizzazione della Barra dei Ticker, co" & _
            "n la possibilità di salvare o recuperare l'intera configurazione da e su file mo" & _
            "dello."
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(21, 110)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(487, 55)
        Me.Label7.TabIndex = 74
        Me.Label7.Text = "Possibili soluzioni agli Errori sui Dati Storici presenti nell'Archivio di Moment" & _
            "um generati in seguito a problemi di installazione o a causa delle Impostazioni " & _
            "Internazionali."
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(21, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(487, 73)
        Me.Label8.TabIndex = 73
        Me.Label8.Text = resources.GetString("Label8.Text")
        '
        'filmato07
        '
        Me.filmato07.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato07.Image = Global.Momentum_X.My.Resources.Resources.PlayHS
        Me.filmato07.Location = New System.Drawing.Point(533, 194)
        Me.filmato07.Name = "filmato07"
        Me.filmato07.Size = New System.Drawing.Size(24, 24)
        Me.filmato07.TabIndex = 71
        Me.filmato07.UseVisualStyleBackColor = True
        '
        'filmato06
        '
        Me.filmato06.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato06.Image = Global.Momentum_X.My.Resources.Resources.PlayHS
        Me.filmato06.Location = New System.Drawing.Point(533, 123)
        Me.filmato06.Name = "filmato06"
        Me.filmato06.Size = New System.Drawing.Size(24, 24)
        Me.filmato06.TabIndex = 70
        Me.filmato06.UseVisualStyleBackColor = True
        '
        'filmato05
        '
        Me.filmato05.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato05.Image = Global.Momentum_X.My.Resources.Resources.PlayHS
        Me.filmato05.Location = New System.Drawing.Point(533, 46)
        Me.filmato05.Name = "filmato05"
        Me.filmato05.Size = New System.Drawing.Size(24, 24)
        Me.filmato05.TabIndex = 69
        Me.filmato05.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(40, 470)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(487, 17)
        Me.CheckBox1.TabIndex = 63
        Me.CheckBox1.Text = "Aggiorna le Descrizioni dei Titoli nell'Archivio di Momentum ad ogni importazione" & _
            " da File Metastock"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'p01Benvenuto
        '
        Me.p01Benvenuto.Controls.Add(Me.PictureBox1)
        Me.p01Benvenuto.Controls.Add(Me.PictureBox2)
        Me.p01Benvenuto.Controls.Add(Me.GroupBox1)
        Me.p01Benvenuto.Controls.Add(Me.ch_aggdescr)
        Me.p01Benvenuto.Controls.Add(Me.Label11)
        Me.p01Benvenuto.Location = New System.Drawing.Point(3, 50)
        Me.p01Benvenuto.Name = "p01Benvenuto"
        Me.p01Benvenuto.Size = New System.Drawing.Size(625, 404)
        Me.p01Benvenuto.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.filmato04)
        Me.GroupBox1.Controls.Add(Me.filmato03)
        Me.GroupBox1.Controls.Add(Me.filmato02)
        Me.GroupBox1.Controls.Add(Me.filmato01)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(19, 88)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(590, 300)
        Me.GroupBox1.TabIndex = 68
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Introduzione al Software e al caricamento dei Dati:"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(21, 255)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(487, 37)
        Me.Label5.TabIndex = 75
        Me.Label5.Text = "In alternativa, sarà possibile importare o solamente collegare Momentum ad una Ba" & _
            "se Dati in formato Metastock, aprendo direttamente i Grafici dai file Metastock."
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(21, 183)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(487, 55)
        Me.Label2.TabIndex = 74
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(21, 100)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(487, 73)
        Me.Label1.TabIndex = 73
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'filmato04
        '
        Me.filmato04.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato04.Image = Global.Momentum_X.My.Resources.Resources.PlayHS
        Me.filmato04.Location = New System.Drawing.Point(533, 262)
        Me.filmato04.Name = "filmato04"
        Me.filmato04.Size = New System.Drawing.Size(24, 24)
        Me.filmato04.TabIndex = 72
        Me.filmato04.UseVisualStyleBackColor = True
        '
        'filmato03
        '
        Me.filmato03.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato03.Image = Global.Momentum_X.My.Resources.Resources.PlayHS
        Me.filmato03.Location = New System.Drawing.Point(533, 199)
        Me.filmato03.Name = "filmato03"
        Me.filmato03.Size = New System.Drawing.Size(24, 24)
        Me.filmato03.TabIndex = 71
        Me.filmato03.UseVisualStyleBackColor = True
        '
        'filmato02
        '
        Me.filmato02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato02.Image = Global.Momentum_X.My.Resources.Resources.PlayHS
        Me.filmato02.Location = New System.Drawing.Point(533, 125)
        Me.filmato02.Name = "filmato02"
        Me.filmato02.Size = New System.Drawing.Size(24, 24)
        Me.filmato02.TabIndex = 70
        Me.filmato02.UseVisualStyleBackColor = True
        '
        'filmato01
        '
        Me.filmato01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filmato01.Image = Global.Momentum_X.My.Resources.Resources.PlayHS
        Me.filmato01.Location = New System.Drawing.Point(533, 46)
        Me.filmato01.Name = "filmato01"
        Me.filmato01.Size = New System.Drawing.Size(24, 24)
        Me.filmato01.TabIndex = 69
        Me.filmato01.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(21, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(487, 55)
        Me.Label3.TabIndex = 68
        Me.Label3.Text = "Prima di tutto è necessario conoscere gli strumenti di base del programma: Menù, " & _
            "Toolbar, aree del Desktop di Momentum e funzioni di aiuto sono gli elementi più " & _
            "utilizzati."
        '
        'ch_aggdescr
        '
        Me.ch_aggdescr.AutoSize = True
        Me.ch_aggdescr.Location = New System.Drawing.Point(40, 470)
        Me.ch_aggdescr.Name = "ch_aggdescr"
        Me.ch_aggdescr.Size = New System.Drawing.Size(487, 17)
        Me.ch_aggdescr.TabIndex = 63
        Me.ch_aggdescr.Text = "Aggiorna le Descrizioni dei Titoli nell'Archivio di Momentum ad ogni importazione" & _
            " da File Metastock"
        Me.ch_aggdescr.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(29, 3)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(466, 66)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = resources.GetString("Label11.Text")
        '
        'l_prop
        '
        Me.l_prop.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.l_prop.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_prop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.l_prop.Image = Global.Momentum_X.My.Resources.Resources.sfumatura
        Me.l_prop.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.l_prop.Location = New System.Drawing.Point(-1, -19)
        Me.l_prop.Margin = New System.Windows.Forms.Padding(20, 10, 20, 0)
        Me.l_prop.Name = "l_prop"
        Me.l_prop.Size = New System.Drawing.Size(633, 73)
        Me.l_prop.TabIndex = 2
        Me.l_prop.Text = "Benvenuto nel Software Momentum X !!!"
        Me.l_prop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonChiudi
        '
        Me.ButtonChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonChiudi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonChiudi.Image = Global.Momentum_X.My.Resources.Resources.chiudi
        Me.ButtonChiudi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonChiudi.Location = New System.Drawing.Point(19, 470)
        Me.ButtonChiudi.Name = "ButtonChiudi"
        Me.ButtonChiudi.Size = New System.Drawing.Size(96, 25)
        Me.ButtonChiudi.TabIndex = 2
        Me.ButtonChiudi.Text = "&Chiudi"
        Me.ButtonChiudi.UseVisualStyleBackColor = True
        '
        'avanti
        '
        Me.avanti.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.avanti.ForeColor = System.Drawing.SystemColors.ControlText
        Me.avanti.Image = Global.Momentum_X.My.Resources.Resources.GoLtrHS
        Me.avanti.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.avanti.Location = New System.Drawing.Point(525, 470)
        Me.avanti.Name = "avanti"
        Me.avanti.Size = New System.Drawing.Size(66, 25)
        Me.avanti.TabIndex = 0
        Me.avanti.Text = "&Avanti"
        Me.avanti.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.avanti.UseVisualStyleBackColor = True
        '
        'Indietro
        '
        Me.Indietro.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Indietro.Enabled = False
        Me.Indietro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Indietro.Image = Global.Momentum_X.My.Resources.Resources.GoRtlHS
        Me.Indietro.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Indietro.Location = New System.Drawing.Point(453, 470)
        Me.Indietro.Name = "Indietro"
        Me.Indietro.Size = New System.Drawing.Size(66, 25)
        Me.Indietro.TabIndex = 1
        Me.Indietro.Text = "&Indietro"
        Me.Indietro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Indietro.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.Momentum_X.My.Resources.Resources.Video
        Me.PictureBox1.Location = New System.Drawing.Point(539, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 69
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.Momentum_X.My.Resources.Resources.Audio
        Me.PictureBox2.Location = New System.Drawing.Point(577, 37)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 30)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 70
        Me.PictureBox2.TabStop = False
        '
        'f_videocorso
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.ButtonChiudi
        Me.ClientSize = New System.Drawing.Size(641, 500)
        Me.Controls.Add(Me.Indietro)
        Me.Controls.Add(Me.avanti)
        Me.Controls.Add(Me.ButtonChiudi)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_videocorso"
        Me.Text = "Come muovere i primi passi nel programma Momentum X ..."
        Me.TransparencyKey = System.Drawing.Color.Fuchsia
        Me.Panel1.ResumeLayout(False)
        Me.p04Conclusione.ResumeLayout(False)
        Me.p04Conclusione.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.p03Campiascii.ResumeLayout(False)
        Me.p03Campiascii.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.p02Selezione.ResumeLayout(False)
        Me.p02Selezione.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.p01Benvenuto.ResumeLayout(False)
        Me.p01Benvenuto.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents l_prop As System.Windows.Forms.Label
    Friend WithEvents ButtonChiudi As System.Windows.Forms.Button
    Friend WithEvents avanti As System.Windows.Forms.Button
    Friend WithEvents Indietro As System.Windows.Forms.Button
    Friend WithEvents p01Benvenuto As System.Windows.Forms.Panel
    Friend WithEvents ch_aggdescr As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents p02Selezione As System.Windows.Forms.Panel
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents p03Campiascii As System.Windows.Forms.Panel
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents p04Conclusione As System.Windows.Forms.Panel
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents filmato01 As System.Windows.Forms.Button
    Friend WithEvents filmato02 As System.Windows.Forms.Button
    Friend WithEvents filmato04 As System.Windows.Forms.Button
    Friend WithEvents filmato03 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents filmato07 As System.Windows.Forms.Button
    Friend WithEvents filmato06 As System.Windows.Forms.Button
    Friend WithEvents filmato05 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents filmato16 As System.Windows.Forms.Button
    Friend WithEvents filmato15 As System.Windows.Forms.Button
    Friend WithEvents filmato14 As System.Windows.Forms.Button
    Friend WithEvents filmato13 As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents filmato11 As System.Windows.Forms.Button
    Friend WithEvents filmato10 As System.Windows.Forms.Button
    Friend WithEvents filmato09 As System.Windows.Forms.Button
    Friend WithEvents filmato08 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents filmato12 As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
