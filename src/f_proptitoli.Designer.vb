<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_proptitoli
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents ck_trading As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ck_tssecondario As System.Windows.Forms.CheckBox
    Friend WithEvents ck_tsprimario As System.Windows.Forms.CheckBox
    Friend WithEvents ck_ptlribasso As System.Windows.Forms.CheckBox
    Friend WithEvents ck_ptlrialzo As System.Windows.Forms.CheckBox
    Friend WithEvents ck_takeprofit As System.Windows.Forms.CheckBox
    Friend WithEvents ck_stoploss As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents combo2 As System.Windows.Forms.ComboBox
    Friend WithEvents combo1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents t_commento As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents t_nome As System.Windows.Forms.TextBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents t_ticker5 As System.Windows.Forms.TextBox
    Friend WithEvents t_ticker6 As System.Windows.Forms.TextBox
    Friend WithEvents t_ticker3 As System.Windows.Forms.TextBox
    Friend WithEvents t_ticker2 As System.Windows.Forms.TextBox
    Friend WithEvents t_ticker4 As System.Windows.Forms.TextBox
    Friend WithEvents t_ticker1 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents t_ggvol As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents t_ggmm3 As System.Windows.Forms.TextBox
    Friend WithEvents t_ggmm2 As System.Windows.Forms.TextBox
    Friend WithEvents t_ggbb As System.Windows.Forms.TextBox
    Friend WithEvents t_ggmm1 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents t_ndevstd As System.Windows.Forms.TextBox
    Friend WithEvents ck_mm3 As System.Windows.Forms.CheckBox
    Friend WithEvents ck_mm2 As System.Windows.Forms.CheckBox
    Friend WithEvents ck_mm1 As System.Windows.Forms.CheckBox
    Friend WithEvents combo4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents c_note2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents t_note2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents c_note1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents t_note1 As System.Windows.Forms.TextBox
    Friend WithEvents ch_applica00 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ch_applica01 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica09 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica08 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica07 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica06 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica05 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica04 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica03 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica02 As System.Windows.Forms.CheckBox
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents c_paniere As System.Windows.Forms.ComboBox
    Friend WithEvents r_paniere As System.Windows.Forms.RadioButton
    Friend WithEvents r_alltitoli As System.Windows.Forms.RadioButton
    Friend WithEvents ch_applica15 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica14 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica13 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica12 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica11 As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ch_applica10 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica22 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica21 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica20 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica19 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica18 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica17 As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ch_applica16 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica26 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica25 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica24 As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ch_applica23 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica27 As System.Windows.Forms.CheckBox
    Friend WithEvents ck_metastock As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents combo3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents t_ggadx As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents t_ggmmadx As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents t_ggvs As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents t_ggmmvs As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents t_ggmmobv As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents t_ggsto As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents t_ggmmsto As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents t_ggpc As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents t_ggmmpc As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents t_ggmmmacd As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents t_ggroc As System.Windows.Forms.TextBox
    Friend WithEvents t_ggmmroc As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents t_ggrsi As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents t_ggmmrsi As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents ch_applica35 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica34 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica33 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica32 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica31 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica30 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica29 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica28 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents t_sogliaadx As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents t_sogliapc As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents t_sogliavol As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents t_sogliamacd As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents t_sogliaobv As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents t_sogliaroc As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents t_sogliasto As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents t_sogliarsi As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents ch_AttivaTSSEC As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents t_tsprggmm2 As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents t_tsprggmm1 As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents ch_AttivaTSPR As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica39 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica38 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica37 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica36 As System.Windows.Forms.CheckBox
    Friend WithEvents ch_applica40 As System.Windows.Forms.CheckBox
    Friend WithEvents ck_trailstoploss As System.Windows.Forms.CheckBox
    Friend WithEvents t_tslsoglia As System.Windows.Forms.TextBox
    Friend WithEvents t_tslnumgg As System.Windows.Forms.TextBox
End Class
