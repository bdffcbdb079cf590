Partial Class f_grafse
    Inherits System.Windows.Forms.Form

    Friend WithEvents ColorPersonalizzato As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents area As System.Windows.Forms.PictureBox
    Friend WithEvents SplitVisualizza As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents visgriglia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents vistrendline As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents visptl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents visritracciamenti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents visfan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents visfanincrociati As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents visoperazioni As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents visbollinger As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents vispsar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents visindibar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents vissltpon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents vissltpoff As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents vissltpestesi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents vistspr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents vistssec As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents visequity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents visequityls As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents visallopt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LayoutFinestra As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PreferenzeDeiGraficiAvanzatiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EliminaUnoStopLossOTakeProfitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiaParallela As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApriAltroGrafico As System.Windows.Forms.ToolStripButton
    Friend WithEvents ApriMetastock As System.Windows.Forms.ToolStripButton
    Friend WithEvents ButCursor As System.Windows.Forms.ToolStripButton
    Friend WithEvents SelectPTL As System.Windows.Forms.ToolStripButton
    Friend WithEvents DeleteEnt As System.Windows.Forms.ToolStripButton
    Friend WithEvents redimw As System.Windows.Forms.ToolStripButton
    Friend WithEvents vispivot As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separat_DEMA As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VisualDEMA As System.Windows.Forms.ToolStripButton
    Friend WithEvents EditDatiDEMA As System.Windows.Forms.ToolStripButton
    Friend WithEvents ApriPortDEMA As System.Windows.Forms.ToolStripButton
End Class
