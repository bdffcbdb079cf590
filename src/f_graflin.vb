Option Strict Off
Imports VB = Microsoft.VisualBasic
Imports System.Diagnostics
Imports System.Threading


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f_graflin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared with Dim at class level, these fields are private to the form. Each one holds its
    ''' type's default value (0, False or Nothing) until code assigns it.
    ''' </summary>
    Dim ParametriATT As MMain.StructParamAT
    Dim GraficoAvanzato As MMain.StructGraficoAvanzato
    Dim myrntitolo As Long   REM variabile utilizzata per mantenere il recordno del titolo del quale si vogliono visualizzare i dati (comune a tutte le funzioni)
    Dim flagregen As Boolean
    Dim scalax As Single
    Dim scalayv As Single
    Dim scalayg As Single
    Dim scalayi As Single
    Dim xarea As Long
    Dim yarea As Long
    Dim sb1 As Long
    Dim sb2 As Long
    Dim sb3 As Long
    Dim sb4 As Long
    Dim hvol As Long
    Dim hind As Long
    Dim hgra As Long
    Dim lgra As Long
    Dim minass As Single
    Dim maxass As Single
    Dim minvol As Single
    Dim maxvol As Single
    Dim minind As Single
    Dim maxind As Single
    Dim ovx As Long
    Dim ovy As Long
    Dim ogx As Long
    Dim ogy As Long
    Dim oix As Long
    Dim oiy As Long
    Dim stepdt As Long
    Dim stepgr As Single
    Dim stepvl As Single
    Dim dragtip As Integer
    Dim linep1x As Single
    Dim linep1y As Single
    Dim linep2x As Single
    Dim linep2y As Single
    Dim linep3x As Single
    Dim linep3y As Single
    Dim tind As Integer
    ''' <summary>
    ''' A String field starts as Nothing until it is assigned.
    ''' </summary>
    Dim stesto As String
    Dim rnslotptmp As Long
    Dim origyfib As Single
    Dim rezfactor As Integer
    Dim rezyfactor As Integer
    Dim xprec As Long
    Dim yprec As Long
    Dim curcro As Integer
    Dim valperdiff As Single
    Dim nishift As Integer
    Dim tipovisg As Integer
    Dim numval As Integer
    Dim numval2 As Integer
    Dim volmpr As Single
    Dim valpr As Single
    Dim mm1pr As Single
    Dim mm2pr As Single
    Dim mm3pr As Single
    Dim bol1pr As Single
    Dim bol2pr As Single
    Dim psarpr As Single
    Dim indpr As Single
    Dim mmipr As Single
    Dim eqlpr As Single
    Dim sformv As String
    Dim stitolog As String
    Dim nytmp As Integer
    Dim divisv As Single
    Dim arrot As Single
    Dim ik As Single
    ''' <summary>
    ''' These three fields are declared As Object. With Option Strict Off they can hold any value,
    ''' and member access or arithmetic on them is resolved only at run time. A value type stored
    ''' here is boxed.
    ''' </summary>
    Dim dtini As Object
    Dim dtini2 As Object
    Dim dtfin As Object
    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until it is sized with ReDim, and code
    ''' reading it must allow for that.
    ''' </summary>
    Dim VettDatiGiorno() As MMain.DatiGiorno
    ''' <summary>
    ''' These flags are Integer, not Boolean like flagregen. Checks on them compare numbers, and
    ''' each one starts at 0.
    ''' </summary>
    Dim flagscrollarea As Integer
    Dim posyscroll As Integer
    Dim tipscrollarea As Integer
    Dim valxperpan As Integer
    Dim flagnorepeat As Integer

    ''' <summary>
    ''' InitializeComponent must run first: every control field below stays Nothing until it is
    ''' created there.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes MyBase.Dispose run even if disposing a component throws, so the base
        ' form's cleanup always happens.
        Try
            ' Components are disposed only on an explicit Dispose, not on the finalizer path. This
            ' container owns Timer1, so the timer is stopped and freed here.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container also disposes every component that was registered with
                ' it.
                components.Dispose()
            End If
        Finally
            ' The base Form disposes its child controls, including ToolStripContainer1 and the
            ' chart it holds.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_graflin))
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer
        Me.gra1 = New AxMSChart20Lib.AxMSChart
        Me.t_data2 = New System.Windows.Forms.DateTimePicker
        Me.t_data1 = New System.Windows.Forms.DateTimePicker
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.Apri = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.combo2 = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.combo3 = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.combo4 = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.SaveImage = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.DockWindow = New System.Windows.Forms.ToolStripButton
        Me.UnDockWindow = New System.Windows.Forms.ToolStripButton
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        CType(Me.gra1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.gra1)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.t_data2)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.t_data1)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.ToolStrip1)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(759, 471)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(759, 471)
        Me.ToolStripContainer1.TabIndex = 0
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'gra1
        '
        Me.gra1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gra1.DataSource = Nothing
        Me.gra1.Location = New System.Drawing.Point(2, 27)
        Me.gra1.Name = "gra1"
        Me.gra1.OcxState = CType(resources.GetObject("gra1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.gra1.Size = New System.Drawing.Size(756, 443)
        Me.gra1.TabIndex = 6
        '
        't_data2
        '
        Me.t_data2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.t_data2.Location = New System.Drawing.Point(175, 2)
        Me.t_data2.Name = "t_data2"
        Me.t_data2.Size = New System.Drawing.Size(84, 20)
        Me.t_data2.TabIndex = 1
        '
        't_data1
        '
        Me.t_data1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.t_data1.Location = New System.Drawing.Point(87, 2)
        Me.t_data1.Name = "t_data1"
        Me.t_data1.Size = New System.Drawing.Size(84, 20)
        Me.t_data1.TabIndex = 0
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Apri, Me.ToolStripSeparator1, Me.ToolStripLabel1, Me.ToolStripSeparator9, Me.ToolStripSeparator10, Me.combo2, Me.ToolStripSeparator11, Me.combo3, Me.ToolStripSeparator2, Me.combo4, Me.ToolStripSeparator3, Me.SaveImage, Me.ToolStripSeparator4, Me.DockWindow, Me.UnDockWindow})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(759, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'Apri
        '
        Me.Apri.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Apri.Image = My.Resources.Resources.openfolderHS
        Me.Apri.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Apri.Name = "Apri"
        Me.Apri.Size = New System.Drawing.Size(23, 22)
        Me.Apri.Text = "ToolStripButton1"
        Me.Apri.ToolTipText = "Apri la lista Titoli con le relative opzioni"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(57, 22)
        Me.ToolStripLabel1.Text = "Intervallo:"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.AutoSize = False
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(88, 25)
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.AutoSize = False
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(88, 25)
        '
        'combo2
        '
        Me.combo2.AutoSize = False
        Me.combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo2.MaxDropDownItems = 26
        Me.combo2.Name = "combo2"
        Me.combo2.Size = New System.Drawing.Size(60, 21)
        Me.combo2.ToolTipText = "Impostazione dell'intervallo per il Grafico a ritroso dalla Data di Fine"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'combo3
        '
        Me.combo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo3.MaxDropDownItems = 26
        Me.combo3.Name = "combo3"
        Me.combo3.Size = New System.Drawing.Size(140, 25)
        Me.combo3.ToolTipText = "Tipo di Visualizzazione dei Dati"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'combo4
        '
        Me.combo4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo4.MaxDropDownItems = 26
        Me.combo4.Name = "combo4"
        Me.combo4.Size = New System.Drawing.Size(140, 25)
        Me.combo4.ToolTipText = "Modalità di Visualizzazione dei Dati Mancanti"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'SaveImage
        '
        Me.SaveImage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveImage.Image = My.Resources.Resources.CopyHS
        Me.SaveImage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveImage.Name = "SaveImage"
        Me.SaveImage.Size = New System.Drawing.Size(23, 22)
        Me.SaveImage.Text = "Copia il Grafico negli Appunti"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'DockWindow
        '
        Me.DockWindow.Checked = True
        Me.DockWindow.CheckOnClick = True
        Me.DockWindow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DockWindow.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DockWindow.Image = My.Resources.Resources.TileWindowsHorizontallyHS
        Me.DockWindow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DockWindow.Name = "DockWindow"
        Me.DockWindow.Size = New System.Drawing.Size(23, 22)
        Me.DockWindow.Text = "DockWindow"
        Me.DockWindow.ToolTipText = "Aggancia la Finestra corrente nel Desktop di Momentum"
        '
        'UnDockWindow
        '
        Me.UnDockWindow.CheckOnClick = True
        Me.UnDockWindow.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.UnDockWindow.Image = My.Resources.Resources.WindowsHS
        Me.UnDockWindow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.UnDockWindow.Name = "UnDockWindow"
        Me.UnDockWindow.Size = New System.Drawing.Size(23, 22)
        Me.UnDockWindow.Text = "DockWindow"
        Me.UnDockWindow.ToolTipText = "Sgancia la Finestra corrente nel Desktop di Momentum"
        '
        'Timer1
        '
        Me.Timer1.Interval = 45000
        '
        'f_graflin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(759, 471)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "f_graflin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Grafico Lineare Multiplo ..."
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.ContentPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        CType(Me.gra1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls, and reassigning a field moves its
    ''' handlers to the new object.
    ''' </summary>
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    ''' <summary>
    ''' The two pickers use the short date format. They are not items of ToolStrip1; they are
    ''' separate controls laid over the toolbar row at y 2.
    ''' </summary>
    Friend WithEvents t_data1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents t_data2 As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' The designer sets an Interval of 45000 ms, so once enabled the timer ticks every 45 seconds.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' ToolStrip1 is placed in the container's ContentPanel, not in a docking panel, and its grip
    ''' is hidden, so the user cannot move it. The chart starts at y 27, just below the 25-pixel
    ''' strip.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' Separators 9 and 10 have AutoSize off and are 88 pixels wide. They reserve empty space in
    ''' the toolbar for the date pickers. For example, Apri (23), Separator1 (6) and the label (57)
    ''' add up to about 86, where t_data1 sits at x 87. Then 86 + 88 is about 174, where t_data2
    ''' sits at x 175.
    ''' </summary>
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' combo2 has AutoSize off, which keeps its fixed 60-pixel width. All three combos use
    ''' DropDownList, so only items from their lists can be chosen and no text can be typed.
    ''' </summary>
    Friend WithEvents combo2 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents combo3 As System.Windows.Forms.ToolStripComboBox
    ''' <summary>
    ''' Apri shows only its image. Its Text is not displayed, and the tooltip comes from
    ''' ToolTipText.
    ''' </summary>
    Friend WithEvents Apri As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The chart's design-time settings come from the OcxState data in the form resources, not from
    ''' code, so changing them goes through the designer.
    ''' </summary>
    Friend WithEvents gra1 As AxMSChart20Lib.AxMSChart
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents combo4 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' SaveImage has no ToolTipText, so its Text is what the tooltip shows.
    ''' </summary>
    Friend WithEvents SaveImage As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' DockWindow starts checked. Both buttons use CheckOnClick, so each click toggles only the
    ''' button that was clicked. These settings alone do not keep the two buttons opposite to each
    ''' other.
    ''' </summary>
    Friend WithEvents DockWindow As System.Windows.Forms.ToolStripButton
    Friend WithEvents UnDockWindow As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
End Class
