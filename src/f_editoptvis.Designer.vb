<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_editoptvis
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
    'Non modificarla nell'editor del codice
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_editoptvis))
        Me.ok = New System.Windows.Forms.Button()
        Me.annulla = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.spegni = New System.Windows.Forms.Button()
        Me.accendi = New System.Windows.Forms.Button()
        Me.visequityls = New System.Windows.Forms.CheckBox()
        Me.visequity = New System.Windows.Forms.CheckBox()
        Me.vistssec = New System.Windows.Forms.CheckBox()
        Me.vistspr = New System.Windows.Forms.CheckBox()
        Me.vissltpestesi = New System.Windows.Forms.CheckBox()
        Me.vissltpoff = New System.Windows.Forms.CheckBox()
        Me.vissltpon = New System.Windows.Forms.CheckBox()
        Me.visindibar = New System.Windows.Forms.CheckBox()
        Me.vispsar = New System.Windows.Forms.CheckBox()
        Me.visbollinger = New System.Windows.Forms.CheckBox()
        Me.visoperazioni = New System.Windows.Forms.CheckBox()
        Me.visfanincrociati = New System.Windows.Forms.CheckBox()
        Me.visfan = New System.Windows.Forms.CheckBox()
        Me.visritracciamenti = New System.Windows.Forms.CheckBox()
        Me.visptl = New System.Windows.Forms.CheckBox()
        Me.vistrendline = New System.Windows.Forms.CheckBox()
        Me.visgriglia = New System.Windows.Forms.CheckBox()
        Me.vispivot = New System.Windows.Forms.CheckBox()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ok
        '
        Me.ok.Image = My.Resources.Resources.ok
        Me.ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ok.Location = New System.Drawing.Point(23, 487)
        Me.ok.Name = "ok"
        Me.ok.Size = New System.Drawing.Size(99, 25)
        Me.ok.TabIndex = 20
        Me.ok.Text = "&OK"
        Me.ok.UseVisualStyleBackColor = True
        '
        'annulla
        '
        Me.annulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.annulla.Image = My.Resources.Resources.annulla
        Me.annulla.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.annulla.Location = New System.Drawing.Point(141, 487)
        Me.annulla.Name = "annulla"
        Me.annulla.Size = New System.Drawing.Size(99, 25)
        Me.annulla.TabIndex = 21
        Me.annulla.Text = "&Annulla"
        Me.annulla.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.vispivot)
        Me.GroupBox2.Controls.Add(Me.spegni)
        Me.GroupBox2.Controls.Add(Me.accendi)
        Me.GroupBox2.Controls.Add(Me.visequityls)
        Me.GroupBox2.Controls.Add(Me.visequity)
        Me.GroupBox2.Controls.Add(Me.vistssec)
        Me.GroupBox2.Controls.Add(Me.vistspr)
        Me.GroupBox2.Controls.Add(Me.vissltpestesi)
        Me.GroupBox2.Controls.Add(Me.vissltpoff)
        Me.GroupBox2.Controls.Add(Me.vissltpon)
        Me.GroupBox2.Controls.Add(Me.visindibar)
        Me.GroupBox2.Controls.Add(Me.vispsar)
        Me.GroupBox2.Controls.Add(Me.visbollinger)
        Me.GroupBox2.Controls.Add(Me.visoperazioni)
        Me.GroupBox2.Controls.Add(Me.visfanincrociati)
        Me.GroupBox2.Controls.Add(Me.visfan)
        Me.GroupBox2.Controls.Add(Me.visritracciamenti)
        Me.GroupBox2.Controls.Add(Me.visptl)
        Me.GroupBox2.Controls.Add(Me.vistrendline)
        Me.GroupBox2.Controls.Add(Me.visgriglia)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(238, 471)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        '
        'spegni
        '
        Me.spegni.Location = New System.Drawing.Point(129, 439)
        Me.spegni.Name = "spegni"
        Me.spegni.Size = New System.Drawing.Size(86, 23)
        Me.spegni.TabIndex = 19
        Me.spegni.Text = "Spegni Tutto"
        Me.spegni.UseVisualStyleBackColor = True
        '
        'accendi
        '
        Me.accendi.Location = New System.Drawing.Point(24, 439)
        Me.accendi.Name = "accendi"
        Me.accendi.Size = New System.Drawing.Size(86, 23)
        Me.accendi.TabIndex = 18
        Me.accendi.Text = "Accendi Tutto"
        Me.accendi.UseVisualStyleBackColor = True
        '
        'visequityls
        '
        Me.visequityls.AutoSize = True
        Me.visequityls.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visequityls.Location = New System.Drawing.Point(21, 407)
        Me.visequityls.Name = "visequityls"
        Me.visequityls.Size = New System.Drawing.Size(136, 17)
        Me.visequityls.TabIndex = 17
        Me.visequityls.Text = "Equity Line Long+Short"
        Me.visequityls.UseVisualStyleBackColor = True
        '
        'visequity
        '
        Me.visequity.AutoSize = True
        Me.visequity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visequity.Location = New System.Drawing.Point(21, 384)
        Me.visequity.Name = "visequity"
        Me.visequity.Size = New System.Drawing.Size(78, 17)
        Me.visequity.TabIndex = 16
        Me.visequity.Text = "Equity Line"
        Me.visequity.UseVisualStyleBackColor = True
        '
        'vistssec
        '
        Me.vistssec.AutoSize = True
        Me.vistssec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vistssec.Location = New System.Drawing.Point(21, 361)
        Me.vistssec.Name = "vistssec"
        Me.vistssec.Size = New System.Drawing.Size(156, 17)
        Me.vistssec.TabIndex = 15
        Me.vistssec.Text = "Trading System Secondario"
        Me.vistssec.UseVisualStyleBackColor = True
        '
        'vistspr
        '
        Me.vistspr.AutoSize = True
        Me.vistspr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vistspr.Location = New System.Drawing.Point(21, 338)
        Me.vistspr.Name = "vistspr"
        Me.vistspr.Size = New System.Drawing.Size(145, 17)
        Me.vistspr.TabIndex = 14
        Me.vistspr.Text = "Trading System Pincipale"
        Me.vistspr.UseVisualStyleBackColor = True
        '
        'vissltpestesi
        '
        Me.vissltpestesi.AutoSize = True
        Me.vissltpestesi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vissltpestesi.Location = New System.Drawing.Point(21, 292)
        Me.vissltpestesi.Name = "vissltpestesi"
        Me.vissltpestesi.Size = New System.Drawing.Size(201, 17)
        Me.vissltpestesi.TabIndex = 12
        Me.vissltpestesi.Text = "Linee Stop Loss e Take Profit Estese"
        Me.vissltpestesi.UseVisualStyleBackColor = True
        '
        'vissltpoff
        '
        Me.vissltpoff.AutoSize = True
        Me.vissltpoff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vissltpoff.Location = New System.Drawing.Point(21, 269)
        Me.vissltpoff.Name = "vissltpoff"
        Me.vissltpoff.Size = New System.Drawing.Size(154, 17)
        Me.vissltpoff.TabIndex = 11
        Me.vissltpoff.Text = "Stop Loss e Take Profit Off"
        Me.vissltpoff.UseVisualStyleBackColor = True
        '
        'vissltpon
        '
        Me.vissltpon.AutoSize = True
        Me.vissltpon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vissltpon.Location = New System.Drawing.Point(21, 246)
        Me.vissltpon.Name = "vissltpon"
        Me.vissltpon.Size = New System.Drawing.Size(154, 17)
        Me.vissltpon.TabIndex = 10
        Me.vissltpon.Text = "Stop Loss e Take Profit On"
        Me.vissltpon.UseVisualStyleBackColor = True
        '
        'visindibar
        '
        Me.visindibar.AutoSize = True
        Me.visindibar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visindibar.Location = New System.Drawing.Point(21, 223)
        Me.visindibar.Name = "visindibar"
        Me.visindibar.Size = New System.Drawing.Size(183, 17)
        Me.visindibar.TabIndex = 9
        Me.visindibar.Text = "Indicatore Rappresentato a Barre"
        Me.visindibar.UseVisualStyleBackColor = True
        '
        'vispsar
        '
        Me.vispsar.AutoSize = True
        Me.vispsar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vispsar.Location = New System.Drawing.Point(21, 200)
        Me.vispsar.Name = "vispsar"
        Me.vispsar.Size = New System.Drawing.Size(95, 17)
        Me.vispsar.TabIndex = 8
        Me.vispsar.Text = "Parabolic SAR"
        Me.vispsar.UseVisualStyleBackColor = True
        '
        'visbollinger
        '
        Me.visbollinger.AutoSize = True
        Me.visbollinger.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visbollinger.Location = New System.Drawing.Point(21, 177)
        Me.visbollinger.Name = "visbollinger"
        Me.visbollinger.Size = New System.Drawing.Size(99, 17)
        Me.visbollinger.TabIndex = 7
        Me.visbollinger.Text = "Bollinger Bands"
        Me.visbollinger.UseVisualStyleBackColor = True
        '
        'visoperazioni
        '
        Me.visoperazioni.AutoSize = True
        Me.visoperazioni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visoperazioni.Location = New System.Drawing.Point(21, 154)
        Me.visoperazioni.Name = "visoperazioni"
        Me.visoperazioni.Size = New System.Drawing.Size(137, 17)
        Me.visoperazioni.TabIndex = 6
        Me.visoperazioni.Text = "Simboli delle Operazioni"
        Me.visoperazioni.UseVisualStyleBackColor = True
        '
        'visfanincrociati
        '
        Me.visfanincrociati.AutoSize = True
        Me.visfanincrociati.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visfanincrociati.Location = New System.Drawing.Point(21, 131)
        Me.visfanincrociati.Name = "visfanincrociati"
        Me.visfanincrociati.Size = New System.Drawing.Size(150, 17)
        Me.visfanincrociati.TabIndex = 5
        Me.visfanincrociati.Text = "Fan di Fibonacci Incrociati"
        Me.visfanincrociati.UseVisualStyleBackColor = True
        '
        'visfan
        '
        Me.visfan.AutoSize = True
        Me.visfan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visfan.Location = New System.Drawing.Point(21, 108)
        Me.visfan.Name = "visfan"
        Me.visfan.Size = New System.Drawing.Size(104, 17)
        Me.visfan.TabIndex = 4
        Me.visfan.Text = "Fan di Fibonacci"
        Me.visfan.UseVisualStyleBackColor = True
        '
        'visritracciamenti
        '
        Me.visritracciamenti.AutoSize = True
        Me.visritracciamenti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visritracciamenti.Location = New System.Drawing.Point(21, 85)
        Me.visritracciamenti.Name = "visritracciamenti"
        Me.visritracciamenti.Size = New System.Drawing.Size(153, 17)
        Me.visritracciamenti.TabIndex = 3
        Me.visritracciamenti.Text = "Ritracciamenti di Fibonacci"
        Me.visritracciamenti.UseVisualStyleBackColor = True
        '
        'visptl
        '
        Me.visptl.AutoSize = True
        Me.visptl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visptl.Location = New System.Drawing.Point(21, 62)
        Me.visptl.Name = "visptl"
        Me.visptl.Size = New System.Drawing.Size(208, 17)
        Me.visptl.TabIndex = 2
        Me.visptl.Text = "Simboli di Perforazione Trendline (PTL)"
        Me.visptl.UseVisualStyleBackColor = True
        '
        'vistrendline
        '
        Me.vistrendline.AutoSize = True
        Me.vistrendline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vistrendline.Location = New System.Drawing.Point(21, 39)
        Me.vistrendline.Name = "vistrendline"
        Me.vistrendline.Size = New System.Drawing.Size(158, 17)
        Me.vistrendline.TabIndex = 1
        Me.vistrendline.Text = "Trendline ed Entità Grafiche"
        Me.vistrendline.UseVisualStyleBackColor = True
        '
        'visgriglia
        '
        Me.visgriglia.AutoSize = True
        Me.visgriglia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visgriglia.Location = New System.Drawing.Point(21, 16)
        Me.visgriglia.Name = "visgriglia"
        Me.visgriglia.Size = New System.Drawing.Size(109, 17)
        Me.visgriglia.TabIndex = 0
        Me.visgriglia.Text = "Griglia del Grafico"
        Me.visgriglia.UseVisualStyleBackColor = True
        '
        'vispivot
        '
        Me.vispivot.AutoSize = True
        Me.vispivot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vispivot.Location = New System.Drawing.Point(21, 315)
        Me.vispivot.Name = "vispivot"
        Me.vispivot.Size = New System.Drawing.Size(77, 17)
        Me.vispivot.TabIndex = 13
        Me.vispivot.Text = "Pivot Point"
        Me.vispivot.UseVisualStyleBackColor = True
        '
        'f_editoptvis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.annulla
        Me.ClientSize = New System.Drawing.Size(262, 522)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ok)
        Me.Controls.Add(Me.annulla)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_editoptvis"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Opzioni di Visualizzazione ..."
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ok As System.Windows.Forms.Button
    Friend WithEvents annulla As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents vistrendline As System.Windows.Forms.CheckBox
    Friend WithEvents visgriglia As System.Windows.Forms.CheckBox
    Friend WithEvents vistssec As System.Windows.Forms.CheckBox
    Friend WithEvents vistspr As System.Windows.Forms.CheckBox
    Friend WithEvents vissltpestesi As System.Windows.Forms.CheckBox
    Friend WithEvents vissltpoff As System.Windows.Forms.CheckBox
    Friend WithEvents vissltpon As System.Windows.Forms.CheckBox
    Friend WithEvents visindibar As System.Windows.Forms.CheckBox
    Friend WithEvents vispsar As System.Windows.Forms.CheckBox
    Friend WithEvents visbollinger As System.Windows.Forms.CheckBox
    Friend WithEvents visoperazioni As System.Windows.Forms.CheckBox
    Friend WithEvents visfanincrociati As System.Windows.Forms.CheckBox
    Friend WithEvents visfan As System.Windows.Forms.CheckBox
    Friend WithEvents visritracciamenti As System.Windows.Forms.CheckBox
    Friend WithEvents visptl As System.Windows.Forms.CheckBox
    Friend WithEvents visequityls As System.Windows.Forms.CheckBox
    Friend WithEvents visequity As System.Windows.Forms.CheckBox
    Friend WithEvents accendi As System.Windows.Forms.Button
    Friend WithEvents spegni As System.Windows.Forms.Button
    Friend WithEvents vispivot As System.Windows.Forms.CheckBox
End Class
