<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_segf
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_segf))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.l_titoli = New System.Windows.Forms.GroupBox
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Grafico = New System.Windows.Forms.DataGridViewImageColumn
        Me.TSRSI = New System.Windows.Forms.DataGridViewImageColumn
        Me.TSROC = New System.Windows.Forms.DataGridViewImageColumn
        Me.TSMACD = New System.Windows.Forms.DataGridViewImageColumn
        Me.TSPC = New System.Windows.Forms.DataGridViewImageColumn
        Me.TSSTOK = New System.Windows.Forms.DataGridViewImageColumn
        Me.TS = New System.Windows.Forms.DataGridViewImageColumn
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.UnDockWindow = New System.Windows.Forms.Button
        Me.DockWindow = New System.Windows.Forms.Button
        Me.esporta = New System.Windows.Forms.Button
        Me.scegli = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.t_dt1 = New System.Windows.Forms.DateTimePicker
        Me.l_nomep = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.refreshlab = New System.Windows.Forms.Button
        Me.stopagg = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.aggiorna = New System.Windows.Forms.Button
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.ck_note = New System.Windows.Forms.CheckBox
        Me.ck_note2 = New System.Windows.Forms.CheckBox
        Me.TableLayoutPanel1.SuspendLayout()
        Me.l_titoli.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.l_titoli, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(991, 446)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'l_titoli
        '
        Me.l_titoli.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.l_titoli, 2)
        Me.l_titoli.Controls.Add(Me.DataGridView1)
        Me.l_titoli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_titoli.Location = New System.Drawing.Point(3, 63)
        Me.l_titoli.Name = "l_titoli"
        Me.l_titoli.Size = New System.Drawing.Size(985, 380)
        Me.l_titoli.TabIndex = 6
        Me.l_titoli.TabStop = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Grafico, Me.TSRSI, Me.TSROC, Me.TSMACD, Me.TSPC, Me.TSSTOK, Me.TS})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView1.Location = New System.Drawing.Point(7, 15)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView1.Size = New System.Drawing.Size(971, 355)
        Me.DataGridView1.TabIndex = 5
        '
        'Grafico
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle2.NullValue = CType(resources.GetObject("DataGridViewCellStyle17.NullValue"), Object)
        Me.Grafico.DefaultCellStyle = DataGridViewCellStyle2
        Me.Grafico.HeaderText = "Graf."
        Me.Grafico.Image = My.Resources.GraficoJC1
        Me.Grafico.Name = "Grafico"
        Me.Grafico.ReadOnly = True
        '
        'TSRSI
        '
        Me.TSRSI.HeaderText = "RSI"
        Me.TSRSI.Image = My.Resources.Base
        Me.TSRSI.Name = "TSRSI"
        Me.TSRSI.ReadOnly = True
        '
        'TSROC
        '
        Me.TSROC.HeaderText = "ROC"
        Me.TSROC.Image = My.Resources.Base
        Me.TSROC.Name = "TSROC"
        Me.TSROC.ReadOnly = True
        '
        'TSMACD
        '
        Me.TSMACD.HeaderText = "MACD"
        Me.TSMACD.Image = My.Resources.Base
        Me.TSMACD.Name = "TSMACD"
        Me.TSMACD.ReadOnly = True
        '
        'TSPC
        '
        Me.TSPC.HeaderText = "PC"
        Me.TSPC.Image = My.Resources.Base
        Me.TSPC.Name = "TSPC"
        Me.TSPC.ReadOnly = True
        '
        'TSSTOK
        '
        Me.TSSTOK.HeaderText = "STOK"
        Me.TSSTOK.Image = My.Resources.Base
        Me.TSSTOK.Name = "TSSTOK"
        Me.TSSTOK.ReadOnly = True
        '
        'TS
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.NullValue = CType(resources.GetObject("DataGridViewCellStyle18.NullValue"), Object)
        Me.TS.DefaultCellStyle = DataGridViewCellStyle3
        Me.TS.HeaderText = "TS"
        Me.TS.Image = My.Resources.Base
        Me.TS.Name = "TS"
        Me.TS.ReadOnly = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.refreshlab)
        Me.GroupBox1.Controls.Add(Me.esporta)
        Me.GroupBox1.Controls.Add(Me.ck_note2)
        Me.GroupBox1.Controls.Add(Me.ck_note)
        Me.GroupBox1.Controls.Add(Me.UnDockWindow)
        Me.GroupBox1.Controls.Add(Me.DockWindow)
        Me.GroupBox1.Controls.Add(Me.scegli)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.t_dt1)
        Me.GroupBox1.Controls.Add(Me.l_nomep)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.stopagg)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.aggiorna)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(985, 54)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dati Portafoglio da analizzare:"
        '
        'UnDockWindow
        '
        Me.UnDockWindow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnDockWindow.Image = My.Resources.WindowsHS
        Me.UnDockWindow.Location = New System.Drawing.Point(36, 21)
        Me.UnDockWindow.Name = "UnDockWindow"
        Me.UnDockWindow.Size = New System.Drawing.Size(25, 25)
        Me.UnDockWindow.TabIndex = 12
        Me.UnDockWindow.UseVisualStyleBackColor = True
        '
        'DockWindow
        '
        Me.DockWindow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DockWindow.Image = My.Resources.TileWindowsHorizontallyHS
        Me.DockWindow.Location = New System.Drawing.Point(7, 21)
        Me.DockWindow.Name = "DockWindow"
        Me.DockWindow.Size = New System.Drawing.Size(25, 25)
        Me.DockWindow.TabIndex = 11
        Me.DockWindow.UseVisualStyleBackColor = True
        '
        'esporta
        '
        Me.esporta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.esporta.Image = My.Resources.CommentHS
        Me.esporta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.esporta.Location = New System.Drawing.Point(882, 21)
        Me.esporta.Name = "esporta"
        Me.esporta.Size = New System.Drawing.Size(96, 25)
        Me.esporta.TabIndex = 10
        Me.esporta.Text = "Esporta Note"
        Me.esporta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.esporta.UseVisualStyleBackColor = True
        '
        'scegli
        '
        Me.scegli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scegli.Image = My.Resources.TableHS
        Me.scegli.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.scegli.Location = New System.Drawing.Point(374, 21)
        Me.scegli.Name = "scegli"
        Me.scegli.Size = New System.Drawing.Size(142, 25)
        Me.scegli.TabIndex = 0
        Me.scegli.Text = "Apri un altro &Portafoglio"
        Me.scegli.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.scegli.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(526, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 13)
        Me.Label6.TabIndex = 38
        Me.Label6.Text = "Data di riferimento:"
        '
        't_dt1
        '
        Me.t_dt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_dt1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.t_dt1.Location = New System.Drawing.Point(623, 23)
        Me.t_dt1.Name = "t_dt1"
        Me.t_dt1.Size = New System.Drawing.Size(84, 20)
        Me.t_dt1.TabIndex = 1
        '
        'l_nomep
        '
        Me.l_nomep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_nomep.Location = New System.Drawing.Point(133, 24)
        Me.l_nomep.Name = "l_nomep"
        Me.l_nomep.ReadOnly = True
        Me.l_nomep.Size = New System.Drawing.Size(237, 20)
        Me.l_nomep.TabIndex = 36
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(74, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 13)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "Portafoglio:"
        '
        'refreshlab
        '
        Me.refreshlab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.refreshlab.Image = My.Resources.RepeatHS
        Me.refreshlab.Location = New System.Drawing.Point(842, 21)
        Me.refreshlab.Name = "refreshlab"
        Me.refreshlab.Size = New System.Drawing.Size(25, 25)
        Me.refreshlab.TabIndex = 3
        Me.refreshlab.UseVisualStyleBackColor = True
        '
        'stopagg
        '
        Me.stopagg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stopagg.Image = My.Resources.annulla
        Me.stopagg.Location = New System.Drawing.Point(842, 21)
        Me.stopagg.Name = "stopagg"
        Me.stopagg.Size = New System.Drawing.Size(25, 25)
        Me.stopagg.TabIndex = 4
        Me.stopagg.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(791, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Aggiorna:"
        '
        'aggiorna
        '
        Me.aggiorna.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aggiorna.Image = My.Resources.TableHS
        Me.aggiorna.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.aggiorna.Location = New System.Drawing.Point(720, 21)
        Me.aggiorna.Name = "aggiorna"
        Me.aggiorna.Size = New System.Drawing.Size(70, 25)
        Me.aggiorna.TabIndex = 2
        Me.aggiorna.Text = "&Elabora"
        Me.aggiorna.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.aggiorna.UseVisualStyleBackColor = True
        '
        'timer1
        '
        Me.timer1.Interval = 60000
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.SetColumnSpan(Me.GroupBox2, 2)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(3, 23)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(194, 74)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 250.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox2, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(145, 19)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(87, 20)
        Me.DateTimePicker1.TabIndex = 5
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(20, 49)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(197, 17)
        Me.CheckBox1.TabIndex = 6
        Me.CheckBox1.Text = "Applica i Filtri correnti alla Scansione"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(17, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Data di riferimento:"
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = My.Resources.Fulmine
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(20, 78)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(125, 25)
        Me.Button3.TabIndex = 30
        Me.Button3.Text = "Esegui la &Scansione"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(156, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Aggiorna:"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = My.Resources.annulla
        Me.Button2.Location = New System.Drawing.Point(210, 79)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(25, 25)
        Me.Button2.TabIndex = 33
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = My.Resources.RepeatHS
        Me.Button1.Location = New System.Drawing.Point(210, 79)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(25, 25)
        Me.Button1.TabIndex = 31
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Controls.Add(Me.Button2)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Button3)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.CheckBox1)
        Me.GroupBox3.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(244, 114)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Scansione Titoli:"
        '
        'ck_note
        '
        Me.ck_note.AutoSize = True
        Me.ck_note.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_note.Location = New System.Drawing.Point(843, 7)
        Me.ck_note.Name = "ck_note"
        Me.ck_note.Size = New System.Drawing.Size(49, 16)
        Me.ck_note.TabIndex = 39
        Me.ck_note.Text = "Breve"
        Me.ck_note.UseVisualStyleBackColor = True
        Me.ck_note.Visible = False
        '
        'ck_note2
        '
        Me.ck_note2.AutoSize = True
        Me.ck_note2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_note2.Location = New System.Drawing.Point(913, 7)
        Me.ck_note2.Name = "ck_note2"
        Me.ck_note2.Size = New System.Drawing.Size(49, 16)
        Me.ck_note2.TabIndex = 40
        Me.ck_note2.Text = "Lungo"
        Me.ck_note2.UseVisualStyleBackColor = True
        Me.ck_note2.Visible = False
        '
        'f_segf
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(991, 446)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "f_segf"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sistema Esperto per l'Analisi Avanzata dei Titoli del Portafoglio ..."
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.l_titoli.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents timer1 As System.Windows.Forms.Timer
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents l_titoli As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents refreshlab As System.Windows.Forms.Button
    Friend WithEvents stopagg As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents aggiorna As System.Windows.Forms.Button
    Friend WithEvents l_nomep As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents scegli As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents t_dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Grafico As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents TSRSI As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents TSROC As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents TSMACD As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents TSPC As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents TSSTOK As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents TS As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents esporta As System.Windows.Forms.Button
    Friend WithEvents UnDockWindow As System.Windows.Forms.Button
    Friend WithEvents DockWindow As System.Windows.Forms.Button
    Friend WithEvents ck_note As System.Windows.Forms.CheckBox
    Friend WithEvents ck_note2 As System.Windows.Forms.CheckBox
End Class
