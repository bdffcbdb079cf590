' Handles the toolbar and menu actions of a single security's chart form: sliding the date window
' forward, opening a web quote page, periodic auto-refresh, opening related editors, saving the
' trading flag and stepping to the next security. The handlers share module-level state:
' myrntitolo (the shown record number), ParametriATT (its loaded parameters), rntitolo (passed to
' other forms), and flagregen, which is held False while controls are set from code. When
' flagregen is False, FlagTrading_CheckStateChanged skips its database write. Every path that
' changes the data ends with area.Refresh().
Imports System.Data.OleDb

Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Slides the date window forward by about half its width and keeps the width. t_data2 moves
    ''' first, and t_data1 is then computed back from the new end. For "6 Mesi" the end moves 3
    ''' months and the start sits 6 months before it. For odd spans the step rounds down, so "5
    ''' Mesi" moves by 2 months. "1 Mese" steps by 2 weeks instead. Text that matches no option
    ''' leaves both dates unchanged, but the area is still repainted.
    ''' </summary>
    Private Sub ZAvanti_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZAvanti.Click
        ' On Error Resume Next

        flagregen = False

        If combo2.Text = "1 Mese" Then
            t_data2.Value = DateAdd("ww", 2, t_data2.Value)
            t_data1.Value = DateAdd("m", -1, t_data2.Value)
        ElseIf combo2.Text = "2 Mesi" Then
            t_data2.Value = DateAdd("m", 1, t_data2.Value)
            t_data1.Value = DateAdd("m", -2, t_data2.Value)
        ElseIf combo2.Text = "3 Mesi" Then
            t_data2.Value = DateAdd("m", 1, t_data2.Value)
            t_data1.Value = DateAdd("m", -3, t_data2.Value)
        ElseIf combo2.Text = "4 Mesi" Then
            t_data2.Value = DateAdd("m", 2, t_data2.Value)
            t_data1.Value = DateAdd("m", -4, t_data2.Value)
        ElseIf combo2.Text = "5 Mesi" Then
            t_data2.Value = DateAdd("m", 2, t_data2.Value)
            t_data1.Value = DateAdd("m", -5, t_data2.Value)
        ElseIf combo2.Text = "6 Mesi" Then
            t_data2.Value = DateAdd("m", 3, t_data2.Value)
            t_data1.Value = DateAdd("m", -6, t_data2.Value)
        ElseIf combo2.Text = "7 Mesi" Then
            t_data2.Value = DateAdd("m", 3, t_data2.Value)
            t_data1.Value = DateAdd("m", -7, t_data2.Value)
        ElseIf combo2.Text = "8 Mesi" Then
            t_data2.Value = DateAdd("m", 4, t_data2.Value)
            t_data1.Value = DateAdd("m", -8, t_data2.Value)
        ElseIf combo2.Text = "9 Mesi" Then
            t_data2.Value = DateAdd("m", 4, t_data2.Value)
            t_data1.Value = DateAdd("m", -9, t_data2.Value)
        ElseIf combo2.Text = "10 Mesi" Then
            t_data2.Value = DateAdd("m", 5, t_data2.Value)
            t_data1.Value = DateAdd("m", -10, t_data2.Value)
        ElseIf combo2.Text = "1 Anno" Then
            t_data2.Value = DateAdd("m", 6, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -1, t_data2.Value)
        ElseIf combo2.Text = "2 Anni" Then
            t_data2.Value = DateAdd("yyyy", 1, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -2, t_data2.Value)
        ElseIf combo2.Text = "3 Anni" Then
            t_data2.Value = DateAdd("yyyy", 1, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -3, t_data2.Value)
        ElseIf combo2.Text = "4 Anni" Then
            t_data2.Value = DateAdd("yyyy", 2, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -4, t_data2.Value)
        ElseIf combo2.Text = "5 Anni" Then
            t_data2.Value = DateAdd("yyyy", 2, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -5, t_data2.Value)
        ElseIf combo2.Text = "6 Anni" Then
            t_data2.Value = DateAdd("yyyy", 3, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -6, t_data2.Value)
        ElseIf combo2.Text = "8 Anni" Then
            t_data2.Value = DateAdd("yyyy", 4, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -8, t_data2.Value)
        ElseIf combo2.Text = "10 Anni" Then
            t_data2.Value = DateAdd("yyyy", 5, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -10, t_data2.Value)
        ElseIf combo2.Text = "12 Anni" Then
            t_data2.Value = DateAdd("yyyy", 6, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -12, t_data2.Value)
        ElseIf combo2.Text = "15 Anni" Then
            t_data2.Value = DateAdd("yyyy", 7, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -15, t_data2.Value)
        ElseIf combo2.Text = "20 Anni" Then
            t_data2.Value = DateAdd("yyyy", 10, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -20, t_data2.Value)
        ElseIf combo2.Text = "30 Anni" Then
            t_data2.Value = DateAdd("yyyy", 15, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -30, t_data2.Value)
        End If

        ' flagregen is held False for the whole date change and restored just before the single
        ' repaint below.
        flagregen = True

        area.Refresh()

    End Sub

    Private Sub Yahoo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Yahoo.Click
        ' On Error Resume Next
        Dim hwnd As Integer
        hwnd = Me.Handle.ToInt32
        Dim url As String
        ' The URL is the configured page prefix followed by the trimmed ticker of the loaded
        ' security.
        url = PreferenzeGenerali.YahooAvanzateWebPaginaTitolo & Trim(ParametriATT.Ticker3)
        ' The working directory is the root of the drive the application runs from, built from the
        ' first character of its path plus ":\". Show command 1 opens the page in a normal window.
        ShellExecute(hwnd, vbNullString, url, vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", 1)

    End Sub

    Private Sub CiclaRedraw_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CiclaRedraw.CheckStateChanged
        ' On Error Resume Next

        Timer1.Interval = PreferenzeGenerali.GraficoRefreshCiclicoSecondi * 1000
        If CiclaRedraw.CheckState = CheckState.Checked Then
            Timer1.Enabled = True
        Else
            Timer1.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' Each tick rereads the current security's parameters from storage before repainting, so the
    ''' chart picks up values changed elsewhere.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' On Error Resume Next

        ParametriATT = ReadParTitolo(myrntitolo)

        area.Refresh()

    End Sub


    ''' <summary>
    ''' The split button's main face repeats whichever of the four actions was chosen last. Each of
    ''' those handlers stores its number in PropButton.Tag. An unset or unknown Tag falls back to
    ''' the trading notes editor.
    ''' </summary>
    Private Sub PropButton_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PropButton.ButtonClick
        ' On Error Resume Next

        Select Case PropButton.Tag
            Case Is = 1
                AnnotazioniTrading_Click(Nothing, Nothing)
            Case Is = 2
                ProprietaTitolo_Click(Nothing, Nothing)
            Case Is = 3
                EditValori_Click(Nothing, Nothing)
            Case Is = 4
                PreferenzeDeiGraficiAvanzatiToolStripMenuItem_Click(Nothing, Nothing)
            Case Else
                AnnotazioniTrading_Click(Nothing, Nothing)
        End Select

    End Sub

    Private Sub ProprietaTitolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProprietaTitolo.Click
        ' On Error Resume Next

        PropButton.Tag = 2
        PropButton.Image = My.Resources.PropertiesHS1
        PropButton.ToolTipText = "Proprietà del Titolo"

        ' rntitolo is set to this form's security before the other form is searched, activated or
        ' shown.
        rntitolo = myrntitolo

        ' If the properties form already exists, it is asked to find the current record and
        ' brought forward. Otherwise it is attached to the MDI parent and shown.
        If f_titoli.IsHandleCreated Then
            f_titoli.CercaRNTitolo()
            f_titoli.Activate()
        Else
            f_titoli.MdiParent = frmMain
            f_titoli.Show()
        End If

    End Sub

    Private Sub AnnotazioniTrading_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnnotazioniTrading.Click

        ' A new notes editor is created on each click and shown modally, so this handler returns
        ' only after it closes.
        Dim uf_editnote As New f_editnote
        ' On Error Resume Next

        PropButton.Tag = 1
        PropButton.Image = My.Resources.CommentHS
        PropButton.ToolTipText = "Edita le Annotazioni per il Trading del Titolo"

        rntitolo = myrntitolo

        uf_editnote.ShowDialog()

    End Sub

    Private Sub EditValori_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditValori.Click
        ' On Error Resume Next

        PropButton.Tag = 3
        PropButton.Image = My.Resources.EditTableHS
        PropButton.ToolTipText = "Edita i Valori del Titolo"

        rntitolo = myrntitolo

        ' The grid form is reused in the same way as the properties form: reloaded and activated
        ' if it exists, otherwise parented to frmMain and shown.
        If f_griddati.IsHandleCreated Then
            f_griddati.LoadGrTitoli()
            f_griddati.Activate()
        Else
            f_griddati.MdiParent = frmMain
            f_griddati.Show()
        End If

    End Sub

    Private Sub PreferenzeDeiGraficiAvanzatiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreferenzeDeiGraficiAvanzatiToolStripMenuItem.Click
        Dim uf_opzioni As New f_opzioni

        ' On Error Resume Next

        PropButton.Tag = 4
        PropButton.Image = My.Resources.Taskp
        PropButton.ToolTipText = "Apri le Preferenze dei Grafici Avanzati"

        ' ftipoprefer is set to 4 before the options dialog opens.
        ftipoprefer = 4

        uf_opzioni.ShowDialog()

        ' The chart is repainted after the modal options dialog closes, so any changed preferences
        ' are drawn at once.
        area.Refresh()

    End Sub

    Private Sub FlagTrading_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagTrading.CheckStateChanged
        Dim dacomm As OleDbCommand
        ' On Error Resume Next

        If flagregen = False Then Exit Sub

        If FlagTrading.CheckState = CheckState.Checked Then
            ParametriATT.FlagTrading = True
        Else
            ParametriATT.FlagTrading = False
        End If

        ' The %b and %n markers are placeholders, and SetParSQL is given the flag and the record
        ' number for them.
        cmdSQL = "UPDATE Titoli SET FlagTrading=%b WHERE RN=%n "
        SetParSQL(cmdSQL, ParametriATT.FlagTrading, myrntitolo)

        dacomm = New OleDbCommand
        With dacomm
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdSQL
            .ExecuteNonQuery()
        End With
        dacomm = Nothing

        ' Once fscegli is zeroed, Successivo_Click steps through the tree only when
        ' GeneraleNoAggiornamentoAlberoTitoli is nonzero.
        fscegli = 0

    End Sub

    Private Sub Successivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Successivo.Click
        On Error Resume Next

        ' The DEMA file name and operation count are reset before moving to another security.
        fileportdema = ""
        NumOpeDEMA = 0

        Dim prevrntitolo As Long, ch_previous As Integer, ch_parent_level1 As Integer, ch_parent_level2 As Integer, ch_parent_level3 As Integer, ch_parent_level4 As Integer, ch_parent_level5 As Integer
        ' The previous record number is kept so that the reload below runs only when the step
        ' actually reached a different security.
        prevrntitolo = myrntitolo


        ' ascan selects the list being browsed: 1 is the scan grid, 2 the alarm grid, 3 the f_segf
        ' grid and 4 the f_anap grid. Each branch moves the current cell one row down, unless it
        ' is already on the last row. It then reads the record number from that grid's own column:
        ' 11, 9, 20 or 13 respectively. On the last row nothing changes, so no reload follows.
        If ascan <> 0 Then

            If ascan = 1 Then
                If CType(handlerScan, f_scan).DataGridView1.CurrentCell.RowIndex <> CType(handlerScan, f_scan).DataGridView1.Rows.Count - 1 Then
                    ch_previous = CType(handlerScan, f_scan).DataGridView1.CurrentCell.RowIndex + 1
                    CType(handlerScan, f_scan).DataGridView1.CurrentCell = CType(handlerScan, f_scan).DataGridView1(0, ch_previous)
                    myrntitolo = CType(handlerScan, f_scan).DataGridView1.Item(11, CType(handlerScan, f_scan).DataGridView1.CurrentCell.RowIndex).Value
                End If
            ElseIf ascan = 2 Then
                If f_gridalarm.DataGridView1.CurrentCell.RowIndex <> f_gridalarm.DataGridView1.Rows.Count - 1 Then
                    ch_previous = f_gridalarm.DataGridView1.CurrentCell.RowIndex + 1
                    f_gridalarm.DataGridView1.CurrentCell = f_gridalarm.DataGridView1(0, ch_previous)
                    myrntitolo = f_gridalarm.DataGridView1.Item(9, f_gridalarm.DataGridView1.CurrentCell.RowIndex).Value
                End If
            ElseIf ascan = 3 Then
                If CType(handlerTab, f_segf).DataGridView1.CurrentCell.RowIndex <> CType(handlerTab, f_segf).DataGridView1.Rows.Count - 1 Then
                    ch_previous = CType(handlerTab, f_segf).DataGridView1.CurrentCell.RowIndex + 1
                    CType(handlerTab, f_segf).DataGridView1.CurrentCell = CType(handlerTab, f_segf).DataGridView1(0, ch_previous)
                    myrntitolo = CType(handlerTab, f_segf).DataGridView1.Item(20, CType(handlerTab, f_segf).DataGridView1.CurrentCell.RowIndex).Value
                End If
            ElseIf ascan = 4 Then
                If CType(handlerAnap, f_anap).DataGridView1.CurrentCell.RowIndex <> CType(handlerAnap, f_anap).DataGridView1.Rows.Count - 1 Then
                    ch_previous = CType(handlerAnap, f_anap).DataGridView1.CurrentCell.RowIndex + 1
                    CType(handlerAnap, f_anap).DataGridView1.CurrentCell = CType(handlerAnap, f_anap).DataGridView1(0, ch_previous)
                    myrntitolo = CType(handlerAnap, f_anap).DataGridView1.Item(13, CType(handlerAnap, f_anap).DataGridView1.CurrentCell.RowIndex).Value
                End If
            End If

        ElseIf fscegli Or (Not fscegli And PreferenzeGenerali.GeneraleNoAggiornamentoAlberoTitoli <> 0) Then

            ' index_node is the position of the current security among its siblings. With 5
            ' siblings and index_node 4, the check becomes 5 > 4 and the method exits.
            If index_node + 1 > f_scegli.tree.SelectedNode.Parent.Nodes.Count - 1 Then
                Exit Sub
            End If

            ' Each level branch rebuilds the path from the root using the ancestors' indexes. It
            ' then takes the next sibling's Tag as the record number and advances index_node. The
            ' tree's SelectedNode itself is not moved. A node at level 0 matches no branch and
            ' leaves myrntitolo unchanged.
            If f_scegli.tree.SelectedNode.Level = 1 Then
                myrntitolo = CLng(f_scegli.tree.Nodes(index_parent).Nodes(index_node + 1).Tag)
                index_node = f_scegli.tree.Nodes(index_parent).Nodes(index_node + 1).Index
            ElseIf f_scegli.tree.SelectedNode.Level = 2 Then
                ch_parent_level1 = f_scegli.tree.SelectedNode.Parent.Parent.Index
                ch_parent_level2 = f_scegli.tree.SelectedNode.Parent.Index
                myrntitolo = CLng(f_scegli.tree.Nodes(ch_parent_level1).Nodes(ch_parent_level2).Nodes(index_node + 1).Tag)
                index_node = f_scegli.tree.Nodes(ch_parent_level1).Nodes(ch_parent_level2).Nodes(index_node + 1).Index
            ElseIf f_scegli.tree.SelectedNode.Level = 3 Then
                ch_parent_level1 = f_scegli.tree.SelectedNode.Parent.Parent.Parent.Index
                ch_parent_level2 = f_scegli.tree.SelectedNode.Parent.Parent.Index
                ch_parent_level3 = f_scegli.tree.SelectedNode.Parent.Index
                myrntitolo = CLng(f_scegli.tree.Nodes(ch_parent_level1).Nodes(ch_parent_level2).Nodes(ch_parent_level3).Nodes(index_node + 1).Tag)
                index_node = f_scegli.tree.Nodes(ch_parent_level1).Nodes(ch_parent_level2).Nodes(ch_parent_level3).Nodes(index_node + 1).Index
            ElseIf f_scegli.tree.SelectedNode.Level = 4 Then
                ch_parent_level1 = f_scegli.tree.SelectedNode.Parent.Parent.Parent.Parent.Index
                ch_parent_level2 = f_scegli.tree.SelectedNode.Parent.Parent.Parent.Index
                ch_parent_level3 = f_scegli.tree.SelectedNode.Parent.Parent.Index
                ch_parent_level4 = f_scegli.tree.SelectedNode.Parent.Index
                myrntitolo = CLng(f_scegli.tree.Nodes(ch_parent_level1).Nodes(ch_parent_level2).Nodes(ch_parent_level3).Nodes(ch_parent_level4).Nodes(index_node + 1).Tag)
                index_node = f_scegli.tree.Nodes(ch_parent_level1).Nodes(ch_parent_level2).Nodes(ch_parent_level3).Nodes(ch_parent_level4).Nodes(index_node + 1).Index
            ElseIf f_scegli.tree.SelectedNode.Level = 5 Then
                ch_parent_level1 = f_scegli.tree.SelectedNode.Parent.Parent.Parent.Parent.Parent.Index
                ch_parent_level2 = f_scegli.tree.SelectedNode.Parent.Parent.Parent.Parent.Index
                ch_parent_level3 = f_scegli.tree.SelectedNode.Parent.Parent.Parent.Index
                ch_parent_level4 = f_scegli.tree.SelectedNode.Parent.Parent.Index
                ch_parent_level5 = f_scegli.tree.SelectedNode.Parent.Index
                myrntitolo = CLng(f_scegli.tree.Nodes(ch_parent_level1).Nodes(ch_parent_level2).Nodes(ch_parent_level3).Nodes(ch_parent_level4).Nodes(ch_parent_level5).Nodes(index_node + 1).Tag)
                index_node = f_scegli.tree.Nodes(ch_parent_level1).Nodes(ch_parent_level2).Nodes(ch_parent_level3).Nodes(ch_parent_level4).Nodes(ch_parent_level5).Nodes(index_node + 1).Index
            End If

        End If

        ' A record number of 0 means there is nothing to show.
        If myrntitolo Then
            If Not prevrntitolo = myrntitolo Then
                ' flagregen is held False while the checkbox and title are set from the newly read
                ' parameters, so setting FlagTrading.Checked does not write back to the database.
                flagregen = False
                ParametriATT = ReadParTitolo(myrntitolo)
                If ParametriATT.FlagTrading Then
                    FlagTrading.Checked = True
                Else
                    FlagTrading.Checked = False
                End If
                Me.Text = ParametriATT.Nome & "  [" & ParametriATT.Paniere & "]"
                ' With the default-model option checked, the security's own time-scale preference
                ' and chart model are applied. If combo4 already holds that model, the chart is
                ' repainted directly. Otherwise combo4.Text is changed instead of calling
                ' area.Refresh here.
                If ch_modpredefinito.Checked Then
                    combo1.Text = ParametriATT.PreferenzaTS
                    flagregen = True
                    If combo4.Text = ParametriATT.ModelloGrafico30 Then
                        area.Refresh()
                    Else
                        combo4.Text = ParametriATT.ModelloGrafico30
                    End If
                Else
                    flagregen = True
                    area.Refresh()
                End If
            End If
        End If

    End Sub

End Class
