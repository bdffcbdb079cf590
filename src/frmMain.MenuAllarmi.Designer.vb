Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents RipetiCiclicamenteIlDownloadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApriUnPortafoglioListaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivioDeiPortafogliEListeTitoliToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AcquistaOVendiUnTitoloDelPortafoglioCorrenteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListaDiTutteLeOperazioniDiAcquistoOVenditaDelPortafoglioCorrenteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator38 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ApriUnGraficoPerLAnalisiTecnicaAvanzataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApriUnGraficoDaFileMetastockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApriUnGraficoLineareMultiploToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreferenzeDeiGraficiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator40 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ApriUnaTabellaPerLAnalisiAvanzataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScansioneAvanzataDeiTitoliPerIlTradingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatisticheSuiRendimentiDelPortafoglioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator41 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VisualizzaLaListaDiTuttiGliAllarmiScattatiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReimpostaGliAllarmiStopLossToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestSugliAllarmiStopLossETakeProfitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestDegliAllarmiDiPerforazioneTrendlineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestDegliAllarmiSuiTradingSystemsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator42 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator44 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EliminaTuttiGliAllarmiScattatiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator43 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GrigliaDiTuttiStopLossETakeProfitImpostatiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EliminaTuttiGliStopLossETakeProfitImpostatiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator45 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EffettuaIlTestSugliStopLossETakeProfitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EffettuaIlTestSullePerforazioniDelleTrendlineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EffettuaIlTestSuiTradingSystemsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AggiornaDaExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator46 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EliminaTuttiIDatiDiOggiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
