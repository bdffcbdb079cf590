Partial Class f_opzioni
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'ch_vispgr1
        '
        Me.ch_vispgr1.TabIndex = 135
        Me.ch_vispgr1.Text = "Cursore di Selezione"
        Me.ch_vispgr1.UseVisualStyleBackColor = True
        '
        'PictureBox37
        '
        Me.PictureBox37.Image = My.Resources.Resources.Taskp
        Me.PictureBox37.Location = New System.Drawing.Point(16, 135)
        Me.PictureBox37.Name = "PictureBox37"
        Me.PictureBox37.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox37.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox37.TabIndex = 38
        Me.PictureBox37.TabStop = False
        '
        'GroupBox27
        '
        Me.GroupBox27.Location = New System.Drawing.Point(16, 153)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(593, 3)
        Me.GroupBox27.TabIndex = 37
        Me.GroupBox27.TabStop = False
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(36, 134)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(436, 19)
        Me.Label65.TabIndex = 36
        Me.Label65.Text = "Visualizzazione Pulsanti aggiuntivi del Grafico Avanzato"
        '
        'PictureBox36
        '
        Me.PictureBox36.Image = My.Resources.Resources.SLeTP
        Me.PictureBox36.Location = New System.Drawing.Point(375, 429)
        Me.PictureBox36.Name = "PictureBox36"
        Me.PictureBox36.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox36.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox36.TabIndex = 35
        Me.PictureBox36.TabStop = False
        '
        'PictureBox34
        '
        Me.PictureBox34.Image = My.Resources.Resources.graphhs
        Me.PictureBox34.Location = New System.Drawing.Point(375, 406)
        Me.PictureBox34.Name = "PictureBox34"
        Me.PictureBox34.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox34.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox34.TabIndex = 34
        Me.PictureBox34.TabStop = False
        '
        'PictureBox35
        '
        Me.PictureBox35.Image = My.Resources.Resources.Gmultipli
        Me.PictureBox35.Location = New System.Drawing.Point(375, 383)
        Me.PictureBox35.Name = "PictureBox35"
        Me.PictureBox35.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox35.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox35.TabIndex = 33
        Me.PictureBox35.TabStop = False
        '
        'PictureBox32
        '
        Me.PictureBox32.Image = My.Resources.Resources.GraficoJC1
        Me.PictureBox32.Location = New System.Drawing.Point(375, 360)
        Me.PictureBox32.Name = "PictureBox32"
        Me.PictureBox32.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox32.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox32.TabIndex = 32
        Me.PictureBox32.TabStop = False
        '
        'PictureBox33
        '
        Me.PictureBox33.Image = My.Resources.Resources.PageUpHS
        Me.PictureBox33.Location = New System.Drawing.Point(375, 337)
        Me.PictureBox33.Name = "PictureBox33"
        Me.PictureBox33.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox33.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox33.TabIndex = 31
        Me.PictureBox33.TabStop = False
        '
        'PictureBox31
        '
        Me.PictureBox31.Image = My.Resources.Resources.PropertiesHS1
        Me.PictureBox31.Location = New System.Drawing.Point(375, 314)
        Me.PictureBox31.Name = "PictureBox31"
        Me.PictureBox31.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox31.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox31.TabIndex = 30
        Me.PictureBox31.TabStop = False
        '
        'PictureBox30
        '
        Me.PictureBox30.Image = My.Resources.Resources.TableHS
        Me.PictureBox30.Location = New System.Drawing.Point(375, 291)
        Me.PictureBox30.Name = "PictureBox30"
        Me.PictureBox30.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox30.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox30.TabIndex = 29
        Me.PictureBox30.TabStop = False
        '
        'ch_visp7
        '
        Me.ch_visp7.AutoSize = True
        Me.ch_visp7.Location = New System.Drawing.Point(40, 429)
        Me.ch_visp7.Name = "ch_visp7"
        Me.ch_visp7.Size = New System.Drawing.Size(278, 17)
        Me.ch_visp7.TabIndex = 144
        Me.ch_visp7.Text = "Allarmi:   Reimposta gli Allarmi Stop Loss e Take Profit"
        Me.ch_visp7.UseVisualStyleBackColor = True
        '
        'ch_visp6
        '
        Me.ch_visp6.AutoSize = True
        Me.ch_visp6.Location = New System.Drawing.Point(40, 406)
        Me.ch_visp6.Name = "ch_visp6"
        Me.ch_visp6.Size = New System.Drawing.Size(259, 17)
        Me.ch_visp6.TabIndex = 143
        Me.ch_visp6.Text = "Analisi:   Statistiche sui Rendimenti del Portafoglio"
        Me.ch_visp6.UseVisualStyleBackColor = True
        '
        'ch_visp5
        '
        Me.ch_visp5.AutoSize = True
        Me.ch_visp5.Location = New System.Drawing.Point(40, 383)
        Me.ch_visp5.Name = "ch_visp5"
        Me.ch_visp5.Size = New System.Drawing.Size(176, 17)
        Me.ch_visp5.TabIndex = 142
        Me.ch_visp5.Text = "Grafici:   Apri un Grafico Lineare"
        Me.ch_visp5.UseVisualStyleBackColor = True
        '
        'ch_visp4
        '
        Me.ch_visp4.AutoSize = True
        Me.ch_visp4.Location = New System.Drawing.Point(40, 360)
        Me.ch_visp4.Name = "ch_visp4"
        Me.ch_visp4.Size = New System.Drawing.Size(210, 17)
        Me.ch_visp4.TabIndex = 141
        Me.ch_visp4.Text = "Grafici:   Apri Grafico da File Metastock"
        Me.ch_visp4.UseVisualStyleBackColor = True
        '
        'ch_visp3
        '
        Me.ch_visp3.AutoSize = True
        Me.ch_visp3.Location = New System.Drawing.Point(40, 337)
        Me.ch_visp3.Name = "ch_visp3"
        Me.ch_visp3.Size = New System.Drawing.Size(318, 17)
        Me.ch_visp3.TabIndex = 140
        Me.ch_visp3.Text = "Portafogli:   Acquista o Vendi un Titolo del Portafoglio corrente"
        Me.ch_visp3.UseVisualStyleBackColor = True
        '
        'ch_visp2
        '
        Me.ch_visp2.AutoSize = True
        Me.ch_visp2.Location = New System.Drawing.Point(40, 314)
        Me.ch_visp2.Name = "ch_visp2"
        Me.ch_visp2.Size = New System.Drawing.Size(217, 17)
        Me.ch_visp2.TabIndex = 139
        Me.ch_visp2.Text = "Titoli:   Modifica le Proprietà di tutti i Titoli"
        Me.ch_visp2.UseVisualStyleBackColor = True
        '
        'ch_visp1
        '
        Me.ch_visp1.AutoSize = True
        Me.ch_visp1.Location = New System.Drawing.Point(40, 291)
        Me.ch_visp1.Name = "ch_visp1"
        Me.ch_visp1.Size = New System.Drawing.Size(216, 17)
        Me.ch_visp1.TabIndex = 138
        Me.ch_visp1.Text = "Titoli:   Griglia per l'Edit dell'Archivio Titoli"
        Me.ch_visp1.UseVisualStyleBackColor = True
        '
        'PictureBox29
        '
        Me.PictureBox29.Image = My.Resources.Resources.Taskp
        Me.PictureBox29.Location = New System.Drawing.Point(16, 258)
        Me.PictureBox29.Name = "PictureBox29"
        Me.PictureBox29.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox29.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox29.TabIndex = 21
        Me.PictureBox29.TabStop = False
        '
        'GroupBox26
        '
        Me.GroupBox26.Location = New System.Drawing.Point(16, 276)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(593, 3)
        Me.GroupBox26.TabIndex = 20
        Me.GroupBox26.TabStop = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(36, 257)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(457, 19)
        Me.Label45.TabIndex = 19
        Me.Label45.Text = "Visualizzazione Pulsanti aggiuntivi delle Barre di Comando"
        '
        'ch_GraficoToolTip
        '
        Me.ch_GraficoToolTip.AutoSize = True
        Me.ch_GraficoToolTip.Location = New System.Drawing.Point(40, 87)
        Me.ch_GraficoToolTip.Name = "ch_GraficoToolTip"
        Me.ch_GraficoToolTip.Size = New System.Drawing.Size(461, 17)
        Me.ch_GraficoToolTip.TabIndex = 134
        Me.ch_GraficoToolTip.Text = "Visualizza i Tool Tip di aiuto sul cursore per l'esecuzione dei comandi nella fin" & _
            "estra dei Grafici"
        Me.ch_GraficoToolTip.UseVisualStyleBackColor = True
        '
        'ch_GraficoOnTop
        '
        Me.ch_GraficoOnTop.AutoSize = True
        Me.ch_GraficoOnTop.Location = New System.Drawing.Point(40, 64)
        Me.ch_GraficoOnTop.Name = "ch_GraficoOnTop"
        Me.ch_GraficoOnTop.Size = New System.Drawing.Size(322, 17)
        Me.ch_GraficoOnTop.TabIndex = 133
        Me.ch_GraficoOnTop.Text = "Visualizza le Finestre dei Grafici sopra a tutte le altre per default"
        Me.ch_GraficoOnTop.UseVisualStyleBackColor = True
        '
        'ch_GraficoMDIChild
        '
        Me.ch_GraficoMDIChild.AutoSize = True
        Me.ch_GraficoMDIChild.Location = New System.Drawing.Point(40, 41)
        Me.ch_GraficoMDIChild.Name = "ch_GraficoMDIChild"
        Me.ch_GraficoMDIChild.Size = New System.Drawing.Size(351, 17)
        Me.ch_GraficoMDIChild.TabIndex = 132
        Me.ch_GraficoMDIChild.Text = "Aggancia per default le Finestre dei Grafici nel Desktop di Momentum"
        Me.ch_GraficoMDIChild.UseVisualStyleBackColor = True
        '
        'PictureBox22
        '
        Me.PictureBox22.Image = My.Resources.Resources.WindowsHS
        Me.PictureBox22.Location = New System.Drawing.Point(16, 8)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox22.TabIndex = 5
        Me.PictureBox22.TabStop = False
        '
        'GroupBox18
        '
        Me.GroupBox18.Location = New System.Drawing.Point(16, 26)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(593, 3)
        Me.GroupBox18.TabIndex = 1
        Me.GroupBox18.TabStop = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(36, 7)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(249, 19)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Impostazioni di Visualizzazione"
        '
        'p11Allarmi
        '
        Me.p11Allarmi.Controls.Add(Me.ch_testtsl)
        Me.p11Allarmi.Controls.Add(Me.ch_opengridall)
        Me.p11Allarmi.Controls.Add(Me.Label26)
        Me.p11Allarmi.Controls.Add(Me.ch_visualall)
        Me.p11Allarmi.Controls.Add(Me.Label20)
        Me.p11Allarmi.Controls.Add(Me.ch_testtspr)
        Me.p11Allarmi.Controls.Add(Me.ch_testptl)
        Me.p11Allarmi.Controls.Add(Me.ch_testsltp)
        Me.p11Allarmi.Controls.Add(Me.PictureBox20)
        Me.p11Allarmi.Controls.Add(Me.GroupBox16)
        Me.p11Allarmi.Controls.Add(Me.Label28)
        Me.p11Allarmi.Location = New System.Drawing.Point(1000, 51)
        Me.p11Allarmi.Name = "p11Allarmi"
        Me.p11Allarmi.Size = New System.Drawing.Size(624, 508)
        Me.p11Allarmi.TabIndex = 13
        '
        'ch_testtsl
        '
        Me.ch_testtsl.AutoSize = True
        Me.ch_testtsl.Location = New System.Drawing.Point(40, 148)
        Me.ch_testtsl.Name = "ch_testtsl"
        Me.ch_testtsl.Size = New System.Drawing.Size(218, 17)
        Me.ch_testtsl.TabIndex = 132
        Me.ch_testtsl.Text = "Esegui il Test dei Trailing Stop Loss attivi"
        Me.ch_testtsl.UseVisualStyleBackColor = True
        '
        'ch_opengridall
        '
        Me.ch_opengridall.AutoSize = True
        Me.ch_opengridall.Location = New System.Drawing.Point(40, 244)
        Me.ch_opengridall.Name = "ch_opengridall"
        Me.ch_opengridall.Size = New System.Drawing.Size(257, 17)
        Me.ch_opengridall.TabIndex = 134
        Me.ch_opengridall.Text = "Apri la Griglia di tutti gli Allarmi scattati dopo i Test"
        Me.ch_opengridall.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(37, 193)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(250, 13)
        Me.Label26.TabIndex = 132
        Me.Label26.Text = "Opzioni per la visualizzazione degli Allarmi:"
        '
        'ch_visualall
        '
        Me.ch_visualall.AutoSize = True
        Me.ch_visualall.Location = New System.Drawing.Point(40, 221)
        Me.ch_visualall.Name = "ch_visualall"
        Me.ch_visualall.Size = New System.Drawing.Size(306, 17)
        Me.ch_visualall.TabIndex = 133
        Me.ch_visualall.Text = "Visualizza tutti gli Allarmi (Audio e Video) scattati dopo i Test"
        Me.ch_visualall.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(37, 51)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(319, 13)
        Me.Label20.TabIndex = 34
        Me.Label20.Text = "Azioni da compiere a fine Download/Importazione Dati:"
        '
        'ch_testtspr
        '
        Me.ch_testtspr.AutoSize = True
        Me.ch_testtspr.Location = New System.Drawing.Point(40, 125)
        Me.ch_testtspr.Name = "ch_testtspr"
        Me.ch_testtspr.Size = New System.Drawing.Size(256, 17)
        Me.ch_testtspr.TabIndex = 131
        Me.ch_testtspr.Text = "Esegui il Test sui Trading Systems Principali attivi"
        Me.ch_testtspr.UseVisualStyleBackColor = True
        '
        'ch_testptl
        '
        Me.ch_testptl.AutoSize = True
        Me.ch_testptl.Location = New System.Drawing.Point(40, 102)
        Me.ch_testptl.Name = "ch_testptl"
        Me.ch_testptl.Size = New System.Drawing.Size(281, 17)
        Me.ch_testptl.TabIndex = 130
        Me.ch_testptl.Text = "Esegui il Test sulle Perforazioni delle Trendline attivate"
        Me.ch_testptl.UseVisualStyleBackColor = True
        '
        'ch_testsltp
        '
        Me.ch_testsltp.AutoSize = True
        Me.ch_testsltp.Location = New System.Drawing.Point(40, 79)
        Me.ch_testsltp.Name = "ch_testsltp"
        Me.ch_testsltp.Size = New System.Drawing.Size(253, 17)
        Me.ch_testsltp.TabIndex = 129
        Me.ch_testsltp.Text = "Esegui il Test degli Stop Loss e Take Profit attivi"
        Me.ch_testsltp.UseVisualStyleBackColor = True
        '
        'PictureBox20
        '
        Me.PictureBox20.Image = My.Resources.Resources.WarningHS1
        Me.PictureBox20.Location = New System.Drawing.Point(16, 8)
        Me.PictureBox20.Name = "PictureBox20"
        Me.PictureBox20.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox20.TabIndex = 5
        Me.PictureBox20.TabStop = False
        '
        'GroupBox16
        '
        Me.GroupBox16.Location = New System.Drawing.Point(16, 26)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(593, 3)
        Me.GroupBox16.TabIndex = 1
        Me.GroupBox16.TabStop = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(36, 7)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(165, 19)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "Opzioni degli Allarmi"
        '
        'p09Genetico
        '
        Me.p09Genetico.Controls.Add(Me.GroupBox28)
        Me.p09Genetico.Controls.Add(Me.GroupBox29)
        Me.p09Genetico.Controls.Add(Me.PictureBox19)
        Me.p09Genetico.Controls.Add(Me.GroupBox15)
        Me.p09Genetico.Controls.Add(Me.Label27)
        Me.p09Genetico.Location = New System.Drawing.Point(1000, 51)
        Me.p09Genetico.Name = "p09Genetico"
        Me.p09Genetico.Size = New System.Drawing.Size(624, 508)
        Me.p09Genetico.TabIndex = 12
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.t_parub5)
        Me.GroupBox28.Controls.Add(Me.t_parub4)
        Me.GroupBox28.Controls.Add(Me.t_parlb5)
        Me.GroupBox28.Controls.Add(Me.t_parlb4)
        Me.GroupBox28.Controls.Add(Me.Label68)
        Me.GroupBox28.Controls.Add(Me.Label69)
        Me.GroupBox28.Controls.Add(Me.Label70)
        Me.GroupBox28.Controls.Add(Me.Label71)
        Me.GroupBox28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox28.Location = New System.Drawing.Point(40, 378)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(550, 100)
        Me.GroupBox28.TabIndex = 7
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "Intervalli predefiniti per i Parametri da Ottimizzare (Incrocio tra 2 MM):"
        '
        't_parub5
        '
        Me.t_parub5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parub5.Location = New System.Drawing.Point(255, 63)
        Me.t_parub5.MaxLength = 60
        Me.t_parub5.Name = "t_parub5"
        Me.t_parub5.Size = New System.Drawing.Size(58, 20)
        Me.t_parub5.TabIndex = 128
        '
        't_parub4
        '
        Me.t_parub4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parub4.Location = New System.Drawing.Point(255, 40)
        Me.t_parub4.MaxLength = 60
        Me.t_parub4.Name = "t_parub4"
        Me.t_parub4.Size = New System.Drawing.Size(58, 20)
        Me.t_parub4.TabIndex = 126
        '
        't_parlb5
        '
        Me.t_parlb5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parlb5.Location = New System.Drawing.Point(155, 63)
        Me.t_parlb5.MaxLength = 60
        Me.t_parlb5.Name = "t_parlb5"
        Me.t_parlb5.Size = New System.Drawing.Size(58, 20)
        Me.t_parlb5.TabIndex = 127
        '
        't_parlb4
        '
        Me.t_parlb4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parlb4.Location = New System.Drawing.Point(155, 40)
        Me.t_parlb4.MaxLength = 60
        Me.t_parlb4.Name = "t_parlb4"
        Me.t_parlb4.Size = New System.Drawing.Size(58, 20)
        Me.t_parlb4.TabIndex = 125
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(252, 24)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(51, 13)
        Me.Label68.TabIndex = 144
        Me.Label68.Text = "Massimo:"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(152, 24)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(43, 13)
        Me.Label69.TabIndex = 142
        Me.Label69.Text = "Minimo:"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(19, 66)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(112, 13)
        Me.Label70.TabIndex = 140
        Me.Label70.Text = "Giorni Media Mobile 2:"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(19, 43)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(112, 13)
        Me.Label71.TabIndex = 138
        Me.Label71.Text = "Giorni Media Mobile 1:"
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.ch_longshort)
        Me.GroupBox29.Controls.Add(Me.ch_equityc)
        Me.GroupBox29.Controls.Add(Me.t_parlb13)
        Me.GroupBox29.Controls.Add(Me.t_parlb11)
        Me.GroupBox29.Controls.Add(Me.t_mutat)
        Me.GroupBox29.Controls.Add(Me.t_xover)
        Me.GroupBox29.Controls.Add(Me.t_gener)
        Me.GroupBox29.Controls.Add(Me.t_popol)
        Me.GroupBox29.Controls.Add(Me.t_parlb12)
        Me.GroupBox29.Controls.Add(Me.t_parlb10)
        Me.GroupBox29.Controls.Add(Me.t_capitale)
        Me.GroupBox29.Controls.Add(Me.Label72)
        Me.GroupBox29.Controls.Add(Me.Label73)
        Me.GroupBox29.Controls.Add(Me.Label76)
        Me.GroupBox29.Controls.Add(Me.Label77)
        Me.GroupBox29.Controls.Add(Me.Label78)
        Me.GroupBox29.Controls.Add(Me.Label80)
        Me.GroupBox29.Controls.Add(Me.Label81)
        Me.GroupBox29.Controls.Add(Me.Label82)
        Me.GroupBox29.Controls.Add(Me.Label83)
        Me.GroupBox29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox29.Location = New System.Drawing.Point(40, 53)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(550, 299)
        Me.GroupBox29.TabIndex = 6
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "Valori predefiniti dei Dati di Elaborazione:"
        '
        'ch_longshort
        '
        Me.ch_longshort.AutoSize = True
        Me.ch_longshort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_longshort.Location = New System.Drawing.Point(22, 263)
        Me.ch_longshort.Name = "ch_longshort"
        Me.ch_longshort.Size = New System.Drawing.Size(168, 17)
        Me.ch_longshort.TabIndex = 124
        Me.ch_longshort.Text = "Operazioni sia Long che Short"
        Me.ch_longshort.UseVisualStyleBackColor = True
        '
        'ch_equityc
        '
        Me.ch_equityc.AutoSize = True
        Me.ch_equityc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_equityc.Location = New System.Drawing.Point(22, 240)
        Me.ch_equityc.Name = "ch_equityc"
        Me.ch_equityc.Size = New System.Drawing.Size(270, 17)
        Me.ch_equityc.TabIndex = 123
        Me.ch_equityc.Text = "Equity Line di tipo Cumulativo (anzichè Semplificata)"
        Me.ch_equityc.UseVisualStyleBackColor = True
        '
        't_parlb13
        '
        Me.t_parlb13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parlb13.Location = New System.Drawing.Point(458, 190)
        Me.t_parlb13.MaxLength = 60
        Me.t_parlb13.Name = "t_parlb13"
        Me.t_parlb13.Size = New System.Drawing.Size(71, 20)
        Me.t_parlb13.TabIndex = 122
        '
        't_parlb11
        '
        Me.t_parlb11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parlb11.Location = New System.Drawing.Point(458, 167)
        Me.t_parlb11.MaxLength = 60
        Me.t_parlb11.Name = "t_parlb11"
        Me.t_parlb11.Size = New System.Drawing.Size(71, 20)
        Me.t_parlb11.TabIndex = 120
        '
        't_mutat
        '
        Me.t_mutat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_mutat.Location = New System.Drawing.Point(186, 97)
        Me.t_mutat.MaxLength = 60
        Me.t_mutat.Name = "t_mutat"
        Me.t_mutat.Size = New System.Drawing.Size(71, 20)
        Me.t_mutat.TabIndex = 117
        '
        't_xover
        '
        Me.t_xover.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_xover.Location = New System.Drawing.Point(186, 74)
        Me.t_xover.MaxLength = 60
        Me.t_xover.Name = "t_xover"
        Me.t_xover.Size = New System.Drawing.Size(71, 20)
        Me.t_xover.TabIndex = 116
        '
        't_gener
        '
        Me.t_gener.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_gener.Location = New System.Drawing.Point(186, 51)
        Me.t_gener.MaxLength = 60
        Me.t_gener.Name = "t_gener"
        Me.t_gener.Size = New System.Drawing.Size(71, 20)
        Me.t_gener.TabIndex = 115
        '
        't_popol
        '
        Me.t_popol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_popol.Location = New System.Drawing.Point(186, 28)
        Me.t_popol.MaxLength = 60
        Me.t_popol.Name = "t_popol"
        Me.t_popol.Size = New System.Drawing.Size(71, 20)
        Me.t_popol.TabIndex = 114
        '
        't_parlb12
        '
        Me.t_parlb12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parlb12.Location = New System.Drawing.Point(186, 190)
        Me.t_parlb12.MaxLength = 60
        Me.t_parlb12.Name = "t_parlb12"
        Me.t_parlb12.Size = New System.Drawing.Size(71, 20)
        Me.t_parlb12.TabIndex = 121
        '
        't_parlb10
        '
        Me.t_parlb10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parlb10.Location = New System.Drawing.Point(186, 167)
        Me.t_parlb10.MaxLength = 60
        Me.t_parlb10.Name = "t_parlb10"
        Me.t_parlb10.Size = New System.Drawing.Size(71, 20)
        Me.t_parlb10.TabIndex = 119
        '
        't_capitale
        '
        Me.t_capitale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_capitale.Location = New System.Drawing.Point(186, 144)
        Me.t_capitale.MaxLength = 60
        Me.t_capitale.Name = "t_capitale"
        Me.t_capitale.Size = New System.Drawing.Size(71, 20)
        Me.t_capitale.TabIndex = 118
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(340, 193)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(104, 13)
        Me.Label72.TabIndex = 140
        Me.Label72.Text = "Commissioni % (Out):"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(340, 170)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(96, 13)
        Me.Label73.TabIndex = 138
        Me.Label73.Text = "Commissioni % (In):"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(18, 193)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(120, 13)
        Me.Label76.TabIndex = 132
        Me.Label76.Text = "Commissioni Fisse (Out):"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(18, 170)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(112, 13)
        Me.Label77.TabIndex = 130
        Me.Label77.Text = "Commissioni Fisse (In):"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(18, 147)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(98, 13)
        Me.Label78.TabIndex = 128
        Me.Label78.Text = "Capitale Iniziale (€):"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(18, 100)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(122, 13)
        Me.Label80.TabIndex = 124
        Me.Label80.Text = "Probabilità di Mutazione:"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(18, 77)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(120, 13)
        Me.Label81.TabIndex = 122
        Me.Label81.Text = "Probabilità di Crossover:"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(18, 54)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(161, 13)
        Me.Label82.TabIndex = 120
        Me.Label82.Text = "Numero Massimo di Generazioni:"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(18, 31)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(156, 13)
        Me.Label83.TabIndex = 118
        Me.Label83.Text = "Numero Individui (Popolazione):"
        '
        'PictureBox19
        '
        Me.PictureBox19.Image = My.Resources.Resources.Taskp
        Me.PictureBox19.Location = New System.Drawing.Point(16, 8)
        Me.PictureBox19.Name = "PictureBox19"
        Me.PictureBox19.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox19.TabIndex = 5
        Me.PictureBox19.TabStop = False
        '
        'GroupBox15
        '
        Me.GroupBox15.Location = New System.Drawing.Point(16, 26)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(593, 3)
        Me.GroupBox15.TabIndex = 1
        Me.GroupBox15.TabStop = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(36, 7)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(249, 19)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "Opzioni dell'Algoritmo Genetico"
        '
        'p08GraficiLineari
        '
        Me.p08GraficiLineari.Controls.Add(Me.SvuotaLTitoli)
        Me.p08GraficiLineari.Controls.Add(Me.LoadLTitoli)
        Me.p08GraficiLineari.Controls.Add(Me.SaveLTitoli)
        Me.p08GraficiLineari.Controls.Add(Me.ColorT12)
        Me.p08GraficiLineari.Controls.Add(Me.ScegliT12)
        Me.p08GraficiLineari.Controls.Add(Me.t_Titolo12)
        Me.p08GraficiLineari.Controls.Add(Me.ColorT11)
        Me.p08GraficiLineari.Controls.Add(Me.ScegliT11)
        Me.p08GraficiLineari.Controls.Add(Me.t_Titolo11)
        Me.p08GraficiLineari.Controls.Add(Me.ColorT10)
        Me.p08GraficiLineari.Controls.Add(Me.ScegliT10)
        Me.p08GraficiLineari.Controls.Add(Me.t_Titolo10)
        Me.p08GraficiLineari.Controls.Add(Me.ColorT9)
        Me.p08GraficiLineari.Controls.Add(Me.ScegliT9)
        Me.p08GraficiLineari.Controls.Add(Me.t_Titolo9)
        Me.p08GraficiLineari.Controls.Add(Me.ColorT8)
        Me.p08GraficiLineari.Controls.Add(Me.ScegliT8)
        Me.p08GraficiLineari.Controls.Add(Me.t_Titolo8)
        Me.p08GraficiLineari.Controls.Add(Me.ColorT7)
        Me.p08GraficiLineari.Controls.Add(Me.ScegliT7)
        Me.p08GraficiLineari.Controls.Add(Me.t_Titolo7)
        Me.p08GraficiLineari.Controls.Add(Me.ColorT6)
        Me.p08GraficiLineari.Controls.Add(Me.ScegliT6)
        Me.p08GraficiLineari.Controls.Add(Me.t_Titolo6)
        Me.p08GraficiLineari.Controls.Add(Me.ColorT5)
        Me.p08GraficiLineari.Controls.Add(Me.ScegliT5)
        Me.p08GraficiLineari.Controls.Add(Me.t_Titolo5)
        Me.p08GraficiLineari.Controls.Add(Me.ColorT4)
        Me.p08GraficiLineari.Controls.Add(Me.ScegliT4)
        Me.p08GraficiLineari.Controls.Add(Me.t_Titolo4)
        Me.p08GraficiLineari.Controls.Add(Me.ColorT3)
        Me.p08GraficiLineari.Controls.Add(Me.ScegliT3)
        Me.p08GraficiLineari.Controls.Add(Me.t_Titolo3)
        Me.p08GraficiLineari.Controls.Add(Me.ColorT2)
        Me.p08GraficiLineari.Controls.Add(Me.ScegliT2)
        Me.p08GraficiLineari.Controls.Add(Me.t_Titolo2)
        Me.p08GraficiLineari.Controls.Add(Me.ColorT1)
        Me.p08GraficiLineari.Controls.Add(Me.ScegliT1)
        Me.p08GraficiLineari.Controls.Add(Me.t_Titolo1)
        Me.p08GraficiLineari.Controls.Add(Me.Label74)
        Me.p08GraficiLineari.Controls.Add(Me.PictureBox17)
        Me.p08GraficiLineari.Controls.Add(Me.GroupBox13)
        Me.p08GraficiLineari.Controls.Add(Me.Label23)
        Me.p08GraficiLineari.Location = New System.Drawing.Point(1000, 51)
        Me.p08GraficiLineari.Name = "p08GraficiLineari"
        Me.p08GraficiLineari.Size = New System.Drawing.Size(624, 508)
        Me.p08GraficiLineari.TabIndex = 10
        '
        'SvuotaLTitoli
        '
        Me.SvuotaLTitoli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SvuotaLTitoli.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SvuotaLTitoli.Location = New System.Drawing.Point(207, 400)
        Me.SvuotaLTitoli.Name = "SvuotaLTitoli"
        Me.SvuotaLTitoli.Size = New System.Drawing.Size(210, 24)
        Me.SvuotaLTitoli.TabIndex = 111
        Me.SvuotaLTitoli.Text = "Svuota la Lista Titoli da graficare"
        Me.SvuotaLTitoli.UseVisualStyleBackColor = True
        '
        'LoadLTitoli
        '
        Me.LoadLTitoli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoadLTitoli.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LoadLTitoli.Location = New System.Drawing.Point(207, 432)
        Me.LoadLTitoli.Name = "LoadLTitoli"
        Me.LoadLTitoli.Size = New System.Drawing.Size(210, 24)
        Me.LoadLTitoli.TabIndex = 112
        Me.LoadLTitoli.Text = "Carica la Lista Titoli da File Modello"
        Me.LoadLTitoli.UseVisualStyleBackColor = True
        '
        'SaveLTitoli
        '
        Me.SaveLTitoli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveLTitoli.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveLTitoli.Location = New System.Drawing.Point(207, 464)
        Me.SaveLTitoli.Name = "SaveLTitoli"
        Me.SaveLTitoli.Size = New System.Drawing.Size(210, 24)
        Me.SaveLTitoli.TabIndex = 113
        Me.SaveLTitoli.Text = "Salva la Lista Titoli su File Modello"
        Me.SaveLTitoli.UseVisualStyleBackColor = True
        '
        'ColorT12
        '
        Me.ColorT12.BackColor = System.Drawing.Color.Black
        Me.ColorT12.Location = New System.Drawing.Point(550, 359)
        Me.ColorT12.Name = "ColorT12"
        Me.ColorT12.Size = New System.Drawing.Size(49, 21)
        Me.ColorT12.TabIndex = 110
        Me.ColorT12.UseVisualStyleBackColor = False
        '
        'ScegliT12
        '
        Me.ScegliT12.Location = New System.Drawing.Point(40, 359)
        Me.ScegliT12.Name = "ScegliT12"
        Me.ScegliT12.Size = New System.Drawing.Size(63, 21)
        Me.ScegliT12.TabIndex = 108
        Me.ScegliT12.Text = "Scegli"
        Me.ScegliT12.UseVisualStyleBackColor = True
        '
        't_Titolo12
        '
        Me.t_Titolo12.Location = New System.Drawing.Point(114, 360)
        Me.t_Titolo12.Name = "t_Titolo12"
        Me.t_Titolo12.ReadOnly = True
        Me.t_Titolo12.Size = New System.Drawing.Size(421, 20)
        Me.t_Titolo12.TabIndex = 109
        '
        'ColorT11
        '
        Me.ColorT11.BackColor = System.Drawing.Color.Black
        Me.ColorT11.Location = New System.Drawing.Point(550, 332)
        Me.ColorT11.Name = "ColorT11"
        Me.ColorT11.Size = New System.Drawing.Size(49, 21)
        Me.ColorT11.TabIndex = 107
        Me.ColorT11.UseVisualStyleBackColor = False
        '
        'ScegliT11
        '
        Me.ScegliT11.Location = New System.Drawing.Point(40, 332)
        Me.ScegliT11.Name = "ScegliT11"
        Me.ScegliT11.Size = New System.Drawing.Size(63, 21)
        Me.ScegliT11.TabIndex = 105
        Me.ScegliT11.Text = "Scegli"
        Me.ScegliT11.UseVisualStyleBackColor = True
        '
        't_Titolo11
        '
        Me.t_Titolo11.Location = New System.Drawing.Point(114, 333)
        Me.t_Titolo11.Name = "t_Titolo11"
        Me.t_Titolo11.ReadOnly = True
        Me.t_Titolo11.Size = New System.Drawing.Size(421, 20)
        Me.t_Titolo11.TabIndex = 106
        '
        'ColorT10
        '
        Me.ColorT10.BackColor = System.Drawing.Color.Black
        Me.ColorT10.Location = New System.Drawing.Point(550, 305)
        Me.ColorT10.Name = "ColorT10"
        Me.ColorT10.Size = New System.Drawing.Size(49, 21)
        Me.ColorT10.TabIndex = 104
        Me.ColorT10.UseVisualStyleBackColor = False
        '
        'ScegliT10
        '
        Me.ScegliT10.Location = New System.Drawing.Point(40, 305)
        Me.ScegliT10.Name = "ScegliT10"
        Me.ScegliT10.Size = New System.Drawing.Size(63, 21)
        Me.ScegliT10.TabIndex = 102
        Me.ScegliT10.Text = "Scegli"
        Me.ScegliT10.UseVisualStyleBackColor = True
        '
        't_Titolo10
        '
        Me.t_Titolo10.Location = New System.Drawing.Point(114, 306)
        Me.t_Titolo10.Name = "t_Titolo10"
        Me.t_Titolo10.ReadOnly = True
        Me.t_Titolo10.Size = New System.Drawing.Size(421, 20)
        Me.t_Titolo10.TabIndex = 103
        '
        'ColorT9
        '
        Me.ColorT9.BackColor = System.Drawing.Color.Black
        Me.ColorT9.Location = New System.Drawing.Point(550, 278)
        Me.ColorT9.Name = "ColorT9"
        Me.ColorT9.Size = New System.Drawing.Size(49, 21)
        Me.ColorT9.TabIndex = 101
        Me.ColorT9.UseVisualStyleBackColor = False
        '
        'ScegliT9
        '
        Me.ScegliT9.Location = New System.Drawing.Point(40, 278)
        Me.ScegliT9.Name = "ScegliT9"
        Me.ScegliT9.Size = New System.Drawing.Size(63, 21)
        Me.ScegliT9.TabIndex = 99
        Me.ScegliT9.Text = "Scegli"
        Me.ScegliT9.UseVisualStyleBackColor = True
        '
        't_Titolo9
        '
        Me.t_Titolo9.Location = New System.Drawing.Point(114, 279)
        Me.t_Titolo9.Name = "t_Titolo9"
        Me.t_Titolo9.ReadOnly = True
        Me.t_Titolo9.Size = New System.Drawing.Size(421, 20)
        Me.t_Titolo9.TabIndex = 100
        '
        'ColorT8
        '
        Me.ColorT8.BackColor = System.Drawing.Color.Black
        Me.ColorT8.Location = New System.Drawing.Point(550, 251)
        Me.ColorT8.Name = "ColorT8"
        Me.ColorT8.Size = New System.Drawing.Size(49, 21)
        Me.ColorT8.TabIndex = 98
        Me.ColorT8.UseVisualStyleBackColor = False
        '
        'ScegliT8
        '
        Me.ScegliT8.Location = New System.Drawing.Point(40, 251)
        Me.ScegliT8.Name = "ScegliT8"
        Me.ScegliT8.Size = New System.Drawing.Size(63, 21)
        Me.ScegliT8.TabIndex = 96
        Me.ScegliT8.Text = "Scegli"
        Me.ScegliT8.UseVisualStyleBackColor = True
        '
        't_Titolo8
        '
        Me.t_Titolo8.Location = New System.Drawing.Point(114, 252)
        Me.t_Titolo8.Name = "t_Titolo8"
        Me.t_Titolo8.ReadOnly = True
        Me.t_Titolo8.Size = New System.Drawing.Size(421, 20)
        Me.t_Titolo8.TabIndex = 97
        '
        'ColorT7
        '
        Me.ColorT7.BackColor = System.Drawing.Color.Black
        Me.ColorT7.Location = New System.Drawing.Point(550, 224)
        Me.ColorT7.Name = "ColorT7"
        Me.ColorT7.Size = New System.Drawing.Size(49, 21)
        Me.ColorT7.TabIndex = 95
        Me.ColorT7.UseVisualStyleBackColor = False
        '
        'ScegliT7
        '
        Me.ScegliT7.Location = New System.Drawing.Point(40, 224)
        Me.ScegliT7.Name = "ScegliT7"
        Me.ScegliT7.Size = New System.Drawing.Size(63, 21)
        Me.ScegliT7.TabIndex = 93
        Me.ScegliT7.Text = "Scegli"
        Me.ScegliT7.UseVisualStyleBackColor = True
        '
        't_Titolo7
        '
        Me.t_Titolo7.Location = New System.Drawing.Point(114, 225)
        Me.t_Titolo7.Name = "t_Titolo7"
        Me.t_Titolo7.ReadOnly = True
        Me.t_Titolo7.Size = New System.Drawing.Size(421, 20)
        Me.t_Titolo7.TabIndex = 94
        '
        'ColorT6
        '
        Me.ColorT6.BackColor = System.Drawing.Color.Black
        Me.ColorT6.Location = New System.Drawing.Point(550, 197)
        Me.ColorT6.Name = "ColorT6"
        Me.ColorT6.Size = New System.Drawing.Size(49, 21)
        Me.ColorT6.TabIndex = 92
        Me.ColorT6.UseVisualStyleBackColor = False
        '
        'ScegliT6
        '
        Me.ScegliT6.Location = New System.Drawing.Point(40, 197)
        Me.ScegliT6.Name = "ScegliT6"
        Me.ScegliT6.Size = New System.Drawing.Size(63, 21)
        Me.ScegliT6.TabIndex = 90
        Me.ScegliT6.Text = "Scegli"
        Me.ScegliT6.UseVisualStyleBackColor = True
        '
        't_Titolo6
        '
        Me.t_Titolo6.Location = New System.Drawing.Point(114, 198)
        Me.t_Titolo6.Name = "t_Titolo6"
        Me.t_Titolo6.ReadOnly = True
        Me.t_Titolo6.Size = New System.Drawing.Size(421, 20)
        Me.t_Titolo6.TabIndex = 91
        '
        'ColorT5
        '
        Me.ColorT5.BackColor = System.Drawing.Color.Black
        Me.ColorT5.Location = New System.Drawing.Point(550, 170)
        Me.ColorT5.Name = "ColorT5"
        Me.ColorT5.Size = New System.Drawing.Size(49, 21)
        Me.ColorT5.TabIndex = 89
        Me.ColorT5.UseVisualStyleBackColor = False
        '
        'ScegliT5
        '
        Me.ScegliT5.Location = New System.Drawing.Point(40, 170)
        Me.ScegliT5.Name = "ScegliT5"
        Me.ScegliT5.Size = New System.Drawing.Size(63, 21)
        Me.ScegliT5.TabIndex = 87
        Me.ScegliT5.Text = "Scegli"
        Me.ScegliT5.UseVisualStyleBackColor = True
        '
        't_Titolo5
        '
        Me.t_Titolo5.Location = New System.Drawing.Point(114, 171)
        Me.t_Titolo5.Name = "t_Titolo5"
        Me.t_Titolo5.ReadOnly = True
        Me.t_Titolo5.Size = New System.Drawing.Size(421, 20)
        Me.t_Titolo5.TabIndex = 88
        '
        'ColorT4
        '
        Me.ColorT4.BackColor = System.Drawing.Color.Black
        Me.ColorT4.Location = New System.Drawing.Point(550, 144)
        Me.ColorT4.Name = "ColorT4"
        Me.ColorT4.Size = New System.Drawing.Size(49, 21)
        Me.ColorT4.TabIndex = 86
        Me.ColorT4.UseVisualStyleBackColor = False
        '
        'ScegliT4
        '
        Me.ScegliT4.Location = New System.Drawing.Point(40, 144)
        Me.ScegliT4.Name = "ScegliT4"
        Me.ScegliT4.Size = New System.Drawing.Size(63, 21)
        Me.ScegliT4.TabIndex = 84
        Me.ScegliT4.Text = "Scegli"
        Me.ScegliT4.UseVisualStyleBackColor = True
        '
        't_Titolo4
        '
        Me.t_Titolo4.Location = New System.Drawing.Point(114, 145)
        Me.t_Titolo4.Name = "t_Titolo4"
        Me.t_Titolo4.ReadOnly = True
        Me.t_Titolo4.Size = New System.Drawing.Size(421, 20)
        Me.t_Titolo4.TabIndex = 85
        '
        'ColorT3
        '
        Me.ColorT3.BackColor = System.Drawing.Color.Black
        Me.ColorT3.Location = New System.Drawing.Point(550, 117)
        Me.ColorT3.Name = "ColorT3"
        Me.ColorT3.Size = New System.Drawing.Size(49, 21)
        Me.ColorT3.TabIndex = 83
        Me.ColorT3.UseVisualStyleBackColor = False
        '
        'ScegliT3
        '
        Me.ScegliT3.Location = New System.Drawing.Point(40, 117)
        Me.ScegliT3.Name = "ScegliT3"
        Me.ScegliT3.Size = New System.Drawing.Size(63, 21)
        Me.ScegliT3.TabIndex = 81
        Me.ScegliT3.Text = "Scegli"
        Me.ScegliT3.UseVisualStyleBackColor = True
        '
        't_Titolo3
        '
        Me.t_Titolo3.Location = New System.Drawing.Point(114, 118)
        Me.t_Titolo3.Name = "t_Titolo3"
        Me.t_Titolo3.ReadOnly = True
        Me.t_Titolo3.Size = New System.Drawing.Size(421, 20)
        Me.t_Titolo3.TabIndex = 82
        '
        'ColorT2
        '
        Me.ColorT2.BackColor = System.Drawing.Color.Black
        Me.ColorT2.Location = New System.Drawing.Point(550, 90)
        Me.ColorT2.Name = "ColorT2"
        Me.ColorT2.Size = New System.Drawing.Size(49, 21)
        Me.ColorT2.TabIndex = 80
        Me.ColorT2.UseVisualStyleBackColor = False
        '
        'ScegliT2
        '
        Me.ScegliT2.Location = New System.Drawing.Point(40, 90)
        Me.ScegliT2.Name = "ScegliT2"
        Me.ScegliT2.Size = New System.Drawing.Size(63, 21)
        Me.ScegliT2.TabIndex = 78
        Me.ScegliT2.Text = "Scegli"
        Me.ScegliT2.UseVisualStyleBackColor = True
        '
        't_Titolo2
        '
        Me.t_Titolo2.Location = New System.Drawing.Point(114, 91)
        Me.t_Titolo2.Name = "t_Titolo2"
        Me.t_Titolo2.ReadOnly = True
        Me.t_Titolo2.Size = New System.Drawing.Size(421, 20)
        Me.t_Titolo2.TabIndex = 79
        '
        'ColorT1
        '
        Me.ColorT1.BackColor = System.Drawing.Color.Black
        Me.ColorT1.Location = New System.Drawing.Point(550, 63)
        Me.ColorT1.Name = "ColorT1"
        Me.ColorT1.Size = New System.Drawing.Size(49, 21)
        Me.ColorT1.TabIndex = 77
        Me.ColorT1.UseVisualStyleBackColor = False
        '
        'ScegliT1
        '
        Me.ScegliT1.Location = New System.Drawing.Point(40, 63)
        Me.ScegliT1.Name = "ScegliT1"
        Me.ScegliT1.Size = New System.Drawing.Size(63, 21)
    End Sub
End Class
