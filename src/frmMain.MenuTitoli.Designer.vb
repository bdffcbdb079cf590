Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripSeparator47 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator48 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EliminaTutteLeEntitàGraficheDiTuttiIGraficiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UtilitàToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModificaLaPasswordDiAccessoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatiDiRegistrazioneDellaLicenzaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Online As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator33 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FunzioniCancellazionePortToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Statistiche As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator29 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents Interrompi As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TitoliToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivioDiTuttiITitoliToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrigliaPerLEditDiTuttiITitoliToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImpostaLeProprietàDeiTitoliToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FunzioniAvanzateDiEliminazioneDeiTitoliToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator37 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator39 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents spldatabase As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents NuovoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalvaConNomeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApriDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator49 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TitProp As System.Windows.Forms.ToolStripButton
    Friend WithEvents PortBuySell As System.Windows.Forms.ToolStripButton
    Friend WithEvents TitGrid As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CiclaAggExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TimerExcel As System.Windows.Forms.Timer
    Friend WithEvents TimerTicker As System.Windows.Forms.Timer
    Friend WithEvents SalvaAreaDiLavoroCorrenteSuFileModelloToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
