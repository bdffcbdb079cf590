<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_genetico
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
    Friend WithEvents TreeNodeImageList As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
     Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_genetico))
        Me.TreeNodeImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.BottomToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.TopToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.RightToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.LeftToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.ContentPanel = New System.Windows.Forms.ToolStripContentPanel
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.pbar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.uscita = New System.Windows.Forms.ToolStripButton
        Me.ricors = New System.Windows.Forms.ToolStripButton
        Me.stopelab = New System.Windows.Forms.ToolStripButton
        Me.calc = New System.Windows.Forms.ToolStripButton
        Me.applicaval = New System.Windows.Forms.ToolStripButton
        Me.grigliadati = New System.Windows.Forms.ToolStripButton
        Me.Preferenze = New System.Windows.Forms.ToolStripButton
        Me.ToolStripContainer = New System.Windows.Forms.ToolStripContainer
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.CopiaReport = New System.Windows.Forms.Button
        Me.listr = New System.Windows.Forms.ListBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.t_parres5 = New System.Windows.Forms.TextBox
        Me.t_parres4 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.t_parub5 = New System.Windows.Forms.TextBox
        Me.t_parub4 = New System.Windows.Forms.TextBox
        Me.t_parlb5 = New System.Windows.Forms.TextBox
        Me.t_parlb4 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkFields0 = New System.Windows.Forms.CheckBox
        Me.chkFields4 = New System.Windows.Forms.CheckBox
        Me.t_parlb13 = New System.Windows.Forms.TextBox
        Me.t_parlb11 = New System.Windows.Forms.TextBox
        Me.t_capitale2 = New System.Windows.Forms.TextBox
        Me.t_fin = New System.Windows.Forms.TextBox
        Me.t_mutat = New System.Windows.Forms.TextBox
        Me.t_xover = New System.Windows.Forms.TextBox
        Me.t_gener = New System.Windows.Forms.TextBox
        Me.t_popol = New System.Windows.Forms.TextBox
        Me.t_parlb12 = New System.Windows.Forms.TextBox
        Me.t_parlb10 = New System.Windows.Forms.TextBox
        Me.t_capitale = New System.Windows.Forms.TextBox
        Me.t_ini = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.StatusStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.ToolStripContainer.BottomToolStripPanel.SuspendLayout()
        Me.ToolStripContainer.ContentPanel.SuspendLayout()
        Me.ToolStripContainer.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TreeNodeImageList
        '
        Me.TreeNodeImageList.ImageStream = CType(resources.GetObject("TreeNodeImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.TreeNodeImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.TreeNodeImageList.Images.SetKeyName(0, "ClosedFolder")
        Me.TreeNodeImageList.Images.SetKeyName(1, "OpenFolder")
        '
        'BottomToolStripPanel
        '
        Me.BottomToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.BottomToolStripPanel.Name = "BottomToolStripPanel"
        Me.BottomToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.BottomToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.BottomToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'TopToolStripPanel
        '
        Me.TopToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.TopToolStripPanel.Name = "TopToolStripPanel"
        Me.TopToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.TopToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.TopToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'RightToolStripPanel
        '
        Me.RightToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.RightToolStripPanel.Name = "RightToolStripPanel"
        Me.RightToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.RightToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.RightToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'LeftToolStripPanel
        '
        Me.LeftToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.LeftToolStripPanel.Name = "LeftToolStripPanel"
        Me.LeftToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.LeftToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.LeftToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'ContentPanel
        '
        Me.ContentPanel.Size = New System.Drawing.Size(674, 406)
        '
        'StatusStrip
        '
        Me.StatusStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel, Me.pbar1})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 0)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(744, 22)
        Me.StatusStrip.TabIndex = 6
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.AutoSize = False
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(300, 17)
        Me.ToolStripStatusLabel.Text = "Stato"
        Me.ToolStripStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pbar1
        '
        Me.pbar1.Name = "pbar1"
        Me.pbar1.Size = New System.Drawing.Size(400, 16)
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.uscita, Me.ricors, Me.stopelab, Me.calc, Me.applicaval, Me.grigliadati, Me.Preferenze})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(744, 25)
        Me.ToolStrip.Stretch = True
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'uscita
        '
        Me.uscita.Image = My.Resources.Resources.chiudi
        Me.uscita.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.uscita.Name = "uscita"
        Me.uscita.Size = New System.Drawing.Size(56, 22)
        Me.uscita.Text = "Uscita"
        Me.uscita.ToolTipText = "Uscita e Ritorno a Momentum"
        '
        'ricors
        '
        Me.ricors.Image = My.Resources.Resources.RepeatHS
        Me.ricors.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ricors.Name = "ricors"
        Me.ricors.Size = New System.Drawing.Size(121, 22)
        Me.ricors.Text = "Lancia Elaborazione"
        Me.ricors.ToolTipText = "Lancia l'Elaborazione dell'Algoritmo Genetico"
        '
        'stopelab
        '
        Me.stopelab.Image = My.Resources.Resources.NoAction
        Me.stopelab.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.stopelab.Name = "stopelab"
        Me.stopelab.Size = New System.Drawing.Size(77, 22)
        Me.stopelab.Text = "Interrompi"
        Me.stopelab.ToolTipText = "Interrompi l'Elaborazione"
        '
        'calc
        '
        Me.calc.Image = My.Resources.Resources.compareversionsHS
        Me.calc.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.calc.Name = "calc"
        Me.calc.Size = New System.Drawing.Size(90, 22)
        Me.calc.Text = "Calcola Valori"
        Me.calc.ToolTipText = "Calcola Fitness con i Risultati Correnti"
        '
        'applicaval
        '
        Me.applicaval.Image = My.Resources.Resources.ImportXMLHS
        Me.applicaval.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.applicaval.Name = "applicaval"
        Me.applicaval.Size = New System.Drawing.Size(90, 22)
        Me.applicaval.Text = "Applica Valori"
        Me.applicaval.ToolTipText = "Applica i Parametri Calcolati al Titolo"
        '
        'grigliadati
        '
        Me.grigliadati.Image = My.Resources.Resources.TableHS
        Me.grigliadati.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.grigliadati.Name = "grigliadati"
        Me.grigliadati.Size = New System.Drawing.Size(98, 22)
        Me.grigliadati.Text = "Consulta Valori"
        Me.grigliadati.ToolTipText = "Consulta la Griglia delle Elaborazioni Migliori"
        '
        'Preferenze
        '
        Me.Preferenze.Image = My.Resources.Resources.Taskp
        Me.Preferenze.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Preferenze.Name = "Preferenze"
        Me.Preferenze.Size = New System.Drawing.Size(80, 22)
        Me.Preferenze.Text = "Preferenze"
        Me.Preferenze.ToolTipText = "Apri la finestra di impostazione delle Preferenze per l'AG"
        '
        'ToolStripContainer
        '
        '
        'ToolStripContainer.BottomToolStripPanel
        '
        Me.ToolStripContainer.BottomToolStripPanel.Controls.Add(Me.StatusStrip)
        '
        'ToolStripContainer.ContentPanel
        '
        Me.ToolStripContainer.ContentPanel.Controls.Add(Me.GroupBox3)
        Me.ToolStripContainer.ContentPanel.Controls.Add(Me.GroupBox2)
        Me.ToolStripContainer.ContentPanel.Controls.Add(Me.GroupBox1)
        Me.ToolStripContainer.ContentPanel.Size = New System.Drawing.Size(744, 406)
        Me.ToolStripContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer.Name = "ToolStripContainer"
        Me.ToolStripContainer.Size = New System.Drawing.Size(744, 453)
        Me.ToolStripContainer.TabIndex = 7
        Me.ToolStripContainer.Text = "ToolStripContainer1"
        '
        'ToolStripContainer.TopToolStripPanel
        '
        Me.ToolStripContainer.TopToolStripPanel.Controls.Add(Me.ToolStrip)
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CopiaReport)
        Me.GroupBox3.Controls.Add(Me.listr)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(384, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(353, 393)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Report:"
        '
        'CopiaReport
        '
        Me.CopiaReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CopiaReport.Location = New System.Drawing.Point(44, 363)
        Me.CopiaReport.Name = "CopiaReport"
        Me.CopiaReport.Size = New System.Drawing.Size(277, 25)
        Me.CopiaReport.TabIndex = 21
        Me.CopiaReport.Text = "Copia il Report negli Appunti di Windows"
        Me.CopiaReport.UseVisualStyleBackColor = True
        '
        'listr
        '
        Me.listr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listr.FormattingEnabled = True
        Me.listr.Location = New System.Drawing.Point(7, 16)
        Me.listr.Name = "listr"
        Me.listr.Size = New System.Drawing.Size(339, 342)
        Me.listr.TabIndex = 20
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.t_parres5)
        Me.GroupBox2.Controls.Add(Me.t_parres4)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.t_parub5)
        Me.GroupBox2.Controls.Add(Me.t_parub4)
        Me.GroupBox2.Controls.Add(Me.t_parlb5)
        Me.GroupBox2.Controls.Add(Me.t_parlb4)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(7, 297)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(371, 100)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Parametri da Ottimizzare (Incrocio tra 2 MM):"
        '
        't_parres5
        '
        Me.t_parres5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parres5.Location = New System.Drawing.Point(279, 63)
        Me.t_parres5.MaxLength = 60
        Me.t_parres5.Name = "t_parres5"
        Me.t_parres5.Size = New System.Drawing.Size(58, 20)
        Me.t_parres5.TabIndex = 19
        '
        't_parres4
        '
        Me.t_parres4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parres4.Location = New System.Drawing.Point(279, 40)
        Me.t_parres4.MaxLength = 60
        Me.t_parres4.Name = "t_parres4"
        Me.t_parres4.Size = New System.Drawing.Size(58, 20)
        Me.t_parres4.TabIndex = 16
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(276, 24)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(51, 13)
        Me.Label13.TabIndex = 147
        Me.Label13.Text = "Risultato:"
        '
        't_parub5
        '
        Me.t_parub5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parub5.Location = New System.Drawing.Point(200, 63)
        Me.t_parub5.MaxLength = 60
        Me.t_parub5.Name = "t_parub5"
        Me.t_parub5.Size = New System.Drawing.Size(58, 20)
        Me.t_parub5.TabIndex = 18
        '
        't_parub4
        '
        Me.t_parub4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parub4.Location = New System.Drawing.Point(200, 40)
        Me.t_parub4.MaxLength = 60
        Me.t_parub4.Name = "t_parub4"
        Me.t_parub4.Size = New System.Drawing.Size(58, 20)
        Me.t_parub4.TabIndex = 15
        '
        't_parlb5
        '
        Me.t_parlb5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parlb5.Location = New System.Drawing.Point(121, 63)
        Me.t_parlb5.MaxLength = 60
        Me.t_parlb5.Name = "t_parlb5"
        Me.t_parlb5.Size = New System.Drawing.Size(58, 20)
        Me.t_parlb5.TabIndex = 17
        '
        't_parlb4
        '
        Me.t_parlb4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parlb4.Location = New System.Drawing.Point(121, 40)
        Me.t_parlb4.MaxLength = 60
        Me.t_parlb4.Name = "t_parlb4"
        Me.t_parlb4.Size = New System.Drawing.Size(58, 20)
        Me.t_parlb4.TabIndex = 14
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(197, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 13)
        Me.Label9.TabIndex = 144
        Me.Label9.Text = "Massimo:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(118, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 13)
        Me.Label10.TabIndex = 142
        Me.Label10.Text = "Minimo:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(3, 66)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(112, 13)
        Me.Label11.TabIndex = 140
        Me.Label11.Text = "Giorni Media Mobile 2:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 43)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(112, 13)
        Me.Label12.TabIndex = 138
        Me.Label12.Text = "Giorni Media Mobile 1:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkFields0)
        Me.GroupBox1.Controls.Add(Me.chkFields4)
        Me.GroupBox1.Controls.Add(Me.t_parlb13)
        Me.GroupBox1.Controls.Add(Me.t_parlb11)
        Me.GroupBox1.Controls.Add(Me.t_capitale2)
        Me.GroupBox1.Controls.Add(Me.t_fin)
        Me.GroupBox1.Controls.Add(Me.t_mutat)
        Me.GroupBox1.Controls.Add(Me.t_xover)
        Me.GroupBox1.Controls.Add(Me.t_gener)
        Me.GroupBox1.Controls.Add(Me.t_popol)
        Me.GroupBox1.Controls.Add(Me.t_parlb12)
        Me.GroupBox1.Controls.Add(Me.t_parlb10)
        Me.GroupBox1.Controls.Add(Me.t_capitale)
        Me.GroupBox1.Controls.Add(Me.t_ini)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(7, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(371, 287)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dati di Elaborazione:"
        '
        'chkFields0
        '
        Me.chkFields0.AutoSize = True
        Me.chkFields0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFields0.Location = New System.Drawing.Point(7, 255)
        Me.chkFields0.Name = "chkFields0"
        Me.chkFields0.Size = New System.Drawing.Size(168, 17)
        Me.chkFields0.TabIndex = 13
        Me.chkFields0.Text = "Operazioni sia Long che Short"
        Me.chkFields0.UseVisualStyleBackColor = True
        '
        'chkFields4
        '
        Me.chkFields4.AutoSize = True
        Me.chkFields4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFields4.Location = New System.Drawing.Point(7, 232)
        Me.chkFields4.Name = "chkFields4"
        Me.chkFields4.Size = New System.Drawing.Size(270, 17)
        Me.chkFields4.TabIndex = 12
        Me.chkFields4.Text = "Equity Line di tipo Cumulativo (anzichè Semplificata)"
        Me.chkFields4.UseVisualStyleBackColor = True
        '
        't_parlb13
        '
        Me.t_parlb13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parlb13.Location = New System.Drawing.Point(296, 195)
        Me.t_parlb13.MaxLength = 60
        Me.t_parlb13.Name = "t_parlb13"
        Me.t_parlb13.Size = New System.Drawing.Size(70, 20)
        Me.t_parlb13.TabIndex = 11
        '
        't_parlb11
        '
        Me.t_parlb11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parlb11.Location = New System.Drawing.Point(296, 172)
        Me.t_parlb11.MaxLength = 60
        Me.t_parlb11.Name = "t_parlb11"
        Me.t_parlb11.Size = New System.Drawing.Size(70, 20)
        Me.t_parlb11.TabIndex = 9
        '
        't_capitale2
        '
        Me.t_capitale2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_capitale2.Location = New System.Drawing.Point(296, 149)
        Me.t_capitale2.MaxLength = 60
        Me.t_capitale2.Name = "t_capitale2"
        Me.t_capitale2.Size = New System.Drawing.Size(70, 20)
        Me.t_capitale2.TabIndex = 7
        '
        't_fin
        '
        Me.t_fin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_fin.Location = New System.Drawing.Point(296, 126)
        Me.t_fin.MaxLength = 60
        Me.t_fin.Name = "t_fin"
        Me.t_fin.Size = New System.Drawing.Size(70, 20)
        Me.t_fin.TabIndex = 5
        '
        't_mutat
        '
        Me.t_mutat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_mutat.Location = New System.Drawing.Point(163, 89)
        Me.t_mutat.MaxLength = 60
        Me.t_mutat.Name = "t_mutat"
        Me.t_mutat.Size = New System.Drawing.Size(58, 20)
        Me.t_mutat.TabIndex = 3
        '
        't_xover
        '
        Me.t_xover.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_xover.Location = New System.Drawing.Point(163, 66)
        Me.t_xover.MaxLength = 60
        Me.t_xover.Name = "t_xover"
        Me.t_xover.Size = New System.Drawing.Size(58, 20)
        Me.t_xover.TabIndex = 2
        '
        't_gener
        '
        Me.t_gener.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_gener.Location = New System.Drawing.Point(163, 43)
        Me.t_gener.MaxLength = 60
        Me.t_gener.Name = "t_gener"
        Me.t_gener.Size = New System.Drawing.Size(58, 20)
        Me.t_gener.TabIndex = 1
        '
        't_popol
        '
        Me.t_popol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_popol.Location = New System.Drawing.Point(163, 20)
        Me.t_popol.MaxLength = 60
        Me.t_popol.Name = "t_popol"
        Me.t_popol.Size = New System.Drawing.Size(58, 20)
        Me.t_popol.TabIndex = 0
        '
        't_parlb12
        '
        Me.t_parlb12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parlb12.Location = New System.Drawing.Point(121, 195)
        Me.t_parlb12.MaxLength = 60
        Me.t_parlb12.Name = "t_parlb12"
        Me.t_parlb12.Size = New System.Drawing.Size(70, 20)
        Me.t_parlb12.TabIndex = 10
        '
        't_parlb10
        '
        Me.t_parlb10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_parlb10.Location = New System.Drawing.Point(121, 172)
        Me.t_parlb10.MaxLength = 60
        Me.t_parlb10.Name = "t_parlb10"
        Me.t_parlb10.Size = New System.Drawing.Size(70, 20)
        Me.t_parlb10.TabIndex = 8
        '
        't_capitale
        '
        Me.t_capitale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_capitale.Location = New System.Drawing.Point(121, 149)
        Me.t_capitale.MaxLength = 60
        Me.t_capitale.Name = "t_capitale"
        Me.t_capitale.Size = New System.Drawing.Size(70, 20)
        Me.t_capitale.TabIndex = 6
        '
        't_ini
        '
        Me.t_ini.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ini.Location = New System.Drawing.Point(121, 126)
        Me.t_ini.MaxLength = 60
        Me.t_ini.Name = "t_ini"
        Me.t_ini.Size = New System.Drawing.Size(70, 20)
        Me.t_ini.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(194, 198)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 13)
        Me.Label5.TabIndex = 140
        Me.Label5.Text = "Commissioni % (Out):"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(194, 175)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 13)
        Me.Label6.TabIndex = 138
        Me.Label6.Text = "Commissioni % (In):"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(194, 152)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 13)
        Me.Label7.TabIndex = 136
        Me.Label7.Text = "Capitale Finale:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(194, 129)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 13)
        Me.Label8.TabIndex = 134
        Me.Label8.Text = "Data Finale:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 198)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 13)
        Me.Label1.TabIndex = 132
        Me.Label1.Text = "Commissioni Fisse (Out):"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 175)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 13)
        Me.Label2.TabIndex = 130
        Me.Label2.Text = "Commissioni Fisse (In):"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 152)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 13)
        Me.Label3.TabIndex = 128
        Me.Label3.Text = "Capitale Iniziale (€):"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 129)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 13)
        Me.Label4.TabIndex = 126
        Me.Label4.Text = "Data Iniziale:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(3, 92)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(122, 13)
        Me.Label30.TabIndex = 124
        Me.Label30.Text = "Probabilità di Mutazione:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(3, 69)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(120, 13)
        Me.Label32.TabIndex = 122
        Me.Label32.Text = "Probabilità di Crossover:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(3, 46)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(161, 13)
        Me.Label34.TabIndex = 120
        Me.Label34.Text = "Numero Massimo di Generazioni:"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(3, 23)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(156, 13)
        Me.Label36.TabIndex = 118
        Me.Label36.Text = "Numero Individui (Popolazione):"
        '
        'f_genetico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(744, 453)
        Me.ControlBox = False
        Me.Controls.Add(Me.ToolStripContainer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_genetico"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Algoritmo Genetico per l'Ottimizzazione dei Parametri dei Trading Systems del T" & _
            "itolo ..."
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.ToolStripContainer.BottomToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer.BottomToolStripPanel.PerformLayout()
        Me.ToolStripContainer.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer.ResumeLayout(False)
        Me.ToolStripContainer.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BottomToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents TopToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents RightToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents LeftToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents ContentPanel As System.Windows.Forms.ToolStripContentPanel
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents pbar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents uscita As System.Windows.Forms.ToolStripButton
    Friend WithEvents ricors As System.Windows.Forms.ToolStripButton
    Friend WithEvents stopelab As System.Windows.Forms.ToolStripButton
    Friend WithEvents calc As System.Windows.Forms.ToolStripButton
    Friend WithEvents applicaval As System.Windows.Forms.ToolStripButton
    Friend WithEvents grigliadati As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripContainer As System.Windows.Forms.ToolStripContainer
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents t_mutat As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents t_xover As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents t_gener As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents t_popol As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents t_parlb12 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents t_parlb10 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents t_capitale As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents t_ini As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents t_parlb13 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents t_parlb11 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents t_capitale2 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents t_fin As System.Windows.Forms.TextBox
    Friend WithEvents chkFields4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkFields0 As System.Windows.Forms.CheckBox
    Friend WithEvents t_parres5 As System.Windows.Forms.TextBox
    Friend WithEvents t_parres4 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents t_parub5 As System.Windows.Forms.TextBox
    Friend WithEvents t_parub4 As System.Windows.Forms.TextBox
    Friend WithEvents t_parlb5 As System.Windows.Forms.TextBox
    Friend WithEvents t_parlb4 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents listr As System.Windows.Forms.ListBox
    Friend WithEvents CopiaReport As System.Windows.Forms.Button
    Friend WithEvents Preferenze As System.Windows.Forms.ToolStripButton

End Class
