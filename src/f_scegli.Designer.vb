<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_scegli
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
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_scegli))
    Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
    Me.OK_Button = New System.Windows.Forms.Button
    Me.Cancel_Button = New System.Windows.Forms.Button
    Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
    Me.GroupBox2 = New System.Windows.Forms.GroupBox
    Me.l_nomep = New System.Windows.Forms.TextBox
    Me.Label5 = New System.Windows.Forms.Label
    Me.scegli = New System.Windows.Forms.Button
    Me.aggalbero = New System.Windows.Forms.Button
    Me.ch_noaggalbero = New System.Windows.Forms.CheckBox
    Me.tree = New System.Windows.Forms.TreeView
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.trova = New System.Windows.Forms.Button
    Me.cerca = New System.Windows.Forms.Button
    Me.Label1 = New System.Windows.Forms.Label
    Me.t_cerca = New System.Windows.Forms.TextBox
    Me.combo1 = New System.Windows.Forms.ComboBox
    Me.Label4 = New System.Windows.Forms.Label
    Me.GroupBox3 = New System.Windows.Forms.GroupBox
    Me.Label3 = New System.Windows.Forms.Label
    Me.combo2 = New System.Windows.Forms.ComboBox
    Me.cercaticker = New System.Windows.Forms.Button
    Me.Label2 = New System.Windows.Forms.Label
    Me.t_cercaticker = New System.Windows.Forms.TextBox
    Me.TableLayoutPanel1.SuspendLayout()
    Me.GroupBox2.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    Me.GroupBox3.SuspendLayout()
    Me.SuspendLayout()
    '
    'TableLayoutPanel1
    '
    Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.TableLayoutPanel1.ColumnCount = 2
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
    Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
    Me.TableLayoutPanel1.Location = New System.Drawing.Point(607, 534)
    Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
    Me.TableLayoutPanel1.RowCount = 1
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
    Me.TableLayoutPanel1.Size = New System.Drawing.Size(219, 32)
    Me.TableLayoutPanel1.TabIndex = 0
    '
    'OK_Button
    '
    Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.OK_Button.Image = My.Resources.Resources.ok
    Me.OK_Button.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.OK_Button.Location = New System.Drawing.Point(5, 3)
    Me.OK_Button.Name = "OK_Button"
    Me.OK_Button.Size = New System.Drawing.Size(99, 25)
    Me.OK_Button.TabIndex = 11
    Me.OK_Button.Text = "&Seleziona"
    '
    'Cancel_Button
    '
    Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.Cancel_Button.Image = My.Resources.Resources.annulla
    Me.Cancel_Button.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.Cancel_Button.Location = New System.Drawing.Point(114, 3)
    Me.Cancel_Button.Name = "Cancel_Button"
    Me.Cancel_Button.Size = New System.Drawing.Size(99, 25)
    Me.Cancel_Button.TabIndex = 12
    Me.Cancel_Button.Text = "&Annulla"
    '
    'ImageList1
    '
    Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
    Me.ImageList1.Images.SetKeyName(0, "openfolderHS.png")
    Me.ImageList1.Images.SetKeyName(1, "openHS.png")
    Me.ImageList1.Images.SetKeyName(2, "NewDocumentHS.png")
    Me.ImageList1.Images.SetKeyName(3, "NewFolderHS.png")
    Me.ImageList1.Images.SetKeyName(4, "Folder.ico")
    Me.ImageList1.Images.SetKeyName(5, "Web_WebConfig.ico")
    Me.ImageList1.Images.SetKeyName(6, "UtilityText.ico")
    Me.ImageList1.Images.SetKeyName(7, "folderopen.ico")
    Me.ImageList1.Images.SetKeyName(8, "GraficoJC.png")
    Me.ImageList1.Images.SetKeyName(9, "Grafico.png")
    Me.ImageList1.Images.SetKeyName(10, "GoRtlHS.png")
    Me.ImageList1.Images.SetKeyName(11, "Metastock.png")
    Me.ImageList1.Images.SetKeyName(12, "Archivio.png")
    Me.ImageList1.Images.SetKeyName(13, "CheckGrammarHS.png")
    Me.ImageList1.Images.SetKeyName(14, "Flag_redHS.png")
    Me.ImageList1.Images.SetKeyName(15, "PushpinHS.png")
    Me.ImageList1.Images.SetKeyName(16, "TaskHS.png")
    Me.ImageList1.Images.SetKeyName(17, "WarningHS.png")
    Me.ImageList1.Images.SetKeyName(18, "ZoomHS.png")
    '
    'GroupBox2
    '
    Me.GroupBox2.Controls.Add(Me.l_nomep)
    Me.GroupBox2.Controls.Add(Me.Label5)
    Me.GroupBox2.Controls.Add(Me.scegli)
    Me.GroupBox2.Controls.Add(Me.aggalbero)
    Me.GroupBox2.Controls.Add(Me.ch_noaggalbero)
    Me.GroupBox2.Controls.Add(Me.tree)
    Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox2.Location = New System.Drawing.Point(12, 147)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(810, 383)
    Me.GroupBox2.TabIndex = 26
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "Seleziona con un Doppio Click il Titolo dal Portafoglio o dai Raggruppamenti (def" & _
        "initi dal campo Paniere):"
    '
    'l_nomep
    '
    Me.l_nomep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.l_nomep.Location = New System.Drawing.Point(129, 19)
    Me.l_nomep.Name = "l_nomep"
    Me.l_nomep.ReadOnly = True
    Me.l_nomep.Size = New System.Drawing.Size(403, 20)
    Me.l_nomep.TabIndex = 38
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.Location = New System.Drawing.Point(3, 22)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(102, 13)
    Me.Label5.TabIndex = 37
    Me.Label5.Text = "Portafoglio corrente:"
    '
    'scegli
    '
    Me.scegli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.scegli.Image = My.Resources.Resources.openfolderHS
    Me.scegli.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.scegli.Location = New System.Drawing.Point(560, 16)
    Me.scegli.Name = "scegli"
    Me.scegli.Size = New System.Drawing.Size(127, 25)
    Me.scegli.TabIndex = 7
    Me.scegli.Text = "Apri un &Portafoglio"
    Me.scegli.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.scegli.UseVisualStyleBackColor = True
    '
    'aggalbero
    '
    Me.aggalbero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.aggalbero.ForeColor = System.Drawing.SystemColors.ControlText
    Me.aggalbero.Image = My.Resources.Resources.RepeatHS
    Me.aggalbero.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.aggalbero.Location = New System.Drawing.Point(560, 43)
    Me.aggalbero.Name = "aggalbero"
    Me.aggalbero.Size = New System.Drawing.Size(244, 25)
    Me.aggalbero.TabIndex = 9
    Me.aggalbero.Text = "Esegui ora l'&Aggiornamento dell'Albero Titoli"
    Me.aggalbero.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.aggalbero.UseVisualStyleBackColor = True
    '
    'ch_noaggalbero
    '
    Me.ch_noaggalbero.AutoSize = True
    Me.ch_noaggalbero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ch_noaggalbero.Location = New System.Drawing.Point(7, 48)
    Me.ch_noaggalbero.Name = "ch_noaggalbero"
    Me.ch_noaggalbero.Size = New System.Drawing.Size(432, 17)
    Me.ch_noaggalbero.TabIndex = 8
    Me.ch_noaggalbero.Text = "Non aggiornare l'Albero Titoli ad ogni modifica del Portafoglio o delle Proprietà " & _
        "dei Titoli"
    Me.ch_noaggalbero.UseVisualStyleBackColor = True
    '
    'tree
    '
    Me.tree.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tree.FullRowSelect = True
    Me.tree.HideSelection = False
    Me.tree.ImageKey = "openfolderHS.png"
    Me.tree.ImageList = Me.ImageList1
    Me.tree.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.tree.Indent = 30
    Me.tree.Location = New System.Drawing.Point(6, 71)
    Me.tree.Name = "tree"
    Me.tree.SelectedImageIndex = 0
    Me.tree.Size = New System.Drawing.Size(798, 306)
    Me.tree.TabIndex = 10
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.trova)
    Me.GroupBox1.Controls.Add(Me.cerca)
    Me.GroupBox1.Controls.Add(Me.Label1)
    Me.GroupBox1.Controls.Add(Me.t_cerca)
    Me.GroupBox1.Controls.Add(Me.combo1)
    Me.GroupBox1.Controls.Add(Me.Label4)
    Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox1.Location = New System.Drawing.Point(12, 3)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(810, 88)
    Me.GroupBox1.TabIndex = 27
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Cerca e Seleziona dalla Lista Alfabetica di tutti i Titoli:"
    '
    'trova
    '
    Me.trova.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.trova.ForeColor = System.Drawing.SystemColors.ControlText
    Me.trova.Image = My.Resources.Resources.FindHS
    Me.trova.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.trova.Location = New System.Drawing.Point(659, 56)
    Me.trova.Name = "trova"
    Me.trova.Size = New System.Drawing.Size(120, 25)
    Me.trova.TabIndex = 3
    Me.trova.Text = "&Trova Successivo"
    Me.trova.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.trova.UseVisualStyleBackColor = True
    '
    'cerca
    '
    Me.cerca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cerca.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cerca.Image = My.Resources.Resources.FindHS
    Me.cerca.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cerca.Location = New System.Drawing.Point(560, 56)
    Me.cerca.Name = "cerca"
    Me.cerca.Size = New System.Drawing.Size(64, 25)
    Me.cerca.TabIndex = 2
    Me.cerca.Text = "&Cerca"
    Me.cerca.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.cerca.UseVisualStyleBackColor = True
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(3, 62)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(119, 13)
    Me.Label1.TabIndex = 29
    Me.Label1.Text = "Testo libero da cercare:"
    '
    't_cerca
    '
    Me.t_cerca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.t_cerca.Location = New System.Drawing.Point(129, 59)
    Me.t_cerca.Name = "t_cerca"
    Me.t_cerca.Size = New System.Drawing.Size(403, 20)
    Me.t_cerca.TabIndex = 1
    '
    'combo1
    '
    Me.combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.combo1.Font = New System.Drawing.Font("Lucida Console", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.combo1.FormattingEnabled = True
    Me.combo1.Location = New System.Drawing.Point(7, 32)
    Me.combo1.Name = "combo1"
    Me.combo1.Size = New System.Drawing.Size(772, 20)
    Me.combo1.TabIndex = 0
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.Location = New System.Drawing.Point(3, 16)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(256, 13)
    Me.Label4.TabIndex = 26
    Me.Label4.Text = "Digitare le iniziali per la ricerca, Enter per selezionare:"
    '
    'GroupBox3
    '
    Me.GroupBox3.Controls.Add(Me.Label3)
    Me.GroupBox3.Controls.Add(Me.combo2)
    Me.GroupBox3.Controls.Add(Me.cercaticker)
    Me.GroupBox3.Controls.Add(Me.Label2)
    Me.GroupBox3.Controls.Add(Me.t_cercaticker)
    Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox3.Location = New System.Drawing.Point(12, 95)
    Me.GroupBox3.Name = "GroupBox3"
    Me.GroupBox3.Size = New System.Drawing.Size(810, 46)
    Me.GroupBox3.TabIndex = 28
    Me.GroupBox3.TabStop = False
    Me.GroupBox3.Text = "Cerca e Seleziona per Ticker:"
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.Location = New System.Drawing.Point(381, 20)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(48, 13)
    Me.Label3.TabIndex = 31
    Me.Label3.Text = "cerca in:"
    '
    'combo2
    '
    Me.combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.combo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.combo2.FormattingEnabled = True
    Me.combo2.Items.AddRange(New Object() {"Ticker1", "Ticker2", "Ticker3", "Ticker4", "Ticker5", "Ticker6"})
    Me.combo2.Location = New System.Drawing.Point(435, 17)
    Me.combo2.Name = "combo2"
    Me.combo2.Size = New System.Drawing.Size(97, 21)
    Me.combo2.TabIndex = 5
    '
    'cercaticker
    '
    Me.cercaticker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cercaticker.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cercaticker.Image = My.Resources.Resources.FindHS
    Me.cercaticker.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cercaticker.Location = New System.Drawing.Point(560, 14)
    Me.cercaticker.Name = "cercaticker"
    Me.cercaticker.Size = New System.Drawing.Size(64, 25)
    Me.cercaticker.TabIndex = 6
    Me.cercaticker.Text = "&Cerca"
    Me.cercaticker.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.cercaticker.UseVisualStyleBackColor = True
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.Location = New System.Drawing.Point(3, 20)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(140, 13)
    Me.Label2.TabIndex = 29
    Me.Label2.Text = "Ticker del Titolo da cercare:"
    '
    't_cercaticker
    '
    Me.t_cercaticker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.t_cercaticker.Location = New System.Drawing.Point(149, 17)
    Me.t_cercaticker.Name = "t_cercaticker"
    Me.t_cercaticker.Size = New System.Drawing.Size(212, 20)
    Me.t_cercaticker.TabIndex = 4
    '
    'f_scegli
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.Cancel_Button
    Me.ClientSize = New System.Drawing.Size(837, 570)
    Me.Controls.Add(Me.GroupBox3)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.GroupBox2)
    Me.Controls.Add(Me.TableLayoutPanel1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "f_scegli"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Seleziona il Titolo desiderato ..."
    Me.TopMost = True
    Me.TableLayoutPanel1.ResumeLayout(False)
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox2.PerformLayout()
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.GroupBox3.ResumeLayout(False)
    Me.GroupBox3.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents OK_Button As System.Windows.Forms.Button
  Friend WithEvents Cancel_Button As System.Windows.Forms.Button
  Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents tree As System.Windows.Forms.TreeView
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents combo1 As System.Windows.Forms.ComboBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents t_cerca As System.Windows.Forms.TextBox
  Friend WithEvents trova As System.Windows.Forms.Button
  Friend WithEvents cerca As System.Windows.Forms.Button
  Friend WithEvents aggalbero As System.Windows.Forms.Button
  Friend WithEvents ch_noaggalbero As System.Windows.Forms.CheckBox
  Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
  Friend WithEvents cercaticker As System.Windows.Forms.Button
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents t_cercaticker As System.Windows.Forms.TextBox
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents combo2 As System.Windows.Forms.ComboBox
  Friend WithEvents scegli As System.Windows.Forms.Button
  Friend WithEvents l_nomep As System.Windows.Forms.TextBox
  Friend WithEvents Label5 As System.Windows.Forms.Label

End Class
