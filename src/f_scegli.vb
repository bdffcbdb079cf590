' Modal picker that lets the user choose one security record and hands its RN back through the
' shared rntitolo variable, with DialogResult OK, or with rntitolo set to 0 on Cancel.
' MostraTitoli refills the combo list through LoadLista, then rebuilds the tree with four root
' nodes in a fixed order: current portfolio, trading selection, internal archive by type, and
' Metastock archive. Each leaf carries its record's RN in Tag. A choice can come from the tree (OK
' or double click), from the combo list (Enter) or from a LIKE search on a chosen column, and all
' three end in Ritorno. Ritorno stores the tree-refresh preference and hides the form instead of
' closing it, so the built tree is kept for the next showing. The loaders depend on roots and
' categories existing at the positions MostraTitoli creates them, and combo1 items stay aligned
' with v_rn by index.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Public Class f_scegli
  ''' <summary>
  ''' ss1, ss2 and ss3 are shared scratch fields that every loader overwrites on each row with
  ''' Paniere, Nome and Tipo, each set to a single space when the column is null.
  ''' </summary>
  Dim ss1, ss2, ss3, ss4 As String
  Dim rnnum As Long
  ''' <summary>
  ''' Holds the RN of each combo1 item at the same index; LoadLista fills both together, so
  ''' combo1.SelectedIndex picks the matching record in combo1_KeyUp.
  ''' </summary>
  Dim v_rn() As Long
  ''' <summary>
  ''' Set to True around every tree rebuild. As an Integer it then holds -1, so Not floading is 0
  ''' during a rebuild and -1 otherwise, which is what combo1_KeyUp and cercaticker_Click test.
  ''' </summary>
  Dim floading As Integer
  ''' <summary>
  ''' Index of the last combo1 match; cerca_Click resets it and trova_Click resumes its scan just
  ''' after it.
  ''' </summary>
  Dim searchindex As Integer

  Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
    rntitolo = 0
    index_node = 0
    index_parent = 0
    ' SelectedNode may be Nothing. Only leaves carry an RN in Tag; folders and roots have none,
    ' which converts to 0, so picking a folder leaves rntitolo at 0 and the dialog stays open.
    If tree.SelectedNode IsNot Nothing Then
      rntitolo = tree.SelectedNode.Tag
    End If
    If rntitolo <> 0 Then
      ' A tagged node always sits under a root or folder, so Parent is not Nothing here; both
      ' indices are positions within their own collections, not keys.
      index_parent = tree.SelectedNode.Parent.Index
      index_node = tree.SelectedNode.Index
      Ritorno()
    End If
  End Sub

  Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
    ' Clearing rntitolo tells the caller that nothing was chosen, even if an earlier choice had
    ' left a value there.
    rntitolo = 0
    DialogResult = DialogResult.Cancel
    Me.Hide()
  End Sub

  Private Sub f_scegli_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
    ' Runs on every showing of the hidden form, so the label, the checkbox and the title are
    ' refreshed from shared state each time, while the tree itself is not rebuilt here.
    If rnportafoglio <> 0 Then
      l_nomep.Text = PreferenzeGenerali.GeneraleNomeUltimoPortafoglio
    Else
      l_nomep.Text = ""
    End If
    If PreferenzeGenerali.GeneraleNoAggiornamentoAlberoTitoli = 0 Then
      ch_noaggalbero.CheckState = CheckState.Unchecked
    Else
      ch_noaggalbero.CheckState = CheckState.Checked
    End If
    ' Ritorno resets tipsce to 0, so after a confirmed choice the next showing uses the plain
    ' title unless the caller sets 1 again.
    If tipsce = 1 Then
      Me.Text = "Selezionare un Titolo qualunque del Paniere da Esportare ..."
    Else
      Me.Text = "Selezionare il Titolo Desiderato ..."
    End If
    ' Gives keyboard focus to the tree so the arrow keys move through it at once.
    tree.Select()
  End Sub

  Private Sub f_scegli_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' fscegli is a global flag, so this handler builds the tree at most once while the flag stays
    ' set; later rebuilds go through aggalbero_Click or scegli_Click.
    If Not fscegli Then
      fscegli = True
      ' Or evaluates both sides: the build runs when the tree is empty or when the keep-tree box
      ' is unchecked. combo2 also gets the default column name that cercaticker_Click searches.
      If tree.Nodes.Count = 0 Or ch_noaggalbero.CheckState = CheckState.Unchecked Then
        combo2.Text = "Ticker3"
        floading = True
        ' Sorting is turned off so nodes keep the SQL order and the Add order. Every loader finds
        ' the node it just added by position (Nodes(e), Nodes(nc)), and that lookup needs the two
        ' orders to match.
        tree.Sorted = False
        MostraTitoli()
        floading = False
      End If
    End If
  End Sub

  Sub MostraTitoli()
    Cursor.Current = Cursors.WaitCursor
    ' LoadLista runs first and independently of the tree, refilling combo1 and v_rn.
    LoadLista()

    '*** Visualizzazione Treeview
    tree.Nodes.Clear()      '*** Cancella dal Treeview tutti i nodi
    ' These calls fix the root order: Nodes(0) portfolio, Nodes(1) trading, Nodes(2) Momentum
    ' archive, Nodes(3) Metastock. The loaders address roots by these numbers. LoadTreePortafoglio
    ' adds its root even when no portfolio is open, which keeps the later positions in place.
    LoadTreePortafoglio()
    LoadTreeFlagTrading()

    tree.Nodes.Add("m", "Archivio di Momentum", 4)

    '*** Titoli
    tree.Nodes(2).Nodes.Add("m0", "TITOLI", 4)
    ' Each category is added before its loader runs, and nindex must equal its position under
    ' Nodes(2): TITOLI is 0, ETF 1, FONDI 2, and so on up to MATERIE PRIME at 8.
    LoadTreeFlagFolder(0, "TITOLO", 1)                            'Cerca e riempi il Treeview per il Flag della Cartella
    '*** Titoli

    '*** ETF
    tree.Nodes(2).Nodes.Add("m1", "ETF", 4)
    ' The last argument picks the label format in LoadTreeFlagTipo: 1 shows Nome only, 2 shows
    ' Paniere and Nome.
    LoadTreeFlagTipo(1, "ETF", 2)
    '*** ETF

    '*** FONDI
    tree.Nodes(2).Nodes.Add("m2", "FONDI", 4)
    ' FONDI is child 2 of Nodes(2), and its two sub-folders become its children 0 and 1, which is
    ' why the two fund loaders receive (2, 0) and (2, 1).
    tree.Nodes(2).Nodes(2).Nodes.Add("m20", "Elenco Alfabetico", 4)
    LoadTreeAlfabetFolder(2, 0, "FONDO", 2)                       'Cerca e riempi il Treeview per ordine alfabetico
    tree.Nodes(2).Nodes(2).Nodes.Add("m21", "Elenco Categorie", 4)
    LoadTreeFlagFundFolder(2, 1, "FONDO", 1)                      'Cerca e riempi il Treeview per il Flag della Cartella
    '*** FONDI

    '*** Obbligazioni
    tree.Nodes(2).Nodes.Add("m3", "OBBLIGAZIONI", 4)
    LoadTreeFlagTipo(3, "OBBLIGAZIONE", 1)
    '*** Obbligazioni

    '*** Valute
    tree.Nodes(2).Nodes.Add("m4", "VALUTE", 4)
    LoadTreeFlagTipo(4, "VALUTA", 1)
    '*** Valute

    '*** Indici
    tree.Nodes(2).Nodes.Add("m5", "INDICI", 4)
    LoadTreeFlagTipo(5, "INDICE", 2)
    '*** Indici

    '*** Futures
    tree.Nodes(2).Nodes.Add("m6", "FUTURES", 4)
    LoadTreeFlagTipo(6, "FUTURE", 2)
    '*** Futures

    '*** Derivati
    tree.Nodes(2).Nodes.Add("m7", "DERIVATI", 4)
    LoadTreeFlagTipo(7, "DERIVATO", 2)
    '*** Derivati

    '*** Materie Prime
    tree.Nodes(2).Nodes.Add("m8", "MATERIE PRIME", 4)
    LoadTreeFlagTipo(8, "MATERIA PRIMA", 1)
    '*** Materie Prime

    '*** Archivio Esterno Metastock
    tree.Nodes.Add("s", "Archivio esterno in formato Metastock", 4)
    ' The Metastock branch gets only records with Tipo TITOLO and TipoMetastock non-zero; every
    ' archive loader under Nodes(2) filters with TipoMetastock=0.
    LoadTreeFlagFolderMS()

    Cursor.Current = Cursors.Default
  End Sub

  Private Sub LoadLista()
    Dim DBComando As OleDbCommand
    Dim DBDataSet As DataSet
    Dim DBDataAdapter As OleDbDataAdapter
    Dim DBRiga As DataRow
    Dim e, nflag As Integer

    combo1.Items.Clear()
    nflag = 0
    '*** Caricamento del combo1 (lista alfabetica di tutti i titoli)
    DBComando = New OleDbCommand
    With DBComando
      .Connection = DBConnessione2
      .CommandType = CommandType.Text
      ' Ordering by Nome, then Paniere, gives the alphabetical list that cerca_Click and
      ' trova_Click walk in order.
      .CommandText = "SELECT Titoli.Nome, Titoli.Paniere, Titoli.RN FROM Titoli ORDER BY Titoli.Nome, Titoli.Paniere "
    End With
    DBDataAdapter = New OleDbDataAdapter
    DBDataAdapter.SelectCommand = DBComando
    DBDataSet = New DataSet
    DBDataAdapter.Fill(DBDataSet)

    If DBDataSet.Tables(0).Rows.Count > 0 Then
      ' ReDim takes the upper bound, so v_rn has Rows.Count + 11 slots, more than the at most
      ' Rows.Count entries written.
      ReDim v_rn(DBDataSet.Tables(0).Rows.Count + 10)
      e = 0
      For Each DBRiga In DBDataSet.Tables(0).Rows                         'Legge ogni riga della tabella
        ' Rows with a null Nome are skipped for both combo1 and v_rn, and e advances only inside
        ' this branch, so combo1 item i and v_rn(i) always describe the same row.
        If Not IsDBNull(DBRiga.Item("Nome")) Then
          ' Pads or cuts the trimmed name to exactly 60 characters so the basket column lines up.
          ' For example "ENI" becomes "ENI" plus 57 spaces, and then " [X]" is appended; the
          ' search handlers cut the text at that "[".
          ss2 = Mid(Trim(DBRiga.Item("Nome")) & Space(60), 1, 60)
          If IsDBNull(DBRiga.Item("Paniere")) Then
            ss1 = " "
          Else
            ss1 = Trim(DBRiga.Item("Paniere"))
          End If
          combo1.Items.Add(ss2 & " [" & ss1 & "]")                        'Carica il combo1 con tutti i titoli
          v_rn(e) = DBRiga.Item("RN")
          e = e + 1
        End If
      Next
    End If
    DBDataSet = Nothing
    DBDataAdapter = Nothing
    DBComando = Nothing
    ' Shows the first title; when no rows were read the selection stays at -1.
    If combo1.Items.Count > 0 Then
      combo1.SelectedIndex = 0
    End If
  End Sub
  Private Sub LoadTreePortafoglio()
    Dim DBComando As OleDbCommand
    Dim DBDataSet As DataSet
    Dim DBDataAdapter As OleDbDataAdapter
    Dim DBRiga As DataRow
    Dim e, nflag As Integer

    '*** SubFolder: Portafoglio
    tree.Nodes.Add("p", "Titoli del Portafoglio Corrente", 12)
    ' The root node is added before this test, so when rnportafoglio is 0 it stays empty but still
    ' holds position 0.
    If rnportafoglio <> 0 Then
      DBComando = New OleDbCommand
      With DBComando
        .Connection = DBConnessione2
        .CommandType = CommandType.Text
        ' Joins TitoliPortafoglio to Titoli on RNTitolo for the open portfolio only, in NP order,
        ' so the leaves follow the portfolio's own sequence.
        .CommandText = "SELECT TitoliPortafoglio.NP, Titoli.Paniere, Titoli.Nome, Titoli.Tipo, Titoli.FlagTrading, " & _
                        "TitoliPortafoglio.RNPortafoglio, TitoliPortafoglio.RNTitolo, TitoliPortafoglio.RN " & _
                        "FROM Titoli INNER JOIN TitoliPortafoglio ON Titoli.RN = TitoliPortafoglio.RNTitolo " & _
                        "WHERE (((TitoliPortafoglio.RNPortafoglio)=" & Trim(Str(rnportafoglio)) & ")) " & _
                        "ORDER BY TitoliPortafoglio.NP"
      End With
      DBDataAdapter = New OleDbDataAdapter
      DBDataAdapter.SelectCommand = DBComando
      DBDataSet = New DataSet
      DBDataAdapter.Fill(DBDataSet)

      If DBDataSet.Tables(0).Rows.Count > 0 Then
        e = 0
        For Each DBRiga In DBDataSet.Tables(0).Rows                 'Legge ogni riga della tabella
          ' Titles flagged for trading get image 2, the same image the trading branch uses; the
          ' others get image 6.
          If DBRiga.Item("FlagTrading") = 0 Then
            nflag = 6
          Else
            nflag = 2
          End If
          If IsDBNull(DBRiga.Item("Paniere")) Then
            ss1 = " "
          Else
            ss1 = DBRiga.Item("Paniere")
          End If
          If IsDBNull(DBRiga.Item("Nome")) Then
            ss2 = " "
          Else
            ss2 = DBRiga.Item("Nome")
          End If
          If IsDBNull(DBRiga.Item("Tipo")) Then
            ss3 = " "
          Else
            ss3 = DBRiga.Item("Tipo")
          End If
          tree.Nodes(0).Nodes.Add("p" & Trim(Str(DBRiga.Item("RNTitolo"))), ss1 & "    " & ss2 & "    (" & ss3 & ")", nflag)
          ' e counts the leaves added so far, so Nodes(e) is the node just added. Its Tag is
          ' RNTitolo, the title's RN, not the RN of the TitoliPortafoglio row.
          tree.Nodes(0).Nodes(e).Tag = DBRiga.Item("RNTitolo")                 'Inserisce una stringa che identifica il record del database del titolo appena caricato (Momentum)
          e = e + 1

        Next
      End If
      DBDataSet = Nothing
      DBDataAdapter = Nothing
      DBComando = Nothing
    End If

  End Sub

  Private Sub LoadTreeFlagTrading()
    Dim DBComando As New OleDbCommand
    Dim DBDataSet As DataSet
    Dim DBDataAdapter As OleDbDataAdapter
    Dim DBRiga As DataRow
    Dim e, nflag As Integer

    '*** SubFolder: Trading
    tree.Nodes.Add("t", "Titoli Selezionati per il Trading", 13)
    With DBComando
      .Connection = DBConnessione2
      .CommandType = CommandType.Text
      ' Any non-zero FlagTrading qualifies, and ordering by Tipo first groups the types within
      ' this flat list.
      .CommandText = "SELECT Titoli.RN, Titoli.Paniere, Titoli.Nome, Titoli.Tipo, Titoli.FlagTrading " & _
                     "FROM Titoli WHERE Titoli.FlagTrading<>0 " & _
                     "ORDER BY Titoli.Tipo, Titoli.Paniere, Titoli.Nome"
    End With
    DBDataAdapter = New OleDbDataAdapter
    DBDataAdapter.SelectCommand = DBComando
    DBDataSet = New DataSet
    DBDataAdapter.Fill(DBDataSet)

    If DBDataSet.Tables(0).Rows.Count > 0 Then
      e = 0
      For Each DBRiga In DBDataSet.Tables(0).Rows                         'Legge ogni riga della tabella
        nflag = 2
        If IsDBNull(DBRiga.Item("Paniere")) Then
          ss1 = " "
        Else
          ss1 = DBRiga.Item("Paniere")
        End If
        If IsDBNull(DBRiga.Item("Nome")) Then
          ss2 = " "
        Else
          ss2 = DBRiga.Item("Nome")
        End If
        If IsDBNull(DBRiga.Item("Tipo")) Then
          ss3 = " "
        Else
          ss3 = DBRiga.Item("Tipo")
        End If
        tree.Nodes(1).Nodes.Add("t" & Trim(Str(DBRiga.Item("RN"))), ss1 & "    " & ss2 & "    (" & ss3 & ")", nflag)
        ' The Tag is Titoli.RN, so a title returns the same value whether it is picked here or in
        ' the archive branch.
        tree.Nodes(1).Nodes(e).Tag = DBRiga.Item("RN")                                  'Inserisce una stringa che identifica il record del database del titolo appena caricato (Momentum)
        e = e + 1

      Next
    End If
    DBDataSet = Nothing
    DBDataAdapter = Nothing
    DBComando = Nothing
  End Sub

  ''' <summary>
  ''' Fills the category at Nodes(2).Nodes(nindex) with one leaf per record whose Tipo matches
  ''' strtipo ignoring case, excluding Metastock records. nfield chooses the label: 1 for Nome, 2
  ''' for Paniere and Nome, 3 for those plus Tipo in parentheses.
  ''' </summary>
  Private Sub LoadTreeFlagTipo(ByVal nindex As Integer, ByVal strtipo As String, ByVal nfield As Integer)
    Dim DBComando As New OleDbCommand
    Dim DBDataSet As DataSet
    Dim DBDataAdapter As OleDbDataAdapter
    Dim DBRiga As DataRow
    Dim e As Integer

    cmdsql = "SELECT Titoli.RN, Titoli.Paniere, Titoli.Nome, Titoli.Tipo, Titoli.FlagTrading " & _
               "FROM Titoli WHERE UCASE(Titoli.Tipo)=UCASE('" & strtipo & "') AND TipoMetastock=0 " & _
               "ORDER BY Titoli.Tipo, Titoli.Paniere, Titoli.Nome"
    With DBComando
      .Connection = DBConnessione2
      .CommandType = CommandType.Text
      .CommandText = cmdsql
    End With
    DBDataAdapter = New OleDbDataAdapter
    DBDataAdapter.SelectCommand = DBComando
    DBDataSet = New DataSet
    DBDataAdapter.Fill(DBDataSet)

    If DBDataSet.Tables(0).Rows.Count > 0 Then
      e = 0
      For Each DBRiga In DBDataSet.Tables(0).Rows                         'Legge ogni riga della tabella
        If IsDBNull(DBRiga.Item("Paniere")) Then
          ss1 = " "
        Else
          ss1 = DBRiga.Item("Paniere")
        End If
        If IsDBNull(DBRiga.Item("Nome")) Then
          ss2 = " "
        Else
          ss2 = DBRiga.Item("Nome")
        End If
        If IsDBNull(DBRiga.Item("Tipo")) Then
          ss3 = " "
        Else
          ss3 = DBRiga.Item("Tipo")
        End If
        If nfield = 1 Then
          ' The key joins "m", nindex and RN, so nindex 5 and RN 123 give "m5123".
          tree.Nodes(2).Nodes(nindex).Nodes.Add("m" & Trim(Str(nindex)) & Trim(Str(DBRiga.Item("RN"))), ss2, 8)
        ElseIf nfield = 2 Then
          tree.Nodes(2).Nodes(nindex).Nodes.Add("m" & Trim(Str(nindex)) & Trim(Str(DBRiga.Item("RN"))), ss1 & "    " & ss2, 8)
        ElseIf nfield = 3 Then
          tree.Nodes(2).Nodes(nindex).Nodes.Add("m" & Trim(Str(nindex)) & Trim(Str(DBRiga.Item("RN"))), ss1 & "    " & ss2 & "    (" & ss3 & ")", 8)
        End If
        ' Nodes(e) is the leaf just added only while each row adds exactly one node, which holds
        ' for nfield 1, 2 or 3.
        tree.Nodes(2).Nodes(nindex).Nodes(e).Tag = DBRiga.Item("RN")                                'Inserisce una stringa che identifica il record del database del titolo appena caricato (Momentum)
        e = e + 1

      Next
    End If

    DBDataSet = Nothing
    DBDataAdapter = Nothing
    DBComando = Nothing
  End Sub

  ''' <summary>
  ''' Builds one folder per basket under category nindex of the archive root, with that basket's
  ''' records as leaves; the query fixes Tipo to TITOLO.
  ''' </summary>
  Private Sub LoadTreeFlagFolder(ByVal nindex As Integer, ByVal strtipo As String, ByVal nfield As Integer)
    Dim DBComando As OleDbCommand
    Dim DBDataSet As DataSet
    Dim DBDataAdapter As OleDbDataAdapter
    Dim DBRiga As DataRow
    Dim e, i, nc As Integer
    Dim sfolder As String = ""

    nc = 0
    DBComando = New OleDbCommand

    cmdsql = "SELECT Titoli.RN, Titoli.Paniere, Titoli.Nome, Titoli.Tipo, Titoli.FlagTrading " & _
              "FROM Titoli WHERE UCASE(Titoli.Tipo)='TITOLO' AND TipoMetastock=0 " & _
             "ORDER BY Titoli.Tipo, Titoli.Paniere, Titoli.Nome"
    With DBComando
      .Connection = DBConnessione2
      .CommandType = CommandType.Text
      .CommandText = cmdsql
    End With

    DBDataAdapter = New OleDbDataAdapter
    DBDataAdapter.SelectCommand = DBComando

    DBDataSet = New DataSet
    DBDataAdapter.Fill(DBDataSet)

    If DBDataSet.Tables(0).Rows.Count > 0 Then
      e = 0 : i = 0         'e -> contatore delle righe, i -> indice del nodo di tree
      For Each DBRiga In DBDataSet.Tables(0).Rows                         'Legge ogni riga della tabella
        If IsDBNull(DBRiga.Item("Paniere")) Then
          ss1 = " "
        Else
          ss1 = DBRiga.Item("Paniere")
        End If
        If IsDBNull(DBRiga.Item("Nome")) Then
          ss2 = " "
        Else
          ss2 = DBRiga.Item("Nome")
        End If
        If IsDBNull(DBRiga.Item("Tipo")) Then
          ss3 = " "
        Else
          ss3 = DBRiga.Item("Tipo")
        End If

        ' Rows arrive sorted by Paniere, so a change in the trimmed, case-insensitive Paniere
        ' starts a new folder. nc counts the folders made so far, which makes nc - 1 the current
        ' folder. For example, baskets A, A, B give folder 0 with leaves 0 and 1, then folder 1
        ' with leaf 0.
        If nc = 0 Or UCase(sfolder) <> UCase(Trim(ss1)) Then
          tree.Nodes(2).Nodes(nindex).Nodes.Add("m" & Trim(Str(nindex)) & Trim(Str(nc)), ss1, 4)
          If nfield = 1 Then
            tree.Nodes(2).Nodes(nindex).Nodes(nc).Nodes.Add("m" & Trim(Str(nindex)) & Trim(Str(nc)) & Trim(Str(DBRiga.Item("RN"))), ss2, 8)
          ElseIf nfield = 2 Then
            tree.Nodes(2).Nodes(nindex).Nodes(nc).Nodes.Add("m" & Trim(Str(nindex)) & Trim(Str(nc)) & Trim(Str(DBRiga.Item("RN"))), ss1 & "    " & ss2, 8)
          ElseIf nfield = 3 Then
            tree.Nodes(2).Nodes(nindex).Nodes(nc).Nodes.Add("m" & Trim(Str(nindex)) & Trim(Str(nc)) & Trim(Str(DBRiga.Item("RN"))), ss1 & "    " & ss2 & "    (" & ss3 & ")", 8)
          End If
          ' i restarts at 0 for the first leaf of a new folder and grows after every row, so it
          ' always indexes the leaf just added inside folder nc - 1.
          i = 0
          tree.Nodes(2).Nodes(nindex).Nodes(nc).Nodes(i).Tag = DBRiga.Item("RN")
          nc = nc + 1
          ' Keeps the trimmed basket name for the next row's comparison.
          sfolder = Trim(ss1)
        Else
          If nfield = 1 Then
            tree.Nodes(2).Nodes(nindex).Nodes(nc - 1).Nodes.Add("m" & Trim(Str(nindex)) & Trim(Str(nc - 1)) & Trim(Str(DBRiga.Item("RN"))), ss2, 8)
          ElseIf nfield = 2 Then
            tree.Nodes(2).Nodes(nindex).Nodes(nc - 1).Nodes.Add("m" & Trim(Str(nindex)) & Trim(Str(nc - 1)) & Trim(Str(DBRiga.Item("RN"))), ss1 & "    " & ss2, 8)
          ElseIf nfield = 3 Then
            tree.Nodes(2).Nodes(nindex).Nodes(nc - 1).Nodes.Add("m" & Trim(Str(nindex)) & Trim(Str(nc - 1)) & Trim(Str(DBRiga.Item("RN"))), ss1 & "    " & ss2 & "    (" & ss3 & ")", 8)
          End If
          tree.Nodes(2).Nodes(nindex).Nodes(nc - 1).Nodes(i).Tag = DBRiga.Item("RN")
        End If
        e = e + 1
        i = i + 1
      Next
    End If
    DBDataSet = Nothing
    DBDataAdapter = Nothing
    DBComando = Nothing
  End Sub

  ''' <summary>
  ''' Uses the same basket grouping as LoadTreeFlagFolder, one level deeper at
  ''' Nodes(2).Nodes(nindex1).Nodes(nindex2), with Tipo taken from strtipo.
  ''' </summary>
  Private Sub LoadTreeFlagFundFolder(ByVal nindex1 As Integer, ByVal nindex2 As Integer, ByVal strtipo As String, ByVal nfield As Integer)
    Dim DBComando As OleDbCommand
    Dim DBDataSet As DataSet
    Dim DBDataAdapter As OleDbDataAdapter
    Dim DBRiga As DataRow
    Dim e, i, nc As Integer
    Dim sfolder As String = ""

    nc = 0
    DBComando = New OleDbCommand

    cmdsql = "SELECT Titoli.RN, Titoli.Paniere, Titoli.Nome, Titoli.Tipo, Titoli.FlagTrading " & _
            "FROM Titoli WHERE UCASE(Titoli.Tipo)=UCASE('" & strtipo & "') AND TipoMetastock=0 " & _
             "ORDER BY Titoli.Tipo, Titoli.Paniere, Titoli.Nome"
    With DBComando
      .Connection = DBConnessione2
      .CommandType = CommandType.Text
      .CommandText = cmdsql
    End With

    DBDataAdapter = New OleDbDataAdapter
    DBDataAdapter.SelectCommand = DBComando

    DBDataSet = New DataSet
    DBDataAdapter.Fill(DBDataSet)

    If DBDataSet.Tables(0).Rows.Count > 0 Then
      e = 0 : i = 0         'e -> contatore delle righe, i -> indice del nodo di tree
      For Each DBRiga In DBDataSet.Tables(0).Rows                         'Legge ogni riga della tabella
        If IsDBNull(DBRiga.Item("Paniere")) Then
          ss1 = " "
        Else
          ss1 = DBRiga.Item("Paniere")
        End If
        If IsDBNull(DBRiga.Item("Nome")) Then
          ss2 = " "
        Else
          ss2 = DBRiga.Item("Nome")
        End If
        If IsDBNull(DBRiga.Item("Tipo")) Then
          ss3 = " "
        Else
          ss3 = DBRiga.Item("Tipo")
        End If

        If nc = 0 Or UCase(sfolder) <> UCase(Trim(ss1)) Then
          ' Folder keys join nindex1, nindex2 and nc, so (2, 1) with the third folder gives
          ' "m212".
          tree.Nodes(2).Nodes(nindex1).Nodes(nindex2).Nodes.Add("m" & Trim(Str(nindex1)) & Trim(Str(nindex2)) & Trim(Str(nc)), ss1, 4)
          If nfield = 1 Then
            tree.Nodes(2).Nodes(nindex1).Nodes(nindex2).Nodes(nc).Nodes.Add("m" & Trim(Str(nindex1)) & Trim(Str(nindex2)) & Trim(Str(nc)) & Trim(Str(DBRiga.Item("RN"))), ss2, 8)
          ElseIf nfield = 2 Then
            tree.Nodes(2).Nodes(nindex1).Nodes(nindex2).Nodes(nc).Nodes.Add("m" & Trim(Str(nindex1)) & Trim(Str(nindex2)) & Trim(Str(nc)) & Trim(Str(DBRiga.Item("RN"))), ss1 & "    " & ss2, 8)
          ElseIf nfield = 3 Then
            tree.Nodes(2).Nodes(nindex1).Nodes(nindex2).Nodes(nc).Nodes.Add("m" & Trim(Str(nindex1)) & Trim(Str(nindex2)) & Trim(Str(nc)) & Trim(Str(DBRiga.Item("RN"))), ss1 & "    " & ss2 & "    (" & ss3 & ")", 8)
          End If
          i = 0
          tree.Nodes(2).Nodes(nindex1).Nodes(nindex2).Nodes(nc).Nodes(i).Tag = DBRiga.Item("RN")
          nc = nc + 1
          sfolder = Trim(ss1)
        Else
          If nfield = 1 Then
            tree.Nodes(2).Nodes(nindex1).Nodes(nindex2).Nodes(nc - 1).Nodes.Add("m" & Trim(Str(nindex1)) & Trim(Str(nindex2)) & Trim(Str(nc - 1)) & Trim(Str(DBRiga.Item("RN"))), ss2, 8)
          ElseIf nfield = 2 Then
            tree.Nodes(2).Nodes(nindex1).Nodes(nindex2).Nodes(nc - 1).Nodes.Add("m" & Trim(Str(nindex1)) & Trim(Str(nindex2)) & Trim(Str(nc - 1)) & Trim(Str(DBRiga.Item("RN"))), ss1 & "    " & ss2, 8)
          ElseIf nfield = 3 Then
            tree.Nodes(2).Nodes(nindex1).Nodes(nindex2).Nodes(nc - 1).Nodes.Add("m" & Trim(Str(nindex1)) & Trim(Str(nindex2)) & Trim(Str(nc - 1)) & Trim(Str(DBRiga.Item("RN"))), ss1 & "    " & ss2 & "    (" & ss3 & ")", 8)
          End If
          tree.Nodes(2).Nodes(nindex1).Nodes(nindex2).Nodes(nc - 1).Nodes(i).Tag = DBRiga.Item("RN")
        End If
        e = e + 1
        i = i + 1
      Next
    End If
    DBDataSet = Nothing
    DBDataAdapter = Nothing
    DBComando = Nothing
  End Sub

  ''' <summary>
  ''' Builds a flat list of leaves under Nodes(2).Nodes(nindex1).Nodes(nindex2), sorted by Nome only
  ''' and without basket folders.
  ''' </summary>
  Private Sub LoadTreeAlfabetFolder(ByVal nindex1 As Integer, ByVal nindex2 As Integer, ByVal strtipo As String, ByVal nfield As Integer)
    Dim DBComando As OleDbCommand
    Dim DBDataSet As DataSet
    Dim DBDataAdapter As OleDbDataAdapter
    Dim DBRiga As DataRow
    Dim e As Integer

    DBComando = New OleDbCommand

    cmdsql = "SELECT Titoli.RN, Titoli.Paniere, Titoli.Nome, Titoli.Tipo, Titoli.FlagTrading " & _
             "FROM Titoli WHERE UCASE(Titoli.Tipo)=UCASE('" & strtipo & "') AND TipoMetastock=0 " & _
             "ORDER BY Titoli.Nome"
    With DBComando
      .Connection = DBConnessione2
      .CommandType = CommandType.Text
      .CommandText = cmdsql
    End With
    DBDataAdapter = New OleDbDataAdapter
    DBDataAdapter.SelectCommand = DBComando

    DBDataSet = New DataSet
    DBDataAdapter.Fill(DBDataSet)

    If DBDataSet.Tables(0).Rows.Count > 0 Then
      e = 0
      For Each DBRiga In DBDataSet.Tables(0).Rows                         'Legge ogni riga della tabella
        If IsDBNull(DBRiga.Item("Paniere")) Then
          ss1 = " "
        Else
          ss1 = DBRiga.Item("Paniere")
        End If
        If IsDBNull(DBRiga.Item("Nome")) Then
          ss2 = " "
        Else
          ss2 = DBRiga.Item("Nome")
        End If
        If IsDBNull(DBRiga.Item("Tipo")) Then
          ss3 = " "
        Else
          ss3 = DBRiga.Item("Tipo")
        End If

        If nfield = 1 Then
          tree.Nodes(2).Nodes(nindex1).Nodes(nindex2).Nodes.Add("m" & Trim(Str(nindex1)) & Trim(Str(nindex2)) & Trim(Str(DBRiga.Item("RN"))), ss2, 8)
        ElseIf nfield = 2 Then
          ' In this loader format 2 puts Nome first and the basket in parentheses, so the labels
          ' read in alphabetical order.
          tree.Nodes(2).Nodes(nindex1).Nodes(nindex2).Nodes.Add("m" & Trim(Str(nindex1)) & Trim(Str(nindex2)) & Trim(Str(DBRiga.Item("RN"))), ss2 & "    (" & ss1 & ")", 8)
        ElseIf nfield = 3 Then
          tree.Nodes(2).Nodes(nindex1).Nodes(nindex2).Nodes.Add("m" & Trim(Str(nindex1)) & Trim(Str(nindex2)) & Trim(Str(DBRiga.Item("RN"))), ss1 & "    " & ss2 & "    (" & ss3 & ")", 8)
        End If
        tree.Nodes(2).Nodes(nindex1).Nodes(nindex2).Nodes(e).Tag = DBRiga.Item("RN")
        e = e + 1
      Next
    End If

    DBDataSet = Nothing
    DBDataAdapter = Nothing
    DBComando = Nothing
  End Sub

  ''' <summary>
  ''' Groups the Metastock titles by basket under root Nodes(3), using the folder logic of
  ''' LoadTreeFlagFolder with Nome-only labels; nflag here plays the role of the leaf index i there.
  ''' </summary>
  Private Sub LoadTreeFlagFolderMS()
    Dim DBComando As OleDbCommand
    Dim DBDataSet As DataSet
    Dim DBDataAdapter As OleDbDataAdapter
    Dim DBRiga As DataRow
    Dim e, nc, nflag As Integer
    Dim sfolder As String = ""

    nc = 0
    DBComando = New OleDbCommand

    cmdsql = "SELECT Titoli.RN, Titoli.Paniere, Titoli.Nome, Titoli.Tipo, Titoli.FlagTrading " & _
             "FROM Titoli WHERE UCASE(Titoli.Tipo)='TITOLO' AND TipoMetastock<>0 " & _
             "ORDER BY Titoli.Tipo, Titoli.Paniere, Titoli.Nome"
    With DBComando
      .Connection = DBConnessione2
      .CommandType = CommandType.Text
      .CommandText = cmdsql
    End With

    DBDataAdapter = New OleDbDataAdapter
    DBDataAdapter.SelectCommand = DBComando

    DBDataSet = New DataSet
    DBDataAdapter.Fill(DBDataSet)

    If DBDataSet.Tables(0).Rows.Count > 0 Then
      e = 0 : nflag = 0         'e -> contatore delle righe, nflag -> indice del nodo di tree
      For Each DBRiga In DBDataSet.Tables(0).Rows                         'Legge ogni riga della tabella
        If IsDBNull(DBRiga.Item("Paniere")) Then
          ss1 = " "
        Else
          ss1 = DBRiga.Item("Paniere")
        End If
        If IsDBNull(DBRiga.Item("Nome")) Then
          ss2 = " "
        Else
          ss2 = DBRiga.Item("Nome")
        End If
        If IsDBNull(DBRiga.Item("Tipo")) Then
          ss3 = " "
        Else
          ss3 = DBRiga.Item("Tipo")
        End If

        If nc = 0 Or UCase(sfolder) <> UCase(Trim(ss1)) Then
          ' Keys here start with "s", while the archive keys start with "m".
          tree.Nodes(3).Nodes.Add("s" & Trim(Str(nc)), ss1, 4)
          tree.Nodes(3).Nodes(nc).Nodes.Add("s" & Trim(Str(nc)) & Trim(Str(DBRiga.Item("RN"))), ss2, 8)

          nflag = 0
          tree.Nodes(3).Nodes(nc).Nodes(nflag).Tag = DBRiga.Item("RN")
          nc = nc + 1
          sfolder = Trim(ss1)
        Else
          tree.Nodes(3).Nodes(nc - 1).Nodes.Add("s" & Trim(Str(nc - 1)) & Trim(Str(DBRiga.Item("RN"))), ss2, 8)
          tree.Nodes(3).Nodes(nc - 1).Nodes(nflag).Tag = DBRiga.Item("RN")
        End If
        e = e + 1
        nflag = nflag + 1
      Next
    End If
    DBDataSet = Nothing
    DBDataAdapter = Nothing
    DBComando = Nothing
  End Sub

  ''' <summary>
  ''' Scans combo1 from the top for the first item whose name part contains the t_cerca text,
  ''' ignoring case. Each step sets SelectedIndex, so the combo moves visibly. On a match the index
  ''' is stored in searchindex for trova_Click.
  ''' </summary>
  Private Sub cerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cerca.Click
    Dim i As Integer
    Dim strnome As String

    searchindex = 0
    For i = 0 To combo1.Items.Count - 1
      combo1.SelectedIndex = i
      ' Takes the text before "[", which is the padded Nome, so the basket text never matches.
      strnome = Mid(combo1.Text, 1, InStr(1, combo1.Text, "[", CompareMethod.Text) - 1)
      ' With an empty search string InStr returns 1, so the first item matches at once.
      If InStr(1, UCase(strnome), UCase(t_cerca.Text), CompareMethod.Text) > 0 Then
        combo1.SelectedIndex = i
        searchindex = i
        combo1.Select()
        Exit For
      End If
    Next i
    strnome = Mid(combo1.Text, 1, InStr(1, combo1.Text, "[", CompareMethod.Text) - 1)
    ' When the loop ran out without a match, i equals Items.Count, and the selection and
    ' searchindex both fall back to 0.
    If i = combo1.Items.Count And InStr(1, UCase(strnome), UCase(t_cerca.Text), CompareMethod.Text) = 0 Then
      combo1.SelectedIndex = 0
      searchindex = 0
    End If

  End Sub

  Private Sub t_cerca_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t_cerca.KeyUp
    If e.KeyCode = Keys.Enter Then
      ' cerca_Click never reads its arguments, so passing Nothing is enough.
      cerca_Click(Nothing, Nothing)
    End If
  End Sub

  ''' <summary>
  ''' Continues from searchindex + 1 to the next match. If none remains, the selection returns to
  ''' the previous match at searchindex.
  ''' </summary>
  Private Sub trova_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trova.Click
    Dim i As Integer
    Dim strnome As String

    On Error Resume Next
    ' When searchindex is already the last item the loop does not run and i equals Items.Count, so
    ' the fallback below restores searchindex.
    For i = searchindex + 1 To combo1.Items.Count - 1
      combo1.SelectedIndex = i
      strnome = Mid(combo1.Text, 1, InStr(1, combo1.Text, "[", CompareMethod.Text) - 1)
      If InStr(1, UCase(strnome), UCase(t_cerca.Text), CompareMethod.Text) > 0 Then
        combo1.SelectedIndex = i
        searchindex = i
        combo1.Select()
        Exit For
      End If
    Next i
    strnome = Mid(combo1.Text, 1, InStr(1, combo1.Text, "[", CompareMethod.Text) - 1)
    If i = combo1.Items.Count And InStr(1, UCase(strnome), UCase(t_cerca.Text), CompareMethod.Text) = 0 Then
      combo1.SelectedIndex = searchindex
    End If
  End Sub

  Private Sub combo1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles combo1.KeyUp
    On Error Resume Next
    If e.KeyCode = Keys.Enter Then
      ' Ignored while a rebuild is in progress.
      If Not floading Then
        rntitolo = 0
        ' With no selection SelectedIndex is -1 and the lookup fails. On Error Resume Next then
        ' leaves rntitolo at 0, so the dialog stays open.
        rntitolo = v_rn(combo1.SelectedIndex)
        If rntitolo <> 0 Then
          ' A title picked outside the tree leaves no tree position for Successivo and Precedente.
          tree.SelectedNode = Nothing : index_node = 0 : index_parent = 0
          Ritorno()
        End If
      End If
    End If
  End Sub

  Private Sub tree_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tree.DoubleClick
    On Error Resume Next
    rntitolo = 0
    index_parent = 0
    index_node = 0
    ' Folders and roots have no Tag and give rntitolo 0, so double clicks on them do not close the
    ' dialog.
    If tree.SelectedNode.IsSelected Then
      rntitolo = tree.SelectedNode.Tag
    End If
    If rntitolo <> 0 Then
      Ritorno()
      ' These lines run after Ritorno within the same handler, because Ritorno only hides the
      ' form.
      index_parent = tree.SelectedNode.Parent.Index
      index_node = tree.SelectedNode.Index
    End If
  End Sub

  ''' <summary>
  ''' Common exit for every confirmed choice; callers set rntitolo before calling it.
  ''' </summary>
  Sub Ritorno()
    On Error Resume Next
    ' The checkbox is saved as 1 (checked) or 0, the value that f_scegli_Activated reads back to
    ' set it on the next showing.
    If ch_noaggalbero.CheckState = CheckState.Unchecked Then
      PreferenzeGenerali.GeneraleNoAggiornamentoAlberoTitoli = 0
    Else
      PreferenzeGenerali.GeneraleNoAggiornamentoAlberoTitoli = 1
    End If
    tipsce = 0
    ' Setting DialogResult ends ShowDialog for the caller, and Hide keeps this instance and its
    ' built tree for the next showing.
    DialogResult = DialogResult.OK
    Me.Hide()
  End Sub

  ''' <summary>
  ''' Mono destroys the hidden dialog's windows when ShowDialog ends, and a TreeView without a window
  ''' reports as SelectedNode only what was set while it had none. The windows go parent first in
  ''' Controls order, so the tree's goes before TableLayoutPanel1's: the tree keeps its selection there.
  ''' </summary>
  Dim nodoscelto As TreeNode
  Private Sub tree_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles tree.HandleDestroyed, TableLayoutPanel1.HandleDestroyed
    ' The handler is attached to both controls, so it runs twice: the call made while the tree
    ' still has its window saves the selection, and the later call puts it back.
    If tree.IsHandleCreated Then nodoscelto = tree.SelectedNode Else tree.SelectedNode = nodoscelto
  End Sub

  ''' <summary>
  ''' Manual rebuild of the list and the tree, wrapped in floading like the Load handler.
  ''' </summary>
  Private Sub aggalbero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aggalbero.Click
    On Error Resume Next
    floading = True
    tree.Sorted = False
    MostraTitoli()
    floading = False
  End Sub

  ''' <summary>
  ''' Looks up the first Titoli record whose column, named in combo2, contains the typed text, and
  ''' returns its RN as the choice.
  ''' </summary>
  Private Sub cercaticker_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cercaticker.Click
    Dim DBComando As OleDbCommand
    Dim DBDataSet As DataSet
    Dim DBDataAdapter As OleDbDataAdapter
    Dim rntit As Long = 0

    DBComando = New OleDbCommand
    DBComando.Connection = DBConnessione2
    DBComando.CommandType = CommandType.Text

    '*** Costruisce il Comando da eseguire
    cmdsql = "SELECT RN FROM Titoli WHERE " & Trim(combo2.Text) & " LIKE ? "
    DBComando.CommandText = cmdsql
    ' Wrapping the text in % turns LIKE into a contains-match, so "ENI" matches any value that has
    ' ENI inside it.
    DBComando.Parameters.AddWithValue("@ticker", "%" & Trim(t_cercaticker.Text) & "%")

    DBDataAdapter = New OleDbDataAdapter
    DBDataAdapter.SelectCommand = DBComando
    DBDataSet = New DataSet
    DBDataAdapter.Fill(DBDataSet)

    If DBDataSet.Tables(0).Rows.Count > 0 Then
      ' Only the first returned row is used, and the query has no ORDER BY, so with several
      ' matches the database decides which RN comes back.
      rntit = DBDataSet.Tables(0).Rows(0).Item(0)
      If Not floading Then
        If rntit <> 0 Then
          rntitolo = rntit
          ' Clears the tree selection and the indices, as the combo path does.
          tree.SelectedNode = Nothing : index_node = 0 : index_parent = 0
          Ritorno()
        End If
      End If
    Else
      MsgBox("Titolo o Indice non trovato in Archivio !!!   Ridigitare il Ticker ...", MsgBoxStyle.Critical, PGLABEL)
      ' After a miss, focus returns to the ticker box so the text can be typed again.
      t_cercaticker.Focus()
    End If

    DBDataSet = Nothing
    DBDataAdapter = Nothing
    DBComando = Nothing
  End Sub

  Private Sub t_cercaticker_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t_cercaticker.KeyUp
    If e.KeyCode = Keys.Enter Then
      cercaticker_Click(Nothing, Nothing)
    End If
  End Sub

  ''' <summary>
  ''' Opens f_openport modally and on top. When it closes, the label is set from rnportafoglio and
  ''' the whole tree is rebuilt, so the portfolio branch reflects the current rnportafoglio.
  ''' </summary>
  Private Sub scegli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles scegli.Click
    Dim finp As f_openport
    '*** Apre la Form per la scelta del Portafoglio
    finp = New f_openport
    finp.TopMost = True
    finp.ShowDialog()
    '*** Fine Apre la Form per la scelta del Portafoglio
    '*** Aggiorna la label del nome del Portafoglio corrente e carica il treeview
    If rnportafoglio <> 0 Then
      l_nomep.Text = PreferenzeGenerali.GeneraleNomeUltimoPortafoglio
    Else
      l_nomep.Text = ""
    End If
    floading = True
    tree.Sorted = False
    MostraTitoli()
    floading = False
  End Sub
End Class
