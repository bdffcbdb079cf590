<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExplorerStyleViewer
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' FileListView.OnItemActivate disposes the dialog inside the list's double-click, and Mono then
        ' still hands the mouse-up to the disposed list (ObjectDisposedException ends the program).
        ' While shown modally, the dispose only ends ShowDialog, as closing a dialog does.
        If disposing AndAlso Me.Modal AndAlso Me.Visible Then
            Me.DialogResult = DialogResult.OK
            Return
        End If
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
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.FileListView1 = New Momentum_X.FileListView
        Me.Label1 = New System.Windows.Forms.Label
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TreeView1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.FileListView1)
        Me.SplitContainer1.Size = New System.Drawing.Size(792, 447)
        Me.SplitContainer1.SplitterDistance = 250
        Me.SplitContainer1.TabIndex = 0
        '
        'TreeView1
        '
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.HideSelection = False
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(250, 447)
        Me.TreeView1.TabIndex = 0
        '
        'FileListView1
        '
        Me.FileListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FileListView1.FullRowSelect = True
        Me.FileListView1.HideSelection = False
        Me.FileListView1.Location = New System.Drawing.Point(0, 0)
        Me.FileListView1.Name = "FileListView1"
        Me.FileListView1.Size = New System.Drawing.Size(538, 447)
        Me.FileListView1.TabIndex = 0
        Me.FileListView1.UseCompatibleStateImageBehavior = False
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(0, 447)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(792, 22)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Selezionare la Cartella dei Dati Metastock e fare doppio click sul Titolo da aprire (viene importato nella Base Dati)."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ExplorerStyleViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 469)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Label1)
        Me.MinimizeBox = False
        Me.Name = "ExplorerStyleViewer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Apri un Titolo da File Metastock"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents FileListView1 As Momentum_X.FileListView
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
