<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any code added to this constructor must come after InitializeComponent if it touches the
    ''' controls declared below, because those fields are only set when the designer code runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form is disposed even if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from the finalizer, and managed objects must
            ' not be touched then. The container can also be Nothing when the form holds no
            ' components that need it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Dim scalayv As Single
    Dim scalayi As Single
    Dim xarea As Long  'massime dimensioni oggetto picturebox (nell'area si disegna il grafico)
    Dim sb1 As Long   'scrollbar grafico
    Dim sb2 As Long   'scrollbar ind
    Dim sb3 As Long   'scrollbar legenda
    Dim sb4 As Long
    Dim hvol As Long
    Dim minind As Single
    Dim maxind As Single
    Dim ovx As Long  'coord.x del mouse all'ultimo refresh
    Dim oix As Long
    Dim stepgr As Single
    Dim stepvl As Single
    Dim tind As Integer
    Dim stesto As String
    Dim rnslotptmp As Long
    Dim rezfactor As Integer
    Dim rezyfactor As Integer

    Dim nishift As Integer   'numero di shift positivi e negativi del visual,utilizzati per fare il pan(tipovisg=2)
    Dim volmpr As Single        'variabili prima-ultima barra presente sul grafico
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
    Dim demapr As Single
    Dim smapr As Single
    ''' <summary>
    ''' Both arrays have a fixed 101 slots, indexes 0 to 100. Because they are sized alike, an index
    ''' that is valid for one is valid for the other, but writing index 101 throws.
    ''' </summary>
    Dim VettDtDEMA(100) As Object
    Dim VettOpeDEMA(100) As Integer
    Dim NumOpeDEMA As Integer

End Class
