Partial Public Class f_opzioni
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_opzioni))
        Me.ScegliT1.TabIndex = 75
        Me.ScegliT1.Text = "Scegli"
        Me.ScegliT1.UseVisualStyleBackColor = True
        Me.t_Titolo1.Location = New System.Drawing.Point(114, 64)
        Me.t_Titolo1.Name = "t_Titolo1"
        Me.t_Titolo1.ReadOnly = True
        Me.t_Titolo1.Size = New System.Drawing.Size(421, 20)
        Me.t_Titolo1.TabIndex = 76
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(37, 42)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(133, 13)
        Me.Label74.TabIndex = 13
        Me.Label74.Text = "Lista dei Titoli da graficare:"
        Me.PictureBox17.Image = My.Resources.Resources.Gmultipli
        Me.PictureBox17.Location = New System.Drawing.Point(16, 8)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox17.TabIndex = 5
        Me.PictureBox17.TabStop = False
        Me.GroupBox13.Location = New System.Drawing.Point(16, 26)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(593, 3)
        Me.GroupBox13.TabIndex = 1
        Me.GroupBox13.TabStop = False
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(36, 7)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(262, 19)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Opzioni dei Grafici Lineari Multipli"
        Me.p07GraficiAvanzati.Controls.Add(Me.c_spessf)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label59)
        Me.p07GraficiAvanzati.Controls.Add(Me.Colorf)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label60)
        Me.p07GraficiAvanzati.Controls.Add(Me.c_indicatoref)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label61)
        Me.p07GraficiAvanzati.Controls.Add(Me.c_tipof)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label62)
        Me.p07GraficiAvanzati.Controls.Add(Me.c_periodof)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label63)
        Me.p07GraficiAvanzati.Controls.Add(Me.c_spesst)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label58)
        Me.p07GraficiAvanzati.Controls.Add(Me.Colort)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label55)
        Me.p07GraficiAvanzati.Controls.Add(Me.c_indicatoret)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label54)
        Me.p07GraficiAvanzati.Controls.Add(Me.c_tipot)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label53)
        Me.p07GraficiAvanzati.Controls.Add(Me.c_periodot)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label51)
        Me.p07GraficiAvanzati.Controls.Add(Me.buttvisualf)
        Me.p07GraficiAvanzati.Controls.Add(Me.buttcolorf)
        Me.p07GraficiAvanzati.Controls.Add(Me.buttlayoutf)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label47)
        Me.p07GraficiAvanzati.Controls.Add(Me.ch_GraficoUsaModelloPredefinito)
        Me.p07GraficiAvanzati.Controls.Add(Me.ch_GraficoScreenDefault)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label57)
        Me.p07GraficiAvanzati.Controls.Add(Me.t_GraficoRefreshCiclicoSecondi)
        Me.p07GraficiAvanzati.Controls.Add(Me.ch_GraficoRefreshCiclico)
        Me.p07GraficiAvanzati.Controls.Add(Me.ch_GraficoScrollWZoom)
        Me.p07GraficiAvanzati.Controls.Add(Me.PictureBox27)
        Me.p07GraficiAvanzati.Controls.Add(Me.GroupBox25)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label56)
        Me.p07GraficiAvanzati.Controls.Add(Me.buttvisualt)
        Me.p07GraficiAvanzati.Controls.Add(Me.buttcolort)
        Me.p07GraficiAvanzati.Controls.Add(Me.buttlayoutt)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label48)
        Me.p07GraficiAvanzati.Controls.Add(Me.PictureBox26)
        Me.p07GraficiAvanzati.Controls.Add(Me.GroupBox24)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label49)
        Me.p07GraficiAvanzati.Controls.Add(Me.PictureBox16)
        Me.p07GraficiAvanzati.Controls.Add(Me.GroupBox12)
        Me.p07GraficiAvanzati.Controls.Add(Me.Label22)
        Me.p07GraficiAvanzati.Location = New System.Drawing.Point(1000, 51)
        Me.p07GraficiAvanzati.Name = "p07GraficiAvanzati"
        Me.p07GraficiAvanzati.Size = New System.Drawing.Size(624, 508)
        Me.p07GraficiAvanzati.TabIndex = 9
        Me.c_spessf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_spessf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_spessf.FormattingEnabled = True
        Me.c_spessf.Location = New System.Drawing.Point(399, 393)
        Me.c_spessf.MaxDropDownItems = 24
        Me.c_spessf.MaxLength = 60
        Me.c_spessf.Name = "c_spessf"
        Me.c_spessf.Size = New System.Drawing.Size(63, 21)
        Me.c_spessf.TabIndex = 71
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(346, 397)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(54, 13)
        Me.Label59.TabIndex = 68
        Me.Label59.Text = "Spessore:"
        Me.Colorf.BackColor = System.Drawing.Color.Black
        Me.Colorf.Location = New System.Drawing.Point(216, 393)
        Me.Colorf.Name = "Colorf"
        Me.Colorf.Size = New System.Drawing.Size(69, 21)
        Me.Colorf.TabIndex = 70
        Me.Colorf.UseVisualStyleBackColor = False
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(84, 396)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(105, 13)
        Me.Label60.TabIndex = 66
        Me.Label60.Text = "Colore Nuove Entità:"
        Me.c_indicatoref.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_indicatoref.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_indicatoref.FormattingEnabled = True
        Me.c_indicatoref.Location = New System.Drawing.Point(216, 450)
        Me.c_indicatoref.MaxDropDownItems = 24
        Me.c_indicatoref.MaxLength = 60
        Me.c_indicatoref.Name = "c_indicatoref"
        Me.c_indicatoref.Size = New System.Drawing.Size(120, 21)
        Me.c_indicatoref.TabIndex = 74
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(84, 453)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(57, 13)
        Me.Label61.TabIndex = 64
        Me.Label61.Text = "Indicatore:"
        Me.c_tipof.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_tipof.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_tipof.FormattingEnabled = True
        Me.c_tipof.Location = New System.Drawing.Point(377, 421)
        Me.c_tipof.MaxDropDownItems = 24
        Me.c_tipof.MaxLength = 60
        Me.c_tipof.Name = "c_tipof"
        Me.c_tipof.Size = New System.Drawing.Size(120, 21)
        Me.c_tipof.TabIndex = 73
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(346, 426)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(31, 13)
        Me.Label62.TabIndex = 62
        Me.Label62.Text = "Tipo:"
        Me.c_periodof.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_periodof.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_periodof.FormattingEnabled = True
        Me.c_periodof.Location = New System.Drawing.Point(216, 421)
        Me.c_periodof.MaxDropDownItems = 24
        Me.c_periodof.MaxLength = 60
        Me.c_periodof.Name = "c_periodof"
        Me.c_periodof.Size = New System.Drawing.Size(120, 21)
        Me.c_periodof.TabIndex = 72
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(84, 424)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(100, 13)
        Me.Label63.TabIndex = 60
        Me.Label63.Text = "Periodo del Grafico:"
        Me.c_spesst.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_spesst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_spesst.FormattingEnabled = True
        Me.c_spesst.Location = New System.Drawing.Point(399, 221)
        Me.c_spesst.MaxDropDownItems = 24
        Me.c_spesst.MaxLength = 60
        Me.c_spesst.Name = "c_spesst"
        Me.c_spesst.Size = New System.Drawing.Size(63, 21)
        Me.c_spesst.TabIndex = 63
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(346, 225)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(54, 13)
        Me.Label58.TabIndex = 58
        Me.Label58.Text = "Spessore:"
        Me.Colort.BackColor = System.Drawing.Color.Black
        Me.Colort.Location = New System.Drawing.Point(216, 221)
        Me.Colort.Name = "Colort"
        Me.Colort.Size = New System.Drawing.Size(69, 21)
        Me.Colort.TabIndex = 62
        Me.Colort.UseVisualStyleBackColor = False
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(84, 224)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(105, 13)
        Me.Label55.TabIndex = 55
        Me.Label55.Text = "Colore Nuove Entità:"
        Me.c_indicatoret.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_indicatoret.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_indicatoret.FormattingEnabled = True
        Me.c_indicatoret.Location = New System.Drawing.Point(216, 278)
        Me.c_indicatoret.MaxDropDownItems = 24
        Me.c_indicatoret.MaxLength = 60
        Me.c_indicatoret.Name = "c_indicatoret"
        Me.c_indicatoret.Size = New System.Drawing.Size(120, 21)
        Me.c_indicatoret.TabIndex = 66
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(84, 281)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(57, 13)
        Me.Label54.TabIndex = 53
        Me.Label54.Text = "Indicatore:"
        Me.c_tipot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_tipot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_tipot.FormattingEnabled = True
        Me.c_tipot.Location = New System.Drawing.Point(377, 249)
        Me.c_tipot.MaxDropDownItems = 24
        Me.c_tipot.MaxLength = 60
        Me.c_tipot.Name = "c_tipot"
        Me.c_tipot.Size = New System.Drawing.Size(120, 21)
        Me.c_tipot.TabIndex = 65
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(346, 254)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(31, 13)
        Me.Label53.TabIndex = 51
        Me.Label53.Text = "Tipo:"
        Me.c_periodot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_periodot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_periodot.FormattingEnabled = True
        Me.c_periodot.Location = New System.Drawing.Point(216, 249)
        Me.c_periodot.MaxDropDownItems = 24
        Me.c_periodot.MaxLength = 60
        Me.c_periodot.Name = "c_periodot"
        Me.c_periodot.Size = New System.Drawing.Size(120, 21)
        Me.c_periodot.TabIndex = 64
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(84, 252)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(100, 13)
        Me.Label51.TabIndex = 48
        Me.Label51.Text = "Periodo del Grafico:"
        Me.buttvisualf.ForeColor = System.Drawing.Color.Blue
        Me.buttvisualf.Location = New System.Drawing.Point(468, 361)
        Me.buttvisualf.Name = "buttvisualf"
        Me.buttvisualf.Size = New System.Drawing.Size(120, 24)
        Me.buttvisualf.TabIndex = 69
        Me.buttvisualf.Text = "Visualizzazioni"
        Me.buttvisualf.UseVisualStyleBackColor = True
        Me.buttcolorf.ForeColor = System.Drawing.Color.Blue
        Me.buttcolorf.Location = New System.Drawing.Point(342, 361)
        Me.buttcolorf.Name = "buttcolorf"
        Me.buttcolorf.Size = New System.Drawing.Size(120, 24)
        Me.buttcolorf.TabIndex = 68
        Me.buttcolorf.Text = "Aspetto e Colori"
        Me.buttcolorf.UseVisualStyleBackColor = True
        Me.buttlayoutf.ForeColor = System.Drawing.Color.Blue
        Me.buttlayoutf.Location = New System.Drawing.Point(216, 361)
        Me.buttlayoutf.Name = "buttlayoutf"
        Me.buttlayoutf.Size = New System.Drawing.Size(120, 24)
        Me.buttlayoutf.TabIndex = 67
        Me.buttlayoutf.Text = "Layout ed Aree"
        Me.buttlayoutf.UseVisualStyleBackColor = True
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(84, 367)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(112, 13)
        Me.Label47.TabIndex = 44
        Me.Label47.Text = "Imposta le Preferenze:"
        Me.ch_GraficoUsaModelloPredefinito.AutoSize = True
        Me.ch_GraficoUsaModelloPredefinito.Location = New System.Drawing.Point(40, 109)
        Me.ch_GraficoUsaModelloPredefinito.Name = "ch_GraficoUsaModelloPredefinito"
        Me.ch_GraficoUsaModelloPredefinito.Size = New System.Drawing.Size(330, 17)
        Me.ch_GraficoUsaModelloPredefinito.TabIndex = 58
        Me.ch_GraficoUsaModelloPredefinito.Text = "All'apertura utilizza il Modello Grafico Predefinito del Titolo/Fondo"
        Me.ch_GraficoUsaModelloPredefinito.UseVisualStyleBackColor = True
        Me.ch_GraficoScreenDefault.AutoSize = True
        Me.ch_GraficoScreenDefault.Location = New System.Drawing.Point(40, 86)
        Me.ch_GraficoScreenDefault.Name = "ch_GraficoScreenDefault"
        Me.ch_GraficoScreenDefault.Size = New System.Drawing.Size(494, 17)
        Me.ch_GraficoScreenDefault.TabIndex = 57
        Me.ch_GraficoScreenDefault.Text = "All'apertura seleziona per default la Visualizzazione Ottimizzata per i Titoli in" & _
    "vece di quella per i Fondi"
        Me.ch_GraficoScreenDefault.UseVisualStyleBackColor = True
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(295, 65)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(44, 13)
        Me.Label57.TabIndex = 40
        Me.Label57.Text = "secondi"
        Me.t_GraficoRefreshCiclicoSecondi.Location = New System.Drawing.Point(242, 62)
        Me.t_GraficoRefreshCiclicoSecondi.Name = "t_GraficoRefreshCiclicoSecondi"
        Me.t_GraficoRefreshCiclicoSecondi.Size = New System.Drawing.Size(47, 20)
        Me.t_GraficoRefreshCiclicoSecondi.TabIndex = 56
        Me.ch_GraficoRefreshCiclico.AutoSize = True
        Me.ch_GraficoRefreshCiclico.Location = New System.Drawing.Point(40, 64)
        Me.ch_GraficoRefreshCiclico.Name = "ch_GraficoRefreshCiclico"
        Me.ch_GraficoRefreshCiclico.Size = New System.Drawing.Size(196, 17)
        Me.ch_GraficoRefreshCiclico.TabIndex = 55
        Me.ch_GraficoRefreshCiclico.Text = "Refresh Automatico del Grafico ogni"
        Me.ch_GraficoRefreshCiclico.UseVisualStyleBackColor = True
        Me.ch_GraficoScrollWZoom.AutoSize = True
        Me.ch_GraficoScrollWZoom.Location = New System.Drawing.Point(40, 41)
        Me.ch_GraficoScrollWZoom.Name = "ch_GraficoScrollWZoom"
        Me.ch_GraficoScrollWZoom.Size = New System.Drawing.Size(437, 17)
        Me.ch_GraficoScrollWZoom.TabIndex = 54
        Me.ch_GraficoScrollWZoom.Text = "Associa alla Rotella del Mouse il comando di Zoom invece del comando di Sposta Vi" & _
    "sta"
        Me.ch_GraficoScrollWZoom.UseVisualStyleBackColor = True
        Me.PictureBox27.Image = My.Resources.Resources.Grafico1
        Me.PictureBox27.Location = New System.Drawing.Point(16, 331)
        Me.PictureBox27.Name = "PictureBox27"
        Me.PictureBox27.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox27.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox27.TabIndex = 30
        Me.PictureBox27.TabStop = False
        Me.GroupBox25.Location = New System.Drawing.Point(16, 349)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(593, 3)
        Me.GroupBox25.TabIndex = 29
        Me.GroupBox25.TabStop = False
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(36, 330)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(430, 19)
        Me.Label56.TabIndex = 28
        Me.Label56.Text = "Preferenze della Visualizzazione Ottimizzata per i Fondi"
        Me.buttvisualt.ForeColor = System.Drawing.Color.Blue
        Me.buttvisualt.Location = New System.Drawing.Point(468, 189)
        Me.buttvisualt.Name = "buttvisualt"
        Me.buttvisualt.Size = New System.Drawing.Size(120, 24)
        Me.buttvisualt.TabIndex = 61
        Me.buttvisualt.Text = "Visualizzazioni"
        Me.buttvisualt.UseVisualStyleBackColor = True
        Me.buttcolort.ForeColor = System.Drawing.Color.Blue
        Me.buttcolort.Location = New System.Drawing.Point(342, 189)
        Me.buttcolort.Name = "buttcolort"
        Me.buttcolort.Size = New System.Drawing.Size(120, 24)
        Me.buttcolort.TabIndex = 60
        Me.buttcolort.Text = "Aspetto e Colori"
        Me.buttcolort.UseVisualStyleBackColor = True
        Me.buttlayoutt.ForeColor = System.Drawing.Color.Blue
        Me.buttlayoutt.Location = New System.Drawing.Point(216, 189)
        Me.buttlayoutt.Name = "buttlayoutt"
        Me.buttlayoutt.Size = New System.Drawing.Size(120, 24)
        Me.buttlayoutt.TabIndex = 59
        Me.buttlayoutt.Text = "Layout ed Aree"
        Me.buttlayoutt.UseVisualStyleBackColor = True
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(84, 195)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(112, 13)
        Me.Label48.TabIndex = 13
        Me.Label48.Text = "Imposta le Preferenze:"
        Me.PictureBox26.Image = My.Resources.Resources.GraficoJC1
        Me.PictureBox26.Location = New System.Drawing.Point(16, 159)
        Me.PictureBox26.Name = "PictureBox26"
        Me.PictureBox26.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox26.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox26.TabIndex = 11
        Me.PictureBox26.TabStop = False
        Me.GroupBox24.Location = New System.Drawing.Point(16, 177)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(593, 3)
        Me.GroupBox24.TabIndex = 10
        Me.GroupBox24.TabStop = False
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(36, 158)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(423, 19)
        Me.Label49.TabIndex = 9
        Me.Label49.Text = "Preferenze della Visualizzazione Ottimizzata per i Titoli"
        Me.PictureBox16.Image = My.Resources.Resources.Taskp
        Me.PictureBox16.Location = New System.Drawing.Point(16, 8)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox16.TabIndex = 5
        Me.PictureBox16.TabStop = False
        Me.GroupBox12.Location = New System.Drawing.Point(16, 26)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(593, 3)
        Me.GroupBox12.TabIndex = 1
        Me.GroupBox12.TabStop = False
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(36, 7)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(218, 19)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Opzioni dei Grafici Avanzati"
        Me.p03Excel.Controls.Add(Me.GroupBox20)
        Me.p03Excel.Controls.Add(Me.t_nomefoglio)
        Me.p03Excel.Controls.Add(Me.Label29)
        Me.p03Excel.Controls.Add(Me.Label41)
        Me.p03Excel.Controls.Add(Me.t_secondiexcel)
        Me.p03Excel.Controls.Add(Me.PictureBox21)
        Me.p03Excel.Controls.Add(Me.GroupBox17)
        Me.p03Excel.Controls.Add(Me.Label32)
        Me.p03Excel.Controls.Add(Me.ch_ripetiexcel)
        Me.p03Excel.Controls.Add(Me.sfogliaexcel)
        Me.p03Excel.Controls.Add(Me.t_fileexcel)
        Me.p03Excel.Controls.Add(Me.PictureBox15)
        Me.p03Excel.Controls.Add(Me.Label24)
        Me.p03Excel.Controls.Add(Me.ch_visoptexcel)
        Me.p03Excel.Controls.Add(Me.GroupBox9)
        Me.p03Excel.Controls.Add(Me.Label25)
        Me.p03Excel.Location = New System.Drawing.Point(1000, 51)
        Me.p03Excel.Name = "p03Excel"
        Me.p03Excel.Size = New System.Drawing.Size(624, 508)
        Me.p03Excel.TabIndex = 5
        Me.GroupBox20.Controls.Add(Me.c_coldiff)
        Me.GroupBox20.Controls.Add(Me.Label40)
        Me.GroupBox20.Controls.Add(Me.caricamodexcel)
        Me.GroupBox20.Controls.Add(Me.salvamodexcel)
        Me.GroupBox20.Controls.Add(Me.c_colvol)
        Me.GroupBox20.Controls.Add(Me.Label39)
        Me.GroupBox20.Controls.Add(Me.c_colmax)
        Me.GroupBox20.Controls.Add(Me.Label38)
        Me.GroupBox20.Controls.Add(Me.c_colmin)
        Me.GroupBox20.Controls.Add(Me.Label37)
        Me.GroupBox20.Controls.Add(Me.c_colopen)
        Me.GroupBox20.Controls.Add(Me.Label36)
        Me.GroupBox20.Controls.Add(Me.c_colclose)
        Me.GroupBox20.Controls.Add(Me.Label34)
        Me.GroupBox20.Controls.Add(Me.c_coldata)
        Me.GroupBox20.Controls.Add(Me.Label33)
        Me.GroupBox20.Controls.Add(Me.c_colticker)
        Me.GroupBox20.Controls.Add(Me.Label35)
        Me.GroupBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox20.Location = New System.Drawing.Point(40, 143)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(554, 277)
        Me.GroupBox20.TabIndex = 59
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Definizione del Foglio di Excel per l'aggiornamento:"
        Me.c_coldiff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_coldiff.FormattingEnabled = True
        Me.c_coldiff.Location = New System.Drawing.Point(437, 103)
        Me.c_coldiff.MaxDropDownItems = 24
        Me.c_coldiff.MaxLength = 60
        Me.c_coldiff.Name = "c_coldiff"
        Me.c_coldiff.Size = New System.Drawing.Size(92, 21)
        Me.c_coldiff.TabIndex = 45
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(22, 106)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(363, 13)
        Me.Label40.TabIndex = 35
        Me.Label40.Text = "Colonna con il campo DIFF (differenza % rispetto al prezzo del giorno prima):"
        Me.caricamodexcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.caricamodexcel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.caricamodexcel.Location = New System.Drawing.Point(301, 245)
        Me.caricamodexcel.Name = "caricamodexcel"
        Me.caricamodexcel.Size = New System.Drawing.Size(210, 24)
        Me.caricamodexcel.TabIndex = 51
        Me.caricamodexcel.Text = "Carica la Definizione da File Modello"
        Me.caricamodexcel.UseVisualStyleBackColor = True
        Me.salvamodexcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.salvamodexcel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.salvamodexcel.Location = New System.Drawing.Point(44, 245)
        Me.salvamodexcel.Name = "salvamodexcel"
        Me.salvamodexcel.Size = New System.Drawing.Size(210, 24)
        Me.salvamodexcel.TabIndex = 50
        Me.salvamodexcel.Text = "Salva la Definizione su File Modello"
        Me.salvamodexcel.UseVisualStyleBackColor = True
        Me.c_colvol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_colvol.FormattingEnabled = True
        Me.c_colvol.Location = New System.Drawing.Point(437, 211)
        Me.c_colvol.MaxDropDownItems = 24
        Me.c_colvol.MaxLength = 60
        Me.c_colvol.Name = "c_colvol"
        Me.c_colvol.Size = New System.Drawing.Size(92, 21)
        Me.c_colvol.TabIndex = 49
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(22, 214)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(254, 13)
        Me.Label39.TabIndex = 31
        Me.Label39.Text = "Colonna con il campo VOLUME (volume giornaliero):"
        Me.c_colmax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_colmax.FormattingEnabled = True
        Me.c_colmax.Location = New System.Drawing.Point(437, 184)
        Me.c_colmax.MaxDropDownItems = 24
        Me.c_colmax.MaxLength = 60
        Me.c_colmax.Name = "c_colmax"
        Me.c_colmax.Size = New System.Drawing.Size(92, 21)
        Me.c_colmax.TabIndex = 48
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(22, 187)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(239, 13)
        Me.Label38.TabIndex = 29
        Me.Label38.Text = "Colonna con il campo MAX (massimo di giornata):"
        Me.c_colmin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_colmin.FormattingEnabled = True
        Me.c_colmin.Location = New System.Drawing.Point(437, 157)
        Me.c_colmin.MaxDropDownItems = 24
        Me.c_colmin.MaxLength = 60
        Me.c_colmin.Name = "c_colmin"
        Me.c_colmin.Size = New System.Drawing.Size(92, 21)
        Me.c_colmin.TabIndex = 47
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(22, 160)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(228, 13)
        Me.Label37.TabIndex = 27
        Me.Label37.Text = "Colonna con il campo MIN (minimo di giornata):"
        Me.c_colopen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_colopen.FormattingEnabled = True
        Me.c_colopen.Location = New System.Drawing.Point(437, 130)
        Me.c_colopen.MaxDropDownItems = 24
        Me.c_colopen.MaxLength = 60
        Me.c_colopen.Name = "c_colopen"
        Me.c_colopen.Size = New System.Drawing.Size(92, 21)
        Me.c_colopen.TabIndex = 46
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(22, 133)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(193, 13)
        Me.Label36.TabIndex = 25
        Me.Label36.Text = "Colonna con il campo OPEN (apertura):"
        Me.c_colclose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_colclose.FormattingEnabled = True
        Me.c_colclose.Location = New System.Drawing.Point(437, 76)
        Me.c_colclose.MaxDropDownItems = 24
        Me.c_colclose.MaxLength = 60
        Me.c_colclose.Name = "c_colclose"
        Me.c_colclose.Size = New System.Drawing.Size(92, 21)
        Me.c_colclose.TabIndex = 44
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(22, 79)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(257, 13)
        Me.Label34.TabIndex = 23
        Me.Label34.Text = "Colonna con il campo CLOSE/LAST (prezzo attuale):"
        Me.c_coldata.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_coldata.FormattingEnabled = True
        Me.c_coldata.Location = New System.Drawing.Point(437, 49)
        Me.c_coldata.MaxDropDownItems = 24
        Me.c_coldata.MaxLength = 60
        Me.c_coldata.Name = "c_coldata"
        Me.c_coldata.Size = New System.Drawing.Size(92, 21)
        Me.c_coldata.TabIndex = 43
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(22, 52)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(316, 13)
        Me.Label33.TabIndex = 21
        Me.Label33.Text = "Colonna con il campo DATA (solo Data senza orario se presente):"
        Me.c_colticker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_colticker.FormattingEnabled = True
        Me.c_colticker.Location = New System.Drawing.Point(437, 22)
        Me.c_colticker.MaxDropDownItems = 24
        Me.c_colticker.MaxLength = 60
        Me.c_colticker.Name = "c_colticker"
        Me.c_colticker.Size = New System.Drawing.Size(92, 21)
        Me.c_colticker.TabIndex = 43
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(22, 25)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(409, 13)
        Me.Label35.TabIndex = 19
        Me.Label35.Text = "Colonna con il campo TICKER (Simbolo che verrà cercato nel Ticker2 di Momentum):"
        Me.t_nomefoglio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_nomefoglio.Location = New System.Drawing.Point(323, 114)
        Me.t_nomefoglio.MaxLength = 60
        Me.t_nomefoglio.Name = "t_nomefoglio"
        Me.t_nomefoglio.Size = New System.Drawing.Size(163, 20)
        Me.t_nomefoglio.TabIndex = 42
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(386, 475)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(161, 13)
        Me.Label29.TabIndex = 42
        Me.Label29.Text = "secondi (minimo 5, massimo 500)"
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(37, 117)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(271, 13)
        Me.Label41.TabIndex = 37
        Me.Label41.Text = "Nome del Foglio di Lavoro del File Excel a cui collegarsi:"
        Me.t_secondiexcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_secondiexcel.Location = New System.Drawing.Point(337, 472)
        Me.t_secondiexcel.MaxLength = 60
        Me.t_secondiexcel.Name = "t_secondiexcel"
        Me.t_secondiexcel.Size = New System.Drawing.Size(47, 20)
        Me.t_secondiexcel.TabIndex = 53
        Me.PictureBox21.Image = My.Resources.Resources.RepeatHS
        Me.PictureBox21.Location = New System.Drawing.Point(16, 440)
        Me.PictureBox21.Name = "PictureBox21"
        Me.PictureBox21.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox21.TabIndex = 40
        Me.PictureBox21.TabStop = False
        Me.GroupBox17.Location = New System.Drawing.Point(16, 458)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(593, 3)
        Me.GroupBox17.TabIndex = 39
        Me.GroupBox17.TabStop = False
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(36, 439)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(367, 19)
        Me.Label32.TabIndex = 38
        Me.Label32.Text = "Ripetizione ciclica dell'aggiornamento da Excel"
        Me.ch_ripetiexcel.AutoSize = True
        Me.ch_ripetiexcel.Location = New System.Drawing.Point(40, 474)
        Me.ch_ripetiexcel.Name = "ch_ripetiexcel"
        Me.ch_ripetiexcel.Size = New System.Drawing.Size(258, 17)
        Me.ch_ripetiexcel.TabIndex = 52
        Me.ch_ripetiexcel.Text = "Ripeti l'aggiornamento dei Dati da File Excel ogni:"
        Me.ch_ripetiexcel.UseVisualStyleBackColor = True
        Me.sfogliaexcel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sfogliaexcel.Location = New System.Drawing.Point(507, 85)
        Me.sfogliaexcel.Name = "sfogliaexcel"
        Me.sfogliaexcel.Size = New System.Drawing.Size(87, 24)
        Me.sfogliaexcel.TabIndex = 41
        Me.sfogliaexcel.Text = "Sfoglia"
        Me.sfogliaexcel.UseVisualStyleBackColor = True
        Me.t_fileexcel.Location = New System.Drawing.Point(40, 88)
        Me.t_fileexcel.Name = "t_fileexcel"
        Me.t_fileexcel.Size = New System.Drawing.Size(446, 20)
        Me.t_fileexcel.TabIndex = 40
        Me.PictureBox15.Image = My.Resources.Resources.RepeatHS
        Me.PictureBox15.Location = New System.Drawing.Point(16, 8)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox15.TabIndex = 5
        Me.PictureBox15.TabStop = False
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(37, 72)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(256, 13)
        Me.Label24.TabIndex = 3
        Me.Label24.Text = "File Excel per l'aggiornamento automatico Real Time:"
        Me.ch_visoptexcel.AutoSize = True
        Me.ch_visoptexcel.Location = New System.Drawing.Point(40, 41)
        Me.ch_visoptexcel.Name = "ch_visoptexcel"
        Me.ch_visoptexcel.Size = New System.Drawing.Size(467, 17)
        Me.ch_visoptexcel.TabIndex = 39
        Me.ch_visoptexcel.Text = "Visualizza questa finestra di Impostazione prima di ogni lancio dell'Aggiornament" & _
    "o RT da Excel"
        Me.ch_visoptexcel.UseVisualStyleBackColor = True
        Me.GroupBox9.Location = New System.Drawing.Point(16, 26)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(593, 3)
        Me.GroupBox9.TabIndex = 1
        Me.GroupBox9.TabStop = False
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(36, 7)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(369, 19)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Parametri Generali dell'aggiornamento da Excel"
        Me.l_prop.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.l_prop.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_prop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.l_prop.Image = My.Resources.Resources.sfumatura
        Me.l_prop.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.l_prop.Location = New System.Drawing.Point(-1, -14)
        Me.l_prop.Margin = New System.Windows.Forms.Padding(20, 10, 20, 0)
        Me.l_prop.Name = "l_prop"
        Me.l_prop.Size = New System.Drawing.Size(633, 73)
        Me.l_prop.TabIndex = 2
        Me.l_prop.Text = "Opzioni generali del programma Momentum X"
        Me.l_prop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.p02Metastock.Controls.Add(Me.c_numfieldms)
        Me.p02Metastock.Controls.Add(Me.Label66)
        Me.p02Metastock.Controls.Add(Me.ch_aggdescr)
        Me.p02Metastock.Controls.Add(Me.Label18)
        Me.p02Metastock.Controls.Add(Me.PictureBox11)
        Me.p02Metastock.Controls.Add(Me.ch_creatitoli)
        Me.p02Metastock.Controls.Add(Me.r_importadef)
        Me.p02Metastock.Controls.Add(Me.g_datirecenti)
        Me.p02Metastock.Controls.Add(Me.l_help1)
        Me.p02Metastock.Controls.Add(Me.PictureBox5)
        Me.p02Metastock.Controls.Add(Me.r_importrecenti)
        Me.p02Metastock.Controls.Add(Me.r_importall)
        Me.p02Metastock.Controls.Add(Me.sfogliams)
        Me.p02Metastock.Controls.Add(Me.t_pathms)
        Me.p02Metastock.Controls.Add(Me.PictureBox6)
        Me.p02Metastock.Controls.Add(Me.Label11)
        Me.p02Metastock.Controls.Add(Me.ch_visualizzaopt)
        Me.p02Metastock.Controls.Add(Me.GroupBox5)
        Me.p02Metastock.Controls.Add(Me.Label12)
        Me.p02Metastock.Location = New System.Drawing.Point(1000, 51)
        Me.p02Metastock.Name = "p02Metastock"
        Me.p02Metastock.Size = New System.Drawing.Size(624, 508)
        Me.p02Metastock.TabIndex = 4
        Me.c_numfieldms.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_numfieldms.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_numfieldms.FormattingEnabled = True
        Me.c_numfieldms.Location = New System.Drawing.Point(386, 178)
        Me.c_numfieldms.MaxDropDownItems = 24
        Me.c_numfieldms.MaxLength = 60
        Me.c_numfieldms.Name = "c_numfieldms"
        Me.c_numfieldms.Size = New System.Drawing.Size(61, 21)
        Me.c_numfieldms.Sorted = True
        Me.c_numfieldms.TabIndex = 32
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(102, 181)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(278, 13)
        Me.Label66.TabIndex = 64
        Me.Label66.Text = "Tipo di File Dati Metastock da leggere (Numero di Campi):"
        Me.ch_aggdescr.AutoSize = True
        Me.ch_aggdescr.Location = New System.Drawing.Point(40, 470)
        Me.ch_aggdescr.Name = "ch_aggdescr"
        Me.ch_aggdescr.Size = New System.Drawing.Size(487, 17)
        Me.ch_aggdescr.TabIndex = 38
        Me.ch_aggdescr.Text = "Aggiorna le Descrizioni dei Titoli nell'Archivio di Momentum ad ogni importazione" & _
    " da File Metastock"
        Me.ch_aggdescr.UseVisualStyleBackColor = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(145, 143)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(449, 29)
        Me.Label18.TabIndex = 62
        Me.Label18.Text = resources.GetString("Label18.Text")
        Me.PictureBox11.Image = My.Resources.Resources.Help
        Me.PictureBox11.Location = New System.Drawing.Point(127, 141)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox11.TabIndex = 61
        Me.PictureBox11.TabStop = False
        Me.ch_creatitoli.AutoSize = True
        Me.ch_creatitoli.Location = New System.Drawing.Point(40, 444)
        Me.ch_creatitoli.Name = "ch_creatitoli"
        Me.ch_creatitoli.Size = New System.Drawing.Size(484, 17)
        Me.ch_creatitoli.TabIndex = 37
        Me.ch_creatitoli.Text = "Durante l'importazione Crea tutti i Titoli incontrati che non sono presenti nell'A" & _
    "rchivio di Momentum"
        Me.ch_creatitoli.UseVisualStyleBackColor = True
        Me.r_importadef.AutoSize = True
        Me.r_importadef.Checked = True
        Me.r_importadef.Location = New System.Drawing.Point(40, 121)
        Me.r_importadef.Name = "r_importadef"
        Me.r_importadef.Size = New System.Drawing.Size(537, 17)
        Me.r_importadef.TabIndex = 31
        Me.r_importadef.TabStop = True
        Me.r_importadef.Text = "Importa solo le Definizioni dei Titoli senza i Dati (per consultare direttamente i" & _
    " Titoli sulla Base Dati Metastock)"
        Me.r_importadef.UseVisualStyleBackColor = True
        Me.g_datirecenti.Controls.Add(Me.Label17)
        Me.g_datirecenti.Controls.Add(Me.PictureBox10)
        Me.g_datirecenti.Controls.Add(Me.ch_split)
        Me.g_datirecenti.Controls.Add(Me.Label10)
        Me.g_datirecenti.Controls.Add(Me.c_numerogg)
        Me.g_datirecenti.Controls.Add(Me.Label9)
        Me.g_datirecenti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.g_datirecenti.Location = New System.Drawing.Point(80, 243)
        Me.g_datirecenti.Name = "g_datirecenti"
        Me.g_datirecenti.Size = New System.Drawing.Size(497, 123)
        Me.g_datirecenti.TabIndex = 58
        Me.g_datirecenti.TabStop = False
        Me.g_datirecenti.Text = "Opzioni Aggiornamento Dati Recenti:"
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(62, 88)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(374, 29)
        Me.Label17.TabIndex = 59
        Me.Label17.Text = "NOTA:  selezionando questa opzione, verrà importata l'intera Serie Storica del Ti" & _
    "tolo se nella Base Dati Metastock verrà riscontrata l'esecuzione di una nuova op" & _
    "erazione di Split."
        Me.PictureBox10.Image = My.Resources.Resources.Help
        Me.PictureBox10.Location = New System.Drawing.Point(44, 86)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox10.TabIndex = 58
        Me.PictureBox10.TabStop = False
        Me.ch_split.AutoSize = True
        Me.ch_split.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_split.Location = New System.Drawing.Point(25, 65)
        Me.ch_split.Name = "ch_split"
        Me.ch_split.Size = New System.Drawing.Size(385, 17)
        Me.ch_split.TabIndex = 35
        Me.ch_split.Text = "Verifica eventuali Split effettuati sui Titoli da aggiornare anche su Momentum"
        Me.ch_split.UseVisualStyleBackColor = True
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(298, 29)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 13)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Giornate"
        Me.c_numerogg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_numerogg.FormattingEnabled = True
        Me.c_numerogg.Location = New System.Drawing.Point(183, 26)
    End Sub

    Private Sub f_opzioni_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The list combos are filled before LoadParametri runs, and the tree then selects the node
        ' at index ftipoprefer, which must be a valid index into TreeView1.Nodes.
        LoadComboListe()
        LoadParametri()
        TreeView1.SelectedNode = TreeView1.Nodes(ftipoprefer)
    End Sub

    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        ' Parameters are saved, then preferences; closing the form then raises FormClosed, which
        ' refreshes the main window.
        SaveParametri()
        SavePreferenze()
        Me.Close()
    End Sub

    ' The main window's list combos take the lists and the choices made here once the window closes.
    Private Sub f_opzioni_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        frmMain.frmMain_Activated(Nothing, Nothing)
    End Sub

    Private Sub LoadComboListe()
        c_listastorici.Items.Clear()
        c_listaodierni.Items.Clear()
        Dim nome As String
        ' The search includes subfolders, so a list inside a subfolder keeps its relative path,
        ' e.g. "Sub\Borsa".
        For Each file_corrente As String In My.Computer.FileSystem.GetFiles(path_db & "Liste Titoli Yahoo", Microsoft.VisualBasic.FileIO.SearchOption.SearchAllSubDirectories, "*.lis")
            ' Mid skips the folder path plus one separator character: "...\Liste Titoli
            ' Yahoo\Borsa.lis" gives "Borsa.lis".
            nome = Mid(Trim(file_corrente), Len(path_db & "Liste Titoli Yahoo") + 2)
            ' The last four characters, ".lis", are dropped: "Borsa.lis" becomes "Borsa".
            nome = Mid(nome, 1, Len(Trim(nome)) - 4)
            c_listastorici.Items.Add(nome)
            c_listaodierni.Items.Add(nome)
        Next file_corrente
    End Sub

End Class
