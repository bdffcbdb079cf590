<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_modificaliste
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_modificaliste))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.opzioniyahoo = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.l_help1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.digita = New System.Windows.Forms.Button()
        Me.muovidx = New System.Windows.Forms.Button()
        Me.muovisx = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.treeListe = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.listtit = New System.Windows.Forms.ListBox()
        Me.elimina = New System.Windows.Forms.Button()
        Me.nuovo = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.c_listaliste = New System.Windows.Forms.ComboBox()
        Me.ButtonChiudi = New System.Windows.Forms.Button()
        Me.edittitolo = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.opzioniyahoo)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.elimina)
        Me.GroupBox1.Controls.Add(Me.nuovo)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.c_listaliste)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(749, 485)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'opzioniyahoo
        '
        Me.opzioniyahoo.Image = My.Resources.Resources.Web
        Me.opzioniyahoo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.opzioniyahoo.Location = New System.Drawing.Point(586, 29)
        Me.opzioniyahoo.Name = "opzioniyahoo"
        Me.opzioniyahoo.Size = New System.Drawing.Size(151, 25)
        Me.opzioniyahoo.TabIndex = 3
        Me.opzioniyahoo.Text = "&Opzioni Avanzate Yahoo"
        Me.opzioniyahoo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.opzioniyahoo.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.edittitolo)
        Me.GroupBox2.Controls.Add(Me.l_help1)
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Controls.Add(Me.digita)
        Me.GroupBox2.Controls.Add(Me.muovidx)
        Me.GroupBox2.Controls.Add(Me.muovisx)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.treeListe)
        Me.GroupBox2.Controls.Add(Me.listtit)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(6, 73)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(737, 405)
        Me.GroupBox2.TabIndex = 25
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Contenuto della Lista corrente:"
        '
        'l_help1
        '
        Me.l_help1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_help1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.l_help1.Location = New System.Drawing.Point(23, 375)
        Me.l_help1.Name = "l_help1"
        Me.l_help1.Size = New System.Drawing.Size(328, 27)
        Me.l_help1.TabIndex = 37
        Me.l_help1.Text = "NOTA:  per selezionare i Titoli della Lista corrente potete utilizzare il mouse o" & _
            "ppure cliccare tenendo premuto CTRL (somma/sottrazione) o Shift (intervallo)"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Help
        Me.PictureBox1.Location = New System.Drawing.Point(7, 373)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 36
        Me.PictureBox1.TabStop = False
        '
        'digita
        '
        Me.digita.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.digita.Image = My.Resources.Resources.EditTableHS
        Me.digita.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.digita.Location = New System.Drawing.Point(6, 336)
        Me.digita.Name = "digita"
        Me.digita.Size = New System.Drawing.Size(273, 25)
        Me.digita.TabIndex = 7
        Me.digita.Text = "Ricerca su Yahoo, Digita e Aggiungi Nuovi Titoli"
        Me.digita.UseVisualStyleBackColor = True
        '
        'muovidx
        '
        Me.muovidx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.muovidx.Image = My.Resources.Resources.GoLtrHS
        Me.muovidx.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.muovidx.Location = New System.Drawing.Point(285, 155)
        Me.muovidx.Name = "muovidx"
        Me.muovidx.Size = New System.Drawing.Size(90, 36)
        Me.muovidx.TabIndex = 6
        Me.muovidx.Text = "Cancella Selez."
        Me.muovidx.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.muovidx.UseVisualStyleBackColor = True
        '
        'muovisx
        '
        Me.muovisx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.muovisx.Image = My.Resources.Resources.GoRtlHS
        Me.muovisx.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.muovisx.Location = New System.Drawing.Point(285, 113)
        Me.muovisx.Name = "muovisx"
        Me.muovisx.Size = New System.Drawing.Size(90, 36)
        Me.muovisx.TabIndex = 5
        Me.muovisx.Text = "Aggiungi Selez."
        Me.muovisx.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.muovisx.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(378, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(349, 13)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Selezionare i Titoli o le Liste predefinite da aggiungere alla Lista corrente:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(276, 13)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Lista alfabetica dei Titoli da scaricare con i relativi Ticker:"
        '
        'treeListe
        '
        Me.treeListe.CheckBoxes = True
        Me.treeListe.Font = New System.Drawing.Font("Lucida Console", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.treeListe.FullRowSelect = True
        Me.treeListe.HideSelection = False
        Me.treeListe.ImageIndex = 10
        Me.treeListe.ImageList = Me.ImageList1
        Me.treeListe.Location = New System.Drawing.Point(381, 36)
        Me.treeListe.Name = "treeListe"
        Me.treeListe.SelectedImageIndex = 10
        Me.treeListe.Size = New System.Drawing.Size(350, 362)
        Me.treeListe.TabIndex = 23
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
        '
        'listtit
        '
        Me.listtit.Font = New System.Drawing.Font("Lucida Console", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listtit.FormattingEnabled = True
        Me.listtit.HorizontalScrollbar = True
        Me.listtit.ItemHeight = 12
        Me.listtit.Location = New System.Drawing.Point(6, 36)
        Me.listtit.Name = "listtit"
        Me.listtit.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.listtit.Size = New System.Drawing.Size(273, 292)
        Me.listtit.Sorted = True
        Me.listtit.TabIndex = 4
        '
        'elimina
        '
        Me.elimina.Image = My.Resources.Resources.Cancella
        Me.elimina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.elimina.Location = New System.Drawing.Point(387, 45)
        Me.elimina.Name = "elimina"
        Me.elimina.Size = New System.Drawing.Size(143, 25)
        Me.elimina.TabIndex = 2
        Me.elimina.Text = "&Elimina la Lista Corrente"
        Me.elimina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.elimina.UseVisualStyleBackColor = True
        '
        'nuovo
        '
        Me.nuovo.Image = My.Resources.Resources.NewDocumentHS
        Me.nuovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.nuovo.Location = New System.Drawing.Point(387, 16)
        Me.nuovo.Name = "nuovo"
        Me.nuovo.Size = New System.Drawing.Size(143, 25)
        Me.nuovo.TabIndex = 1
        Me.nuovo.Text = "Crea una &Nuova Lista"
        Me.nuovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.nuovo.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(9, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(159, 13)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "Seleziona la Lista Titoli corrente:"
        '
        'c_listaliste
        '
        Me.c_listaliste.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_listaliste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_listaliste.FormattingEnabled = True
        Me.c_listaliste.Location = New System.Drawing.Point(12, 32)
        Me.c_listaliste.MaxDropDownItems = 24
        Me.c_listaliste.MaxLength = 60
        Me.c_listaliste.Name = "c_listaliste"
        Me.c_listaliste.Size = New System.Drawing.Size(273, 21)
        Me.c_listaliste.TabIndex = 0
        '
        'ButtonChiudi
        '
        Me.ButtonChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonChiudi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonChiudi.Image = My.Resources.Resources.chiudi
        Me.ButtonChiudi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonChiudi.Location = New System.Drawing.Point(664, 494)
        Me.ButtonChiudi.Name = "ButtonChiudi"
        Me.ButtonChiudi.Size = New System.Drawing.Size(86, 25)
        Me.ButtonChiudi.TabIndex = 8
        Me.ButtonChiudi.Text = "&Chiudi"
        Me.ButtonChiudi.UseVisualStyleBackColor = True
        '
        'edittitolo
        '
        Me.edittitolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edittitolo.Image = My.Resources.Resources.EditTableHS
        Me.edittitolo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.edittitolo.Location = New System.Drawing.Point(285, 223)
        Me.edittitolo.Name = "edittitolo"
        Me.edittitolo.Size = New System.Drawing.Size(90, 36)
        Me.edittitolo.TabIndex = 38
        Me.edittitolo.Text = "Edita Selez."
        Me.edittitolo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.edittitolo.UseVisualStyleBackColor = True
        '
        'f_modificaliste
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(763, 523)
        Me.Controls.Add(Me.ButtonChiudi)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_modificaliste"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Gestione delle Liste Titoli per il Download Dati da Yahoo"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents treeListe As System.Windows.Forms.TreeView
    Friend WithEvents listtit As System.Windows.Forms.ListBox
    Friend WithEvents elimina As System.Windows.Forms.Button
    Friend WithEvents nuovo As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents c_listaliste As System.Windows.Forms.ComboBox
    Friend WithEvents opzioniyahoo As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents muovidx As System.Windows.Forms.Button
    Friend WithEvents muovisx As System.Windows.Forms.Button
    Friend WithEvents digita As System.Windows.Forms.Button
    Friend WithEvents l_help1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonChiudi As System.Windows.Forms.Button
    Friend WithEvents edittitolo As System.Windows.Forms.Button
End Class
