<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_impint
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_impint))
        Me.ButtonChiudi = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.p01Benvenuto = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.l_car2 = New System.Windows.Forms.Label()
        Me.l_car1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.guidaexcel = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.assvirgola = New System.Windows.Forms.Button()
        Me.asspunto = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ch_nonmostrare = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.p01Benvenuto.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonChiudi
        '
        Me.ButtonChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonChiudi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonChiudi.Image = Global.Momentum_X.My.Resources.Resources.chiudi
        Me.ButtonChiudi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonChiudi.Location = New System.Drawing.Point(564, 470)
        Me.ButtonChiudi.Name = "ButtonChiudi"
        Me.ButtonChiudi.Size = New System.Drawing.Size(96, 25)
        Me.ButtonChiudi.TabIndex = 6
        Me.ButtonChiudi.Text = "&Chiudi"
        Me.ButtonChiudi.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.p01Benvenuto)
        Me.Panel1.Location = New System.Drawing.Point(4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(710, 459)
        Me.Panel1.TabIndex = 8
        '
        'p01Benvenuto
        '
        Me.p01Benvenuto.Controls.Add(Me.Label8)
        Me.p01Benvenuto.Controls.Add(Me.l_car2)
        Me.p01Benvenuto.Controls.Add(Me.l_car1)
        Me.p01Benvenuto.Controls.Add(Me.Label4)
        Me.p01Benvenuto.Controls.Add(Me.Label1)
        Me.p01Benvenuto.Controls.Add(Me.Label2)
        Me.p01Benvenuto.Controls.Add(Me.Label5)
        Me.p01Benvenuto.Controls.Add(Me.PictureBox1)
        Me.p01Benvenuto.Controls.Add(Me.GroupBox1)
        Me.p01Benvenuto.Controls.Add(Me.Label11)
        Me.p01Benvenuto.Location = New System.Drawing.Point(3, 3)
        Me.p01Benvenuto.Name = "p01Benvenuto"
        Me.p01Benvenuto.Size = New System.Drawing.Size(702, 451)
        Me.p01Benvenuto.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(28, 132)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(636, 38)
        Me.Label8.TabIndex = 75
        Me.Label8.Text = "Mantenendo la virgola come separatore decimale Momentum X non potrà svolgere appi" & _
            "eno le sue funzioni di analisi pur rappresentando correttamente tutti i Grafici " & _
            "Avanzati e Grafici Lineari."
        '
        'l_car2
        '
        Me.l_car2.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.l_car2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.l_car2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_car2.Location = New System.Drawing.Point(325, 59)
        Me.l_car2.Name = "l_car2"
        Me.l_car2.Size = New System.Drawing.Size(87, 20)
        Me.l_car2.TabIndex = 1
        Me.l_car2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'l_car1
        '
        Me.l_car1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.l_car1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.l_car1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_car1.Location = New System.Drawing.Point(325, 37)
        Me.l_car1.Name = "l_car1"
        Me.l_car1.Size = New System.Drawing.Size(87, 20)
        Me.l_car1.TabIndex = 0
        Me.l_car1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(92, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(223, 18)
        Me.Label4.TabIndex = 74
        Me.Label4.Text = "Simbolo Raggruppamento Cifre:"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(92, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(158, 18)
        Me.Label1.TabIndex = 73
        Me.Label1.Text = "Separatore Decimale:"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(28, 170)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(653, 57)
        Me.Label2.TabIndex = 72
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(28, 98)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(636, 39)
        Me.Label5.TabIndex = 71
        Me.Label5.Text = "Momentum X al pari dei più importanti software finanziari internazionali utilizza " & _
            "per i suoi calcoli il punto come separatore dei decimali."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.Momentum_X.My.Resources.Resources.OpzInt
        Me.PictureBox1.Location = New System.Drawing.Point(622, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 30)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 69
        Me.PictureBox1.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.guidaexcel)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.assvirgola)
        Me.GroupBox1.Controls.Add(Me.asspunto)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(19, 240)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(662, 196)
        Me.GroupBox1.TabIndex = 68
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Modifica delle Opzioni Internazionali del PC:"
        '
        'guidaexcel
        '
        Me.guidaexcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.guidaexcel.Image = Global.Momentum_X.My.Resources.Resources.Help
        Me.guidaexcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.guidaexcel.Location = New System.Drawing.Point(480, 72)
        Me.guidaexcel.Name = "guidaexcel"
        Me.guidaexcel.Size = New System.Drawing.Size(153, 37)
        Me.guidaexcel.TabIndex = 3
        Me.guidaexcel.Text = "Consulta la Guida per configurare Excel"
        Me.guidaexcel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.guidaexcel.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(61, 68)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(355, 47)
        Me.Label7.TabIndex = 73
        Me.Label7.Text = resources.GetString("Label7.Text")
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.Momentum_X.My.Resources.Resources.WarningHS1
        Me.PictureBox2.Location = New System.Drawing.Point(42, 69)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 72
        Me.PictureBox2.TabStop = False
        '
        'assvirgola
        '
        Me.assvirgola.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.assvirgola.Image = Global.Momentum_X.My.Resources.Resources.PublishPlanHS1
        Me.assvirgola.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.assvirgola.Location = New System.Drawing.Point(480, 141)
        Me.assvirgola.Name = "assvirgola"
        Me.assvirgola.Size = New System.Drawing.Size(153, 37)
        Me.assvirgola.TabIndex = 4
        Me.assvirgola.Text = "Assegna la Virgola come separatore Decimali"
        Me.assvirgola.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.assvirgola.UseVisualStyleBackColor = True
        '
        'asspunto
        '
        Me.asspunto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.asspunto.Image = Global.Momentum_X.My.Resources.Resources.PublishPlanHS1
        Me.asspunto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.asspunto.Location = New System.Drawing.Point(480, 24)
        Me.asspunto.Name = "asspunto"
        Me.asspunto.Size = New System.Drawing.Size(153, 37)
        Me.asspunto.TabIndex = 2
        Me.asspunto.Text = "Assegna il Punto come separatore Decimali"
        Me.asspunto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.asspunto.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(21, 141)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(409, 41)
        Me.Label6.TabIndex = 69
        Me.Label6.Text = "Imposta la virgola come separatore dei decimali ed il punto come simbolo per il ra" & _
            "ggruppamento cifre (impostazione tipica Italiana):"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(21, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(409, 41)
        Me.Label3.TabIndex = 68
        Me.Label3.Text = "Imposta il punto come separatore dei decimali e la virgola come simbolo per il rag" & _
            "gruppamento cifre (Ideale per Momentum X):"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(28, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(548, 19)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Sul Vostro PC sono state rilevate le seguenti Opzioni Internazionali:"
        '
        'ch_nonmostrare
        '
        Me.ch_nonmostrare.AutoSize = True
        Me.ch_nonmostrare.Checked = True
        Me.ch_nonmostrare.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ch_nonmostrare.Location = New System.Drawing.Point(51, 475)
        Me.ch_nonmostrare.Name = "ch_nonmostrare"
        Me.ch_nonmostrare.Size = New System.Drawing.Size(219, 17)
        Me.ch_nonmostrare.TabIndex = 5
        Me.ch_nonmostrare.Text = "Mostra di nuovo questa finestra di avviso"
        Me.ch_nonmostrare.UseVisualStyleBackColor = True
        '
        'f_impint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonChiudi
        Me.ClientSize = New System.Drawing.Size(718, 500)
        Me.Controls.Add(Me.ButtonChiudi)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ch_nonmostrare)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_impint"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Attenzione alle Opzioni Internazionali del PC ..."
        Me.TransparencyKey = System.Drawing.Color.Fuchsia
        Me.Panel1.ResumeLayout(False)
        Me.p01Benvenuto.ResumeLayout(False)
        Me.p01Benvenuto.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonChiudi As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents p01Benvenuto As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ch_nonmostrare As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents l_car2 As System.Windows.Forms.Label
    Friend WithEvents l_car1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents asspunto As System.Windows.Forms.Button
    Friend WithEvents assvirgola As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents guidaexcel As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
