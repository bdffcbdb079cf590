<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_scan
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_scan))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.refreshlab = New System.Windows.Forms.Button
        Me.stopagg = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.aggiorna = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.check1 = New System.Windows.Forms.CheckBox
        Me.t_dt1 = New System.Windows.Forms.DateTimePicker
        Me.framet = New System.Windows.Forms.GroupBox
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Grafico = New System.Windows.Forms.DataGridViewImageColumn
        Me.Label4 = New System.Windows.Forms.Label
        Me.t_ngg = New System.Windows.Forms.TextBox
        Me.l_ngg = New System.Windows.Forms.Label
        Me.l_titoli = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.combo1 = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.list1 = New System.Windows.Forms.ListBox
        Me.svuota = New System.Windows.Forms.Button
        Me.elimina = New System.Windows.Forms.Button
        Me.aggiungi = New System.Windows.Forms.Button
        Me.salva = New System.Windows.Forms.Button
        Me.carica = New System.Windows.Forms.Button
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.framet.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 250.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.framet, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox2, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(935, 534)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.refreshlab)
        Me.GroupBox1.Controls.Add(Me.stopagg)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.aggiorna)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.check1)
        Me.GroupBox1.Controls.Add(Me.t_dt1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(244, 114)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Scansione Titoli:"
        '
        'refreshlab
        '
        Me.refreshlab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.refreshlab.Image = My.Resources.Resources.RepeatHS
        Me.refreshlab.Location = New System.Drawing.Point(210, 79)
        Me.refreshlab.Name = "refreshlab"
        Me.refreshlab.Size = New System.Drawing.Size(25, 25)
        Me.refreshlab.TabIndex = 3
        Me.refreshlab.UseVisualStyleBackColor = True
        '
        'stopagg
        '
        Me.stopagg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stopagg.Image = My.Resources.Resources.annulla
        Me.stopagg.Location = New System.Drawing.Point(210, 79)
        Me.stopagg.Name = "stopagg"
        Me.stopagg.Size = New System.Drawing.Size(25, 25)
        Me.stopagg.TabIndex = 4
        Me.stopagg.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(156, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Aggiorna:"
        '
        'aggiorna
        '
        Me.aggiorna.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aggiorna.Image = My.Resources.Resources.Fulmine
        Me.aggiorna.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.aggiorna.Location = New System.Drawing.Point(20, 78)
        Me.aggiorna.Name = "aggiorna"
        Me.aggiorna.Size = New System.Drawing.Size(125, 25)
        Me.aggiorna.TabIndex = 2
        Me.aggiorna.Text = "Esegui la &Scansione"
        Me.aggiorna.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.aggiorna.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(17, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Data di riferimento:"
        '
        'check1
        '
        Me.check1.AutoSize = True
        Me.check1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.check1.Location = New System.Drawing.Point(20, 49)
        Me.check1.Name = "check1"
        Me.check1.Size = New System.Drawing.Size(197, 17)
        Me.check1.TabIndex = 1
        Me.check1.Text = "Applica i Filtri correnti alla Scansione"
        Me.check1.UseVisualStyleBackColor = True
        '
        't_dt1
        '
        Me.t_dt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_dt1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.t_dt1.Location = New System.Drawing.Point(145, 19)
        Me.t_dt1.Name = "t_dt1"
        Me.t_dt1.Size = New System.Drawing.Size(87, 20)
        Me.t_dt1.TabIndex = 0
        '
        'framet
        '
        Me.framet.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.framet, 2)
        Me.framet.Controls.Add(Me.DataGridView1)
        Me.framet.Controls.Add(Me.Label4)
        Me.framet.Controls.Add(Me.t_ngg)
        Me.framet.Controls.Add(Me.l_ngg)
        Me.framet.Controls.Add(Me.l_titoli)
        Me.framet.Controls.Add(Me.Label3)
        Me.framet.Controls.Add(Me.combo1)
        Me.framet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.framet.Location = New System.Drawing.Point(3, 123)
        Me.framet.Name = "framet"
        Me.framet.Size = New System.Drawing.Size(929, 408)
        Me.framet.TabIndex = 5
        Me.framet.TabStop = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Grafico})
        Me.DataGridView1.Location = New System.Drawing.Point(3, 35)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(920, 367)
        Me.DataGridView1.TabIndex = 13
        '
        'Grafico
        '
        Me.Grafico.HeaderText = "Graf."
        Me.Grafico.Image = My.Resources.Resources.GraficoJC1
        Me.Grafico.Name = "Grafico"
        Me.Grafico.ReadOnly = True
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(215, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(498, 187)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Elaborazione della Griglia in corso ..."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        't_ngg
        '
        Me.t_ngg.Location = New System.Drawing.Point(873, 12)
        Me.t_ngg.Name = "t_ngg"
        Me.t_ngg.Size = New System.Drawing.Size(47, 20)
        Me.t_ngg.TabIndex = 12
        '
        'l_ngg
        '
        Me.l_ngg.AutoSize = True
        Me.l_ngg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_ngg.Location = New System.Drawing.Point(787, 15)
        Me.l_ngg.Name = "l_ngg"
        Me.l_ngg.Size = New System.Drawing.Size(84, 13)
        Me.l_ngg.TabIndex = 11
        Me.l_ngg.Text = "Numero gg Diff.:"
        '
        'l_titoli
        '
        Me.l_titoli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_titoli.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.l_titoli.Location = New System.Drawing.Point(20, 15)
        Me.l_titoli.Name = "l_titoli"
        Me.l_titoli.Size = New System.Drawing.Size(498, 18)
        Me.l_titoli.TabIndex = 10
        Me.l_titoli.Text = "Lista dei Titoli selezionati:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(525, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Indicatore:"
        '
        'combo1
        '
        Me.combo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo1.FormattingEnabled = True
        Me.combo1.Location = New System.Drawing.Point(585, 12)
        Me.combo1.Name = "combo1"
        Me.combo1.Size = New System.Drawing.Size(166, 21)
        Me.combo1.TabIndex = 11
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.list1)
        Me.GroupBox2.Controls.Add(Me.svuota)
        Me.GroupBox2.Controls.Add(Me.elimina)
        Me.GroupBox2.Controls.Add(Me.aggiungi)
        Me.GroupBox2.Controls.Add(Me.salva)
        Me.GroupBox2.Controls.Add(Me.carica)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(253, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(679, 114)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Impostazione Filtri di Selezione:"
        '
        'list1
        '
        Me.list1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.list1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.list1.FormattingEnabled = True
        Me.list1.Location = New System.Drawing.Point(224, 22)
        Me.list1.Name = "list1"
        Me.list1.Size = New System.Drawing.Size(446, 82)
        Me.list1.TabIndex = 10
        '
        'svuota
        '
        Me.svuota.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.svuota.Location = New System.Drawing.Point(139, 82)
        Me.svuota.Name = "svuota"
        Me.svuota.Size = New System.Drawing.Size(79, 22)
        Me.svuota.TabIndex = 9
        Me.svuota.Text = "Svuota Lista"
        Me.svuota.UseVisualStyleBackColor = True
        '
        'elimina
        '
        Me.elimina.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.elimina.Location = New System.Drawing.Point(139, 52)
        Me.elimina.Name = "elimina"
        Me.elimina.Size = New System.Drawing.Size(79, 22)
        Me.elimina.TabIndex = 8
        Me.elimina.Text = "Elimina"
        Me.elimina.UseVisualStyleBackColor = True
        '
        'aggiungi
        '
        Me.aggiungi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aggiungi.Location = New System.Drawing.Point(139, 22)
        Me.aggiungi.Name = "aggiungi"
        Me.aggiungi.Size = New System.Drawing.Size(79, 22)
        Me.aggiungi.TabIndex = 7
        Me.aggiungi.Text = "Agg. Nuovo"
        Me.aggiungi.UseVisualStyleBackColor = True
        '
        'salva
        '
        Me.salva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.salva.Location = New System.Drawing.Point(12, 68)
        Me.salva.Name = "salva"
        Me.salva.Size = New System.Drawing.Size(111, 25)
        Me.salva.TabIndex = 6
        Me.salva.Text = "Salva Modello"
        Me.salva.UseVisualStyleBackColor = True
        '
        'carica
        '
        Me.carica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.carica.Location = New System.Drawing.Point(12, 35)
        Me.carica.Name = "carica"
        Me.carica.Size = New System.Drawing.Size(111, 25)
        Me.carica.TabIndex = 5
        Me.carica.Text = "Carica Modello"
        Me.carica.UseVisualStyleBackColor = True
        '
        'timer1
        '
        Me.timer1.Interval = 60000
        '
        'f_scan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(935, 534)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "f_scan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Scansione Avanzata dei Titoli per il Trading ..."
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.framet.ResumeLayout(False)
        Me.framet.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents check1 As System.Windows.Forms.CheckBox
    Friend WithEvents t_dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents framet As System.Windows.Forms.GroupBox
    Friend WithEvents combo1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents aggiorna As System.Windows.Forms.Button
    Friend WithEvents refreshlab As System.Windows.Forms.Button
    Friend WithEvents list1 As System.Windows.Forms.ListBox
    Friend WithEvents svuota As System.Windows.Forms.Button
    Friend WithEvents elimina As System.Windows.Forms.Button
    Friend WithEvents aggiungi As System.Windows.Forms.Button
    Friend WithEvents salva As System.Windows.Forms.Button
    Friend WithEvents carica As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents timer1 As System.Windows.Forms.Timer
    Friend WithEvents stopagg As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents l_titoli As System.Windows.Forms.Label
    Friend WithEvents t_ngg As System.Windows.Forms.TextBox
    Friend WithEvents l_ngg As System.Windows.Forms.Label
    Friend WithEvents Grafico As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
