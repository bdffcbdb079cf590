<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_acquisto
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
    'può essere modificata in Progettazione Windows Form.  
    'Non modificarla con l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_acquisto))
        Me.ok = New System.Windows.Forms.Button
        Me.annulla = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.t_importon = New System.Windows.Forms.TextBox
        Me.t_quote = New System.Windows.Forms.TextBox
        Me.t_eta = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.t_valq = New System.Windows.Forms.TextBox
        Me.o_tipo2 = New System.Windows.Forms.RadioButton
        Me.o_tipo1 = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.l_numqmax = New System.Windows.Forms.TextBox
        Me.l_nomet = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ok
        '
        Me.ok.Image = My.Resources.Resources.ok
        Me.ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ok.Location = New System.Drawing.Point(456, 290)
        Me.ok.Name = "ok"
        Me.ok.Size = New System.Drawing.Size(99, 25)
        Me.ok.TabIndex = 6
        Me.ok.Text = "&OK"
        Me.ok.UseVisualStyleBackColor = True
        '
        'annulla
        '
        Me.annulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.annulla.Image = My.Resources.Resources.annulla
        Me.annulla.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.annulla.Location = New System.Drawing.Point(565, 290)
        Me.annulla.Name = "annulla"
        Me.annulla.Size = New System.Drawing.Size(99, 25)
        Me.annulla.TabIndex = 7
        Me.annulla.Text = "&Annulla"
        Me.annulla.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.t_importon)
        Me.GroupBox2.Controls.Add(Me.t_quote)
        Me.GroupBox2.Controls.Add(Me.t_eta)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.t_valq)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(25, 156)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(628, 116)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Dettaglio della nuova Operazione:"
        '
        't_importon
        '
        Me.t_importon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_importon.Location = New System.Drawing.Point(522, 69)
        Me.t_importon.MaxLength = 20
        Me.t_importon.Name = "t_importon"
        Me.t_importon.Size = New System.Drawing.Size(86, 20)
        Me.t_importon.TabIndex = 5
        '
        't_quote
        '
        Me.t_quote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_quote.Location = New System.Drawing.Point(184, 69)
        Me.t_quote.MaxLength = 20
        Me.t_quote.Name = "t_quote"
        Me.t_quote.Size = New System.Drawing.Size(86, 20)
        Me.t_quote.TabIndex = 4
        '
        't_eta
        '
        Me.t_eta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_eta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.t_eta.Location = New System.Drawing.Point(184, 31)
        Me.t_eta.Name = "t_eta"
        Me.t_eta.Size = New System.Drawing.Size(86, 20)
        Me.t_eta.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(303, 35)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(213, 13)
        Me.Label6.TabIndex = 41
        Me.Label6.Text = "Valore Quota alla Data di Acquisto/Vendita:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(321, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(195, 13)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "Controvalore Netto di Acquisto/Vendita:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(87, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 13)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "Numero di Quote:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(17, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(161, 13)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Data di Acquisto/Vendita Quote:"
        '
        't_valq
        '
        Me.t_valq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_valq.Location = New System.Drawing.Point(522, 32)
        Me.t_valq.MaxLength = 20
        Me.t_valq.Name = "t_valq"
        Me.t_valq.Size = New System.Drawing.Size(86, 20)
        Me.t_valq.TabIndex = 3
        '
        'o_tipo2
        '
        Me.o_tipo2.AutoSize = True
        Me.o_tipo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.o_tipo2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.o_tipo2.Location = New System.Drawing.Point(301, 123)
        Me.o_tipo2.Name = "o_tipo2"
        Me.o_tipo2.Size = New System.Drawing.Size(183, 17)
        Me.o_tipo2.TabIndex = 1
        Me.o_tipo2.Text = "Operazione di Vendita (Sell)"
        Me.o_tipo2.UseVisualStyleBackColor = True
        '
        'o_tipo1
        '
        Me.o_tipo1.AutoSize = True
        Me.o_tipo1.Checked = True
        Me.o_tipo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.o_tipo1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.o_tipo1.Location = New System.Drawing.Point(301, 95)
        Me.o_tipo1.Name = "o_tipo1"
        Me.o_tipo1.Size = New System.Drawing.Size(189, 17)
        Me.o_tipo1.TabIndex = 0
        Me.o_tipo1.TabStop = True
        Me.o_tipo1.Text = "Operazione di Acquisto (Buy)"
        Me.o_tipo1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(22, 95)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(207, 13)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "Tipo di Operazione da effettuare sul Titolo:"
        '
        'l_numqmax
        '
        Me.l_numqmax.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.l_numqmax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_numqmax.Location = New System.Drawing.Point(301, 50)
        Me.l_numqmax.Name = "l_numqmax"
        Me.l_numqmax.ReadOnly = True
        Me.l_numqmax.Size = New System.Drawing.Size(152, 20)
        Me.l_numqmax.TabIndex = 36
        '
        'l_nomet
        '
        Me.l_nomet.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.l_nomet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_nomet.Location = New System.Drawing.Point(120, 15)
        Me.l_nomet.Name = "l_nomet"
        Me.l_nomet.ReadOnly = True
        Me.l_nomet.Size = New System.Drawing.Size(533, 20)
        Me.l_nomet.TabIndex = 35
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(22, 53)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(273, 13)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Numero Totale di Quote del Titolo presenti in Portafoglio:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(22, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(92, 13)
        Me.Label8.TabIndex = 33
        Me.Label8.Text = "Titolo selezionato:"
        '
        'f_acquisto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.annulla
        Me.ClientSize = New System.Drawing.Size(677, 322)
        Me.Controls.Add(Me.o_tipo2)
        Me.Controls.Add(Me.o_tipo1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.l_numqmax)
        Me.Controls.Add(Me.l_nomet)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ok)
        Me.Controls.Add(Me.annulla)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_acquisto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Crea una nuova Operazione Buy/Sell del Portafoglio ..."
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ok As System.Windows.Forms.Button
    Friend WithEvents annulla As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents t_valq As System.Windows.Forms.TextBox
    Friend WithEvents o_tipo2 As System.Windows.Forms.RadioButton
    Friend WithEvents o_tipo1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents l_numqmax As System.Windows.Forms.TextBox
    Friend WithEvents l_nomet As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents t_importon As System.Windows.Forms.TextBox
    Friend WithEvents t_quote As System.Windows.Forms.TextBox
    Friend WithEvents t_eta As System.Windows.Forms.DateTimePicker
End Class
