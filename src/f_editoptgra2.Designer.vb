<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_editoptgra2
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.n_grafico = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.n_indicatore = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.n_volume = New System.Windows.Forms.NumericUpDown
        Me.l_totale = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.n_sbalzo = New System.Windows.Forms.NumericUpDown
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.assesx = New System.Windows.Forms.CheckBox
        Me.assesxtesto = New System.Windows.Forms.CheckBox
        Me.assedx = New System.Windows.Forms.CheckBox
        Me.assedxtesto = New System.Windows.Forms.CheckBox
        Me.ok = New System.Windows.Forms.Button
        Me.annulla = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.n_grafico, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.n_indicatore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.n_volume, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.n_sbalzo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.n_grafico)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.n_indicatore)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.n_volume)
        Me.GroupBox1.Controls.Add(Me.l_totale)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(300, 140)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Aree Verticali della Finestra (%):"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Area del Grafico:"
        '
        'n_grafico
        '
        Me.n_grafico.DecimalPlaces = 1
        Me.n_grafico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n_grafico.Location = New System.Drawing.Point(190, 26)
        Me.n_grafico.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.n_grafico.Maximum = New Decimal(New Integer() {94, 0, 0, 0})
        Me.n_grafico.Name = "n_grafico"
        Me.n_grafico.Size = New System.Drawing.Size(90, 20)
        Me.n_grafico.TabIndex = 1
        Me.n_grafico.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.n_grafico.Value = New Decimal(New Integer() {70, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Area dell'Indicatore:"
        '
        'n_indicatore
        '
        Me.n_indicatore.DecimalPlaces = 1
        Me.n_indicatore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n_indicatore.Location = New System.Drawing.Point(190, 54)
        Me.n_indicatore.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.n_indicatore.Maximum = New Decimal(New Integer() {94, 0, 0, 0})
        Me.n_indicatore.Name = "n_indicatore"
        Me.n_indicatore.Size = New System.Drawing.Size(90, 20)
        Me.n_indicatore.TabIndex = 3
        Me.n_indicatore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.n_indicatore.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Area dei Volumi:"
        '
        'n_volume
        '
        Me.n_volume.DecimalPlaces = 1
        Me.n_volume.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n_volume.Location = New System.Drawing.Point(190, 82)
        Me.n_volume.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.n_volume.Maximum = New Decimal(New Integer() {94, 0, 0, 0})
        Me.n_volume.Name = "n_volume"
        Me.n_volume.Size = New System.Drawing.Size(90, 20)
        Me.n_volume.TabIndex = 5
        Me.n_volume.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.n_volume.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'l_totale
        '
        Me.l_totale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_totale.ForeColor = System.Drawing.Color.Blue
        Me.l_totale.Location = New System.Drawing.Point(12, 112)
        Me.l_totale.Name = "l_totale"
        Me.l_totale.Size = New System.Drawing.Size(268, 16)
        Me.l_totale.TabIndex = 6
        Me.l_totale.Text = "Totale: 100.0 %"
        Me.l_totale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.n_sbalzo)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 158)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(300, 58)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Spazio a Destra dell'Ultima Quotazione:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Numero di Giorni:"
        '
        'n_sbalzo
        '
        Me.n_sbalzo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n_sbalzo.Location = New System.Drawing.Point(190, 25)
        Me.n_sbalzo.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.n_sbalzo.Name = "n_sbalzo"
        Me.n_sbalzo.Size = New System.Drawing.Size(90, 20)
        Me.n_sbalzo.TabIndex = 1
        Me.n_sbalzo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.assesx)
        Me.GroupBox3.Controls.Add(Me.assesxtesto)
        Me.GroupBox3.Controls.Add(Me.assedx)
        Me.GroupBox3.Controls.Add(Me.assedxtesto)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(12, 222)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(300, 118)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Assi Verticali (Y):"
        '
        'assesx
        '
        Me.assesx.AutoSize = True
        Me.assesx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.assesx.Location = New System.Drawing.Point(15, 23)
        Me.assesx.Name = "assesx"
        Me.assesx.Size = New System.Drawing.Size(120, 17)
        Me.assesx.TabIndex = 0
        Me.assesx.Text = "Asse Y a Sinistra"
        Me.assesx.UseVisualStyleBackColor = True
        '
        'assesxtesto
        '
        Me.assesxtesto.AutoSize = True
        Me.assesxtesto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.assesxtesto.Location = New System.Drawing.Point(15, 46)
        Me.assesxtesto.Name = "assesxtesto"
        Me.assesxtesto.Size = New System.Drawing.Size(190, 17)
        Me.assesxtesto.TabIndex = 1
        Me.assesxtesto.Text = "Valori dell'Asse Y a Sinistra"
        Me.assesxtesto.UseVisualStyleBackColor = True
        '
        'assedx
        '
        Me.assedx.AutoSize = True
        Me.assedx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.assedx.Location = New System.Drawing.Point(15, 69)
        Me.assedx.Name = "assedx"
        Me.assedx.Size = New System.Drawing.Size(114, 17)
        Me.assedx.TabIndex = 2
        Me.assedx.Text = "Asse Y a Destra"
        Me.assedx.UseVisualStyleBackColor = True
        '
        'assedxtesto
        '
        Me.assedxtesto.AutoSize = True
        Me.assedxtesto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.assedxtesto.Location = New System.Drawing.Point(15, 92)
        Me.assedxtesto.Name = "assedxtesto"
        Me.assedxtesto.Size = New System.Drawing.Size(184, 17)
        Me.assedxtesto.TabIndex = 3
        Me.assedxtesto.Text = "Valori dell'Asse Y a Destra"
        Me.assedxtesto.UseVisualStyleBackColor = True
        '
        'ok
        '
        Me.ok.Image = My.Resources.Resources.ok
        Me.ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ok.Location = New System.Drawing.Point(104, 352)
        Me.ok.Name = "ok"
        Me.ok.Size = New System.Drawing.Size(99, 25)
        Me.ok.TabIndex = 3
        Me.ok.Text = "&OK"
        Me.ok.UseVisualStyleBackColor = True
        '
        'annulla
        '
        Me.annulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.annulla.Image = My.Resources.Resources.annulla
        Me.annulla.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.annulla.Location = New System.Drawing.Point(213, 352)
        Me.annulla.Name = "annulla"
        Me.annulla.Size = New System.Drawing.Size(99, 25)
        Me.annulla.TabIndex = 4
        Me.annulla.Text = "&Annulla"
        Me.annulla.UseVisualStyleBackColor = True
        '
        'f_editoptgra2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.annulla
        Me.ClientSize = New System.Drawing.Size(324, 389)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.ok)
        Me.Controls.Add(Me.annulla)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_editoptgra2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Layout ed Aree"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.n_grafico, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.n_indicatore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.n_volume, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.n_sbalzo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents n_grafico As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents n_indicatore As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents n_volume As System.Windows.Forms.NumericUpDown
    Friend WithEvents l_totale As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents n_sbalzo As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents assesx As System.Windows.Forms.CheckBox
    Friend WithEvents assesxtesto As System.Windows.Forms.CheckBox
    Friend WithEvents assedx As System.Windows.Forms.CheckBox
    Friend WithEvents assedxtesto As System.Windows.Forms.CheckBox
    Friend WithEvents ok As System.Windows.Forms.Button
    Friend WithEvents annulla As System.Windows.Forms.Button
End Class
