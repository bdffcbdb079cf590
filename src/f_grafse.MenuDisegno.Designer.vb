Partial Class f_grafse
    Inherits System.Windows.Forms.Form

    Friend WithEvents Trend3PSbalzo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Trend2PExt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FigureButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents Rettangolo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Cerchio As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FibButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents FibLines As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FibFan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModifyButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ModifyEntity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SpessButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents Spess1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Spess2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents OperazioneBuySell As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DockWindow As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Trend2POrizz As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Trend1POrizz As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Trend2PVert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Trend1PVert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrendParall As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PuntoPrezzo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Testo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Trend2P As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EraseEntity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EraseAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModifyColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectCurs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PropButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ProprietaTitolo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditValori As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnnotazioniTrading As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorBlu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorRosso As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnDockWindow As System.Windows.Forms.ToolStripButton
    Friend WithEvents combo2 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents combo3 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents combo1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ColorArancione As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorVerde As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorViola As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorAzzurro As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorGiallo As System.Windows.Forms.ToolStripMenuItem

End Class
