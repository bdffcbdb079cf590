Partial Class f_opzioni
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_opzioni))
        Me.c_numerogg.MaxDropDownItems = 24
        Me.c_numerogg.MaxLength = 60
        Me.c_numerogg.Name = "c_numerogg"
        Me.c_numerogg.Size = New System.Drawing.Size(106, 21)
        Me.c_numerogg.TabIndex = 34
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(22, 29)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(153, 13)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Aggiorna solo i Dati delle ultime"
        '
        'l_help1
        '
        Me.l_help1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_help1.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.l_help1.Location = New System.Drawing.Point(142, 407)
        Me.l_help1.Name = "l_help1"
        Me.l_help1.Size = New System.Drawing.Size(312, 14)
        Me.l_help1.TabIndex = 57
        Me.l_help1.Text = "NOTA:  selezionando questa opzione l'importazione sarà molto lenta !!!"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Help
        Me.PictureBox5.Location = New System.Drawing.Point(124, 404)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 56
        Me.PictureBox5.TabStop = False
        '
        'r_importrecenti
        '
        Me.r_importrecenti.AutoSize = True
        Me.r_importrecenti.Location = New System.Drawing.Point(40, 218)
        Me.r_importrecenti.Name = "r_importrecenti"
        Me.r_importrecenti.Size = New System.Drawing.Size(520, 17)
        Me.r_importrecenti.TabIndex = 33
        Me.r_importrecenti.Text = "Importa solo i Dati più Recenti (Aggiornamento per allineare i Dati di Momentum alla Base Dati Metastock)"
        Me.r_importrecenti.UseVisualStyleBackColor = True
        '
        'r_importall
        '
        Me.r_importall.AutoSize = True
        Me.r_importall.Location = New System.Drawing.Point(40, 385)
        Me.r_importall.Name = "r_importall"
        Me.r_importall.Size = New System.Drawing.Size(427, 17)
        Me.r_importall.TabIndex = 36
        Me.r_importall.Text = "Importa nell'Archivio di Momentum tutti i Dati di tutti i Titoli presenti nei Files Metastock"
        Me.r_importall.UseVisualStyleBackColor = True
        '
        'sfogliams
        '
        Me.sfogliams.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sfogliams.Location = New System.Drawing.Point(507, 81)
        Me.sfogliams.Name = "sfogliams"
        Me.sfogliams.Size = New System.Drawing.Size(87, 24)
        Me.sfogliams.TabIndex = 30
        Me.sfogliams.Text = "Sfoglia"
        Me.sfogliams.UseVisualStyleBackColor = True
        '
        't_pathms
        '
        Me.t_pathms.Location = New System.Drawing.Point(40, 84)
        Me.t_pathms.Name = "t_pathms"
        Me.t_pathms.Size = New System.Drawing.Size(446, 20)
        Me.t_pathms.TabIndex = 29
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = My.Resources.Metastock
        Me.PictureBox6.Location = New System.Drawing.Point(16, 8)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox6.TabIndex = 5
        Me.PictureBox6.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(37, 68)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(221, 13)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Cartella Principale della Base Dati Metastock:"
        '
        'ch_visualizzaopt
        '
        Me.ch_visualizzaopt.AutoSize = True
        Me.ch_visualizzaopt.Location = New System.Drawing.Point(40, 41)
        Me.ch_visualizzaopt.Name = "ch_visualizzaopt"
        Me.ch_visualizzaopt.Size = New System.Drawing.Size(446, 17)
        Me.ch_visualizzaopt.TabIndex = 28
        Me.ch_visualizzaopt.Text = "Visualizza questa finestra di Impostazione prima di ogni Aggiornamento Dati da Metastock"
        Me.ch_visualizzaopt.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(16, 26)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(593, 3)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(36, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(348, 19)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Parametri dell'importazione da file Metastock"
        '
        'p01Yahoo
        '
        Me.p01Yahoo.Controls.Add(Me.l_aldt)
        Me.p01Yahoo.Controls.Add(Me.DTPicker2)
        Me.p01Yahoo.Controls.Add(Me.DTPicker1)
        Me.p01Yahoo.Controls.Add(Me.r_storiciperiodo)
        Me.p01Yahoo.Controls.Add(Me.r_storici5y)
        Me.p01Yahoo.Controls.Add(Me.opzioniavanzatey)
        Me.p01Yahoo.Controls.Add(Me.Label5)
        Me.p01Yahoo.Controls.Add(Me.PictureBox9)
        Me.p01Yahoo.Controls.Add(Me.GroupBox8)
        Me.p01Yahoo.Controls.Add(Me.Label16)
        Me.p01Yahoo.Controls.Add(Me.ch_importdescr)
        Me.p01Yahoo.Controls.Add(Me.t_lanciohhmm)
        Me.p01Yahoo.Controls.Add(Me.ch_lanciogg)
        Me.p01Yahoo.Controls.Add(Me.ch_dwnlavvio)
        Me.p01Yahoo.Controls.Add(Me.ch_lferiali)
        Me.p01Yahoo.Controls.Add(Me.t_ahhmm)
        Me.p01Yahoo.Controls.Add(Me.l_alle)
        Me.p01Yahoo.Controls.Add(Me.t_dahhmm)
        Me.p01Yahoo.Controls.Add(Me.ch_lintervallo)
        Me.p01Yahoo.Controls.Add(Me.l_minuti)
        Me.p01Yahoo.Controls.Add(Me.t_minuti)
        Me.p01Yahoo.Controls.Add(Me.PictureBox8)
        Me.p01Yahoo.Controls.Add(Me.GroupBox7)
        Me.p01Yahoo.Controls.Add(Me.Label14)
        Me.p01Yahoo.Controls.Add(Me.ch_ciclico)
        Me.p01Yahoo.Controls.Add(Me.ch_eliminatxt)
        Me.p01Yahoo.Controls.Add(Me.PictureBox7)
        Me.p01Yahoo.Controls.Add(Me.GroupBox6)
        Me.p01Yahoo.Controls.Add(Me.Label15)
        Me.p01Yahoo.Controls.Add(Me.gestliste2)
        Me.p01Yahoo.Controls.Add(Me.c_listaodierni)
        Me.p01Yahoo.Controls.Add(Me.Label7)
        Me.p01Yahoo.Controls.Add(Me.gestliste)
        Me.p01Yahoo.Controls.Add(Me.c_listastorici)
        Me.p01Yahoo.Controls.Add(Me.Label13)
        Me.p01Yahoo.Controls.Add(Me.PictureBox3)
        Me.p01Yahoo.Controls.Add(Me.ch_importa)
        Me.p01Yahoo.Controls.Add(Me.GroupBox2)
        Me.p01Yahoo.Controls.Add(Me.Label6)
        Me.p01Yahoo.Controls.Add(Me.PictureBox4)
        Me.p01Yahoo.Controls.Add(Me.ch_creatit)
        Me.p01Yahoo.Controls.Add(Me.GroupBox3)
        Me.p01Yahoo.Controls.Add(Me.Label8)
        Me.p01Yahoo.Location = New System.Drawing.Point(1000, 51)
        Me.p01Yahoo.Name = "p01Yahoo"
        Me.p01Yahoo.Size = New System.Drawing.Size(624, 508)
        Me.p01Yahoo.TabIndex = 3
        '
        'l_aldt
        '
        Me.l_aldt.AutoSize = True
        Me.l_aldt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_aldt.Location = New System.Drawing.Point(401, 72)
        Me.l_aldt.Name = "l_aldt"
        Me.l_aldt.Size = New System.Drawing.Size(18, 13)
        Me.l_aldt.TabIndex = 57
        Me.l_aldt.Text = "al:"
        '
        'DTPicker2
        '
        Me.DTPicker2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPicker2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DTPicker2.Location = New System.Drawing.Point(419, 68)
        Me.DTPicker2.Name = "DTPicker2"
        Me.DTPicker2.Size = New System.Drawing.Size(84, 20)
        Me.DTPicker2.TabIndex = 11
        Me.DTPicker2.Value = New Date(2007, 12, 31, 0, 0, 0, 0)
        '
        'DTPicker1
        '
        Me.DTPicker1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPicker1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DTPicker1.Location = New System.Drawing.Point(316, 68)
        Me.DTPicker1.Name = "DTPicker1"
        Me.DTPicker1.Size = New System.Drawing.Size(84, 20)
        Me.DTPicker1.TabIndex = 10
        Me.DTPicker1.Value = New Date(2003, 1, 1, 0, 0, 0, 0)
        '
        'r_storiciperiodo
        '
        Me.r_storiciperiodo.AutoSize = True
        Me.r_storiciperiodo.Location = New System.Drawing.Point(192, 70)
        Me.r_storiciperiodo.Name = "r_storiciperiodo"
        Me.r_storiciperiodo.Size = New System.Drawing.Size(126, 17)
        Me.r_storiciperiodo.TabIndex = 9
        Me.r_storiciperiodo.TabStop = True
        Me.r_storiciperiodo.Text = "Scarica il periodo dal:"
        Me.r_storiciperiodo.UseVisualStyleBackColor = True
        '
        'r_storici5y
        '
        Me.r_storici5y.AutoSize = True
        Me.r_storici5y.Checked = True
        Me.r_storici5y.Location = New System.Drawing.Point(40, 70)
        Me.r_storici5y.Name = "r_storici5y"
        Me.r_storici5y.Size = New System.Drawing.Size(132, 17)
        Me.r_storici5y.TabIndex = 8
        Me.r_storici5y.TabStop = True
        Me.r_storici5y.Text = "Scarica gli ultimi 5 anni"
        Me.r_storici5y.UseVisualStyleBackColor = True
        '
        'opzioniavanzatey
        '
        Me.opzioniavanzatey.ForeColor = System.Drawing.Color.Blue
        Me.opzioniavanzatey.Location = New System.Drawing.Point(455, 478)
        Me.opzioniavanzatey.Name = "opzioniavanzatey"
        Me.opzioniavanzatey.Size = New System.Drawing.Size(139, 24)
        Me.opzioniavanzatey.TabIndex = 27
        Me.opzioniavanzatey.Text = "Impostazioni Avanzate"
        Me.opzioniavanzatey.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(37, 484)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(397, 13)
        Me.Label5.TabIndex = 51
        Me.Label5.Text = "Impostazioni Avanzate per il Download da Yahoo (modificare con estrema cautela):"
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = My.Resources.Web
        Me.PictureBox9.Location = New System.Drawing.Point(16, 450)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox9.TabIndex = 50
        Me.PictureBox9.TabStop = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Location = New System.Drawing.Point(16, 468)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(593, 3)
        Me.GroupBox8.TabIndex = 49
        Me.GroupBox8.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(36, 449)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(182, 19)
        Me.Label16.TabIndex = 48
        Me.Label16.Text = "Impostazioni Avanzate"
        '
        'ch_importdescr
        '
        Me.ch_importdescr.AutoSize = True
        Me.ch_importdescr.Location = New System.Drawing.Point(40, 266)
        Me.ch_importdescr.Name = "ch_importdescr"
        Me.ch_importdescr.Size = New System.Drawing.Size(269, 17)
        Me.ch_importdescr.TabIndex = 16
        Me.ch_importdescr.Text = "Importa e sovrascivi le Descrizioni dei Titoli importati"
        Me.ch_importdescr.UseVisualStyleBackColor = True
        '
        't_lanciohhmm
        '
        Me.t_lanciohhmm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_lanciohhmm.Location = New System.Drawing.Point(335, 410)
        Me.t_lanciohhmm.MaxLength = 60
        Me.t_lanciohhmm.Name = "t_lanciohhmm"
        Me.t_lanciohhmm.Size = New System.Drawing.Size(51, 20)
        Me.t_lanciohhmm.TabIndex = 26
        '
        'ch_lanciogg
        '
        Me.ch_lanciogg.AutoSize = True
        Me.ch_lanciogg.Location = New System.Drawing.Point(40, 412)
        Me.ch_lanciogg.Name = "ch_lanciogg"
        Me.ch_lanciogg.Size = New System.Drawing.Size(243, 17)
        Me.ch_lanciogg.TabIndex = 25
        Me.ch_lanciogg.Text = "Attiva un lancio giornaliero feriale alle (hh:mm):"
        Me.ch_lanciogg.UseVisualStyleBackColor = True
        '
        'ch_dwnlavvio
        '
        Me.ch_dwnlavvio.AutoSize = True
        Me.ch_dwnlavvio.Location = New System.Drawing.Point(267, 328)
        Me.ch_dwnlavvio.Name = "ch_dwnlavvio"
        Me.ch_dwnlavvio.Size = New System.Drawing.Size(283, 17)
        Me.ch_dwnlavvio.TabIndex = 18
        Me.ch_dwnlavvio.Text = "Lancia il Download Ciclico ad ogni avvio di Momentum"
        Me.ch_dwnlavvio.UseVisualStyleBackColor = True
        Me.ch_dwnlavvio.Visible = False
        '
        'ch_lferiali
        '
        Me.ch_lferiali.AutoSize = True
        Me.ch_lferiali.Location = New System.Drawing.Point(507, 386)
        Me.ch_lferiali.Name = "ch_lferiali"
        Me.ch_lferiali.Size = New System.Drawing.Size(102, 17)
        Me.ch_lferiali.TabIndex = 24
        Me.ch_lferiali.Text = "Solo giorni feriali"
        Me.ch_lferiali.UseVisualStyleBackColor = True
        '
        't_ahhmm
        '
        Me.t_ahhmm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ahhmm.Location = New System.Drawing.Point(450, 384)
        Me.t_ahhmm.MaxLength = 60
        Me.t_ahhmm.Name = "t_ahhmm"
        Me.t_ahhmm.Size = New System.Drawing.Size(51, 20)
        Me.t_ahhmm.TabIndex = 23
        '
        'l_alle
        '
        Me.l_alle.AutoSize = True
        Me.l_alle.Location = New System.Drawing.Point(386, 387)
        Me.l_alle.Name = "l_alle"
        Me.l_alle.Size = New System.Drawing.Size(66, 13)
        Me.l_alle.TabIndex = 39
        Me.l_alle.Text = "alle (hh:mm):"
        '
        't_dahhmm
        '
        Me.t_dahhmm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_dahhmm.Location = New System.Drawing.Point(335, 384)
        Me.t_dahhmm.MaxLength = 60
        Me.t_dahhmm.Name = "t_dahhmm"
        Me.t_dahhmm.Size = New System.Drawing.Size(51, 20)
        Me.t_dahhmm.TabIndex = 22
        '
        'ch_lintervallo
        '
        Me.ch_lintervallo.AutoSize = True
        Me.ch_lintervallo.Location = New System.Drawing.Point(40, 386)
        Me.ch_lintervallo.Name = "ch_lintervallo"
        Me.ch_lintervallo.Size = New System.Drawing.Size(300, 17)
        Me.ch_lintervallo.TabIndex = 21
        Me.ch_lintervallo.Text = "Limita il funzionamento all'intervallo di tempo dalle (hh:mm):"
        Me.ch_lintervallo.UseVisualStyleBackColor = True
        '
        'l_minuti
        '
        Me.l_minuti.AutoSize = True
        Me.l_minuti.Location = New System.Drawing.Point(386, 361)
        Me.l_minuti.Name = "l_minuti"
        Me.l_minuti.Size = New System.Drawing.Size(34, 13)
        Me.l_minuti.TabIndex = 36
        Me.l_minuti.Text = "minuti"
        '
        't_minuti
        '
        Me.t_minuti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_minuti.Location = New System.Drawing.Point(335, 358)
        Me.t_minuti.MaxLength = 60
        Me.t_minuti.Name = "t_minuti"
        Me.t_minuti.Size = New System.Drawing.Size(51, 20)
        Me.t_minuti.TabIndex = 20
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = My.Resources.RepeatHS
        Me.PictureBox8.Location = New System.Drawing.Point(16, 326)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox8.TabIndex = 34
        Me.PictureBox8.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(16, 344)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(593, 3)
        Me.GroupBox7.TabIndex = 33
        Me.GroupBox7.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(36, 325)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(196, 19)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "Download Temporizzato"
        '
        'ch_ciclico
        '
        Me.ch_ciclico.AutoSize = True
        Me.ch_ciclico.Location = New System.Drawing.Point(40, 360)
        Me.ch_ciclico.Name = "ch_ciclico"
        Me.ch_ciclico.Size = New System.Drawing.Size(212, 17)
        Me.ch_ciclico.TabIndex = 19
        Me.ch_ciclico.Text = "Ripeti il Download dei Dati Odierni ogni:"
        Me.ch_ciclico.UseVisualStyleBackColor = True
        '
        'ch_eliminatxt
        '
        Me.ch_eliminatxt.AutoSize = True
        Me.ch_eliminatxt.Location = New System.Drawing.Point(40, 289)
        Me.ch_eliminatxt.Name = "ch_eliminatxt"
        Me.ch_eliminatxt.Size = New System.Drawing.Size(302, 17)
        Me.ch_eliminatxt.TabIndex = 17
        Me.ch_eliminatxt.Text = "Elimina tutti i File TXT dopo il download nella cartella Temp"
        Me.ch_eliminatxt.UseVisualStyleBackColor = True
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = My.Resources.WarningHS1
        Me.PictureBox7.Location = New System.Drawing.Point(16, 186)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox7.TabIndex = 25
        Me.PictureBox7.TabStop = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(16, 204)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(593, 3)
        Me.GroupBox6.TabIndex = 24
        Me.GroupBox6.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(36, 185)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(282, 19)
        Me.Label15.TabIndex = 23
        Me.Label15.Text = "Azioni da compiere a fine Download"
        '
        'gestliste2
        '
        Me.gestliste2.ForeColor = System.Drawing.Color.Blue
        Me.gestliste2.Location = New System.Drawing.Point(514, 140)
        Me.gestliste2.Name = "gestliste2"
        Me.gestliste2.Size = New System.Drawing.Size(90, 24)
        Me.gestliste2.TabIndex = 13
        Me.gestliste2.Text = "Modifica Liste"
        Me.gestliste2.UseVisualStyleBackColor = True
        '
        'c_listaodierni
        '
        Me.c_listaodierni.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_listaodierni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_listaodierni.FormattingEnabled = True
        Me.c_listaodierni.Location = New System.Drawing.Point(230, 141)
        Me.c_listaodierni.MaxDropDownItems = 24
        Me.c_listaodierni.MaxLength = 60
        Me.c_listaodierni.Name = "c_listaodierni"
        Me.c_listaodierni.Size = New System.Drawing.Size(273, 21)
        Me.c_listaodierni.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(37, 146)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(174, 13)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Lista Titoli preferita per il Download:"
        '
        'gestliste
        '
        Me.gestliste.ForeColor = System.Drawing.Color.Blue
        Me.gestliste.Location = New System.Drawing.Point(514, 38)
        Me.gestliste.Name = "gestliste"
        Me.gestliste.Size = New System.Drawing.Size(90, 24)
        Me.gestliste.TabIndex = 7
        Me.gestliste.Text = "Modifica Liste"
        Me.gestliste.UseVisualStyleBackColor = True
        '
        'c_listastorici
        '
        Me.c_listastorici.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_listastorici.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_listastorici.FormattingEnabled = True
        Me.c_listastorici.Location = New System.Drawing.Point(230, 39)
        Me.c_listastorici.MaxDropDownItems = 24
        Me.c_listastorici.MaxLength = 60
        Me.c_listastorici.Name = "c_listastorici"
        Me.c_listastorici.Size = New System.Drawing.Size(273, 21)
        Me.c_listastorici.TabIndex = 6
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(37, 42)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(174, 13)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "Lista Titoli preferita per il Download:"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Web
        Me.PictureBox3.Location = New System.Drawing.Point(16, 112)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 9
        Me.PictureBox3.TabStop = False
        '
        'ch_importa
        '
        Me.ch_importa.AutoSize = True
        Me.ch_importa.Location = New System.Drawing.Point(40, 220)
        Me.ch_importa.Name = "ch_importa"
        Me.ch_importa.Size = New System.Drawing.Size(218, 17)
        Me.ch_importa.TabIndex = 14
        Me.ch_importa.Text = "Importa i Dati dalle pagine TXT scaricate"
        Me.ch_importa.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(16, 130)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(593, 3)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(36, 111)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(180, 19)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Download Dati Odierni"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.PublishPlanHS1
        Me.PictureBox4.Location = New System.Drawing.Point(16, 8)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 5
        Me.PictureBox4.TabStop = False
        '
        'ch_creatit
        '
        Me.ch_creatit.AutoSize = True
        Me.ch_creatit.Location = New System.Drawing.Point(40, 243)
        Me.ch_creatit.Name = "ch_creatit"
        Me.ch_creatit.Size = New System.Drawing.Size(291, 17)
        Me.ch_creatit.TabIndex = 15
        Me.ch_creatit.Text = "Crea tutti i Titoli non presenti nel Database di Momentum"
        Me.ch_creatit.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(16, 26)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(593, 3)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(36, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(174, 19)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Download Dati Storici"
        '
        'p00Generale
        '
        Me.p00Generale.Controls.Add(Me.opzioniint)
        Me.p00Generale.Controls.Add(Me.Label64)
        Me.p00Generale.Controls.Add(Me.Label86)
        Me.p00Generale.Controls.Add(Me.PictureBox12)
        Me.p00Generale.Controls.Add(Me.PictureBox14)
        Me.p00Generale.Controls.Add(Me.GroupBox4)
        Me.p00Generale.Controls.Add(Me.Label87)
        Me.p00Generale.Controls.Add(Me.ch_openPDF)
        Me.p00Generale.Controls.Add(Me.PictureBox2)
        Me.p00Generale.Controls.Add(Me.GroupBox1)
        Me.p00Generale.Controls.Add(Me.Label3)
        Me.p00Generale.Controls.Add(Me.PictureBox1)
        Me.p00Generale.Controls.Add(Me.t_ultimodb)
        Me.p00Generale.Controls.Add(Me.Label2)
        Me.p00Generale.Controls.Add(Me.c_ultimodb)
        Me.p00Generale.Controls.Add(Me.separatore1)
        Me.p00Generale.Controls.Add(Me.Label1)
        Me.p00Generale.Controls.Add(Me.t_ultimoport)
        Me.p00Generale.Controls.Add(Me.Label4)
        Me.p00Generale.Controls.Add(Me.c_ultimoport)
        Me.p00Generale.Controls.Add(Me.PictureBox13)
        Me.p00Generale.Controls.Add(Me.GroupBox10)
        Me.p00Generale.Controls.Add(Me.Label19)
        Me.p00Generale.Controls.Add(Me.PictureBox25)
        Me.p00Generale.Controls.Add(Me.ch_ambiente)
        Me.p00Generale.Controls.Add(Me.GroupBox23)
        Me.p00Generale.Controls.Add(Me.Label46)
        Me.p00Generale.Location = New System.Drawing.Point(3, 51)
        Me.p00Generale.Name = "p00Generale"
        Me.p00Generale.Size = New System.Drawing.Size(624, 508)
        Me.p00Generale.TabIndex = 0
        '
        'ch_openPDF
        '
        Me.ch_openPDF.AutoSize = True
        Me.ch_openPDF.Location = New System.Drawing.Point(40, 474)
        Me.ch_openPDF.Name = "ch_openPDF"
        Me.ch_openPDF.Size = New System.Drawing.Size(540, 17)
        Me.ch_openPDF.TabIndex = 8
        Me.ch_openPDF.Text = "Apertura all'avvio del Videocorso per l'autoapprendimento e del PDF di presentazione delle nuove funzionalità"
        Me.ch_openPDF.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Help
        Me.PictureBox2.Location = New System.Drawing.Point(16, 436)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 79
        Me.PictureBox2.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(16, 454)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(593, 3)
        Me.GroupBox1.TabIndex = 78
        Me.GroupBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(36, 435)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(226, 19)
        Me.Label3.TabIndex = 77
        Me.Label3.Text = "Istruzioni d'uso del Software"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.openfolderHS
        Me.PictureBox1.Location = New System.Drawing.Point(16, 218)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 75
        Me.PictureBox1.TabStop = False
        '
        't_ultimodb
        '
        Me.t_ultimodb.Location = New System.Drawing.Point(230, 279)
        Me.t_ultimodb.Name = "t_ultimodb"
        Me.t_ultimodb.ReadOnly = True
        Me.t_ultimodb.Size = New System.Drawing.Size(271, 20)
        Me.t_ultimodb.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(84, 282)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(129, 13)
        Me.Label2.TabIndex = 73
        Me.Label2.Text = "Nome Database corrente:"
        '
        'c_ultimodb
        '
        Me.c_ultimodb.AutoSize = True
        Me.c_ultimodb.Location = New System.Drawing.Point(40, 251)
        Me.c_ultimodb.Name = "c_ultimodb"
        Me.c_ultimodb.Size = New System.Drawing.Size(487, 17)
        Me.c_ultimodb.TabIndex = 4
        Me.c_ultimodb.Text = "Apertura all'avvio dell'ultimo Database utilizzato (al posto del Database di default MomDatiVX.mdb)"
        Me.c_ultimodb.UseVisualStyleBackColor = True
        '
        'separatore1
        '
        Me.separatore1.Location = New System.Drawing.Point(16, 237)
        Me.separatore1.Name = "separatore1"
        Me.separatore1.Size = New System.Drawing.Size(593, 3)
        Me.separatore1.TabIndex = 71
        Me.separatore1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(36, 218)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(220, 19)
        Me.Label1.TabIndex = 70
        Me.Label1.Text = "Impostazioni per i Database"
        '
        't_ultimoport
        '
        Me.t_ultimoport.Location = New System.Drawing.Point(230, 389)
        Me.t_ultimoport.Name = "t_ultimoport"
        Me.t_ultimoport.ReadOnly = True
        Me.t_ultimoport.Size = New System.Drawing.Size(360, 20)
        Me.t_ultimoport.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(84, 392)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(133, 13)
        Me.Label4.TabIndex = 68
        Me.Label4.Text = "Nome Portafoglio corrente:"
        '
        'c_ultimoport
        '
        Me.c_ultimoport.AutoSize = True
        Me.c_ultimoport.Location = New System.Drawing.Point(40, 361)
        Me.c_ultimoport.Name = "c_ultimoport"
        Me.c_ultimoport.Size = New System.Drawing.Size(377, 17)
        Me.c_ultimoport.TabIndex = 6
        Me.c_ultimoport.Text = "Apertura all'avvio dell'ultimo Portafoglio utilizzato nella sessione precedente"
        Me.c_ultimoport.UseVisualStyleBackColor = True
        '
        'PictureBox13
        '
        Me.PictureBox13.Image = My.Resources.Archivio
        Me.PictureBox13.Location = New System.Drawing.Point(16, 323)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox13.TabIndex = 66
        Me.PictureBox13.TabStop = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Location = New System.Drawing.Point(16, 341)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(593, 3)
        Me.GroupBox10.TabIndex = 65
        Me.GroupBox10.TabStop = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(36, 322)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(222, 19)
        Me.Label19.TabIndex = 64
        Me.Label19.Text = "Impostazioni per i Portafogli"
        '
        'PictureBox25
        '
        Me.PictureBox25.Image = My.Resources.PropertiesHS1
        Me.PictureBox25.Location = New System.Drawing.Point(16, 8)
        Me.PictureBox25.Name = "PictureBox25"
        Me.PictureBox25.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox25.TabIndex = 16
        Me.PictureBox25.TabStop = False
        '
        'ch_ambiente
        '
        Me.ch_ambiente.AutoSize = True
        Me.ch_ambiente.Location = New System.Drawing.Point(40, 147)
        Me.ch_ambiente.Name = "ch_ambiente"
        Me.ch_ambiente.Size = New System.Drawing.Size(495, 17)
        Me.ch_ambiente.TabIndex = 3
        Me.ch_ambiente.Text = "Apertura all'avvio delle stesse Finestre presenti alla chiusura precedente (Area di Lavoro Default.alx)"
        Me.ch_ambiente.UseVisualStyleBackColor = True
        '
        'GroupBox23
        '
        Me.GroupBox23.Location = New System.Drawing.Point(16, 26)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(593, 3)
        Me.GroupBox23.TabIndex = 14
        Me.GroupBox23.TabStop = False
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(36, 7)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(229, 19)
        Me.Label46.TabIndex = 13
        Me.Label46.Text = "Opzioni Internazionali del PC"
        '
        'annulla
        '
        Me.annulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.annulla.Image = My.Resources.annulla
        Me.annulla.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.annulla.Location = New System.Drawing.Point(96, 524)
        Me.annulla.Name = "annulla"
        Me.annulla.Size = New System.Drawing.Size(82, 25)
        Me.annulla.TabIndex = 2
        Me.annulla.Text = "&Annulla"
        Me.annulla.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.annulla.UseVisualStyleBackColor = True
        '
        'ok
        '
        Me.ok.Image = My.Resources.ok
        Me.ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ok.Location = New System.Drawing.Point(5, 524)
        Me.ok.Name = "ok"
        Me.ok.Size = New System.Drawing.Size(82, 25)
        Me.ok.TabIndex = 1
        Me.ok.Text = "&OK"
        Me.ok.UseVisualStyleBackColor = True
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.Label86.Location = New System.Drawing.Point(106, 179)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(446, 12)
        Me.Label86.TabIndex = 85
        Me.Label86.Text = "NOTA:  utilizzare gli appositi comandi del Menù File per Aprire o Salvare altre Aree di Lavoro su File Modello."
        '
        'PictureBox12
        '
        Me.PictureBox12.Image = My.Resources.Help
        Me.PictureBox12.Location = New System.Drawing.Point(88, 177)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox12.TabIndex = 84
        Me.PictureBox12.TabStop = False
        '
        'PictureBox14
        '
        Me.PictureBox14.Image = My.Resources.SaveFormDesignHS
        Me.PictureBox14.Location = New System.Drawing.Point(16, 114)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox14.TabIndex = 83
        Me.PictureBox14.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Location = New System.Drawing.Point(16, 132)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(593, 3)
        Me.GroupBox4.TabIndex = 82
        Me.GroupBox4.TabStop = False
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(36, 113)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(157, 19)
        Me.Label87.TabIndex = 81
        Me.Label87.Text = "Ambiente di Lavoro"
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(37, 41)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(464, 43)
        Me.Label64.TabIndex = 86
        Me.Label64.Text = resources.GetString("Label64.Text")
        '
        'opzioniint
        '
        Me.opzioniint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzioniint.Image = My.Resources.PublishPlanHS1
        Me.opzioniint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.opzioniint.Location = New System.Drawing.Point(507, 42)
        Me.opzioniint.Name = "opzioniint"
        Me.opzioniint.Size = New System.Drawing.Size(95, 37)
        Me.opzioniint.TabIndex = 87
        Me.opzioniint.Text = "Opzioni Internazionali"
        Me.opzioniint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.opzioniint.UseVisualStyleBackColor = True
        '
        'f_opzioni
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.annulla
        Me.ClientSize = New System.Drawing.Size(822, 574)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.ok)
        Me.Controls.Add(Me.annulla)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_opzioni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Impostazione delle Preferenze"
        Me.TransparencyKey = System.Drawing.Color.Fuchsia
        Me.Panel1.ResumeLayout(False)
        Me.p14DatiRegistr.ResumeLayout(False)
        Me.p14DatiRegistr.PerformLayout()
        CType(Me.PictureBox42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox38, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p13BarraTicker.ResumeLayout(False)
        Me.p13BarraTicker.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p12Visualizzazione.ResumeLayout(False)
        Me.p12Visualizzazione.PerformLayout()
        CType(Me.PictureBox39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p11Allarmi.ResumeLayout(False)
        Me.p11Allarmi.PerformLayout()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p09Genetico.ResumeLayout(False)
        Me.p09Genetico.PerformLayout()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p08GraficiLineari.ResumeLayout(False)
        Me.p08GraficiLineari.PerformLayout()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p07GraficiAvanzati.ResumeLayout(False)
        Me.p07GraficiAvanzati.PerformLayout()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p03Excel.ResumeLayout(False)
        Me.p03Excel.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p02Metastock.ResumeLayout(False)
        Me.p02Metastock.PerformLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.g_datirecenti.ResumeLayout(False)
        Me.g_datirecenti.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p01Yahoo.ResumeLayout(False)
        Me.p01Yahoo.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p00Generale.ResumeLayout(False)
        Me.p00Generale.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
