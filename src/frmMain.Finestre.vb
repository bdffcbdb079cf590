' Menu and toolbar handlers for the main MDI form: quitting, showing or hiding the toolbar and
' status bar, arranging or closing child windows, and opening the about box. Each arrange or
' close-all handler also stores a code in FinestreButton.Tag (1 horizontal, 2 vertical, 3 cascade,
' 4 close all) and swaps that button's image and tooltip, so the button shows the last window
' action chosen. Every handler uses On Error Resume Next, so a failing statement is skipped and
' the rest of the handler still runs.
Imports System.Security.Permissions
Imports Microsoft.Win32
Imports System.IO
Imports System.Data.OleDb
Imports System.Math
Imports System.Security.Cryptography
Imports Ionic.Zip

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' MENU PRINCIPALE '

    ''' GIOCO '''
    'DEPECATED FROM VERSION 1.02.10
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim SaveFile As New SaveFileDialog
        On Error Resume Next
        ' pone come path iniziale "Le mie Raccolte"'.
        SaveFile.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        ' imposta i tipi di file.
        SaveFile.Filter = "File di testo (*.txt)|*.txt|Tutti i file (*.*)|*.*"
        ' The chosen path is read only when the dialog returns OK; on cancel the handler simply
        ' ends.
        If SaveFile.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Dim filename As String = SaveFile.FileName
        End If
    End Sub
    ' ''ESCI'''
    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As System.Object, _
                                            ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click, UscitaStripButton.Click
        On Error Resume Next
        ' Application.Exit asks each open form to close and stops the message loops, so MDI
        ' children close along with the main form.
        Application.Exit()
    End Sub

    ''' VISUALIZZA '''
    ' ''BARRA STRUMENTI'''
    Private Sub ToolBarToolStripMenuItem_Click(ByVal sender As System.Object, _
                                             ByVal e As System.EventArgs) Handles ToolBarToolStripMenuItem.Click
        On Error Resume Next
        ' Visibility follows the menu item's Checked state as it stands when the click handler
        ' runs.
        ToolStrip.Visible = ToolBarToolStripMenuItem.Checked
    End Sub
    ' ''BARRA DI STATO'''
    Private Sub StatusBarToolStripMenuItem_Click(ByVal sender As System.Object, _
                                               ByVal e As System.EventArgs) Handles StatusBarToolStripMenuItem.Click
        On Error Resume Next
        StatusStrip.Visible = StatusBarToolStripMenuItem.Checked
    End Sub
    ' ''SOVRAPPONI'''
    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As System.Object, _
                                             ByVal e As System.EventArgs) Handles CascadeToolStripMenuItem.Click, Sovrapponi2.Click
        On Error Resume Next
        ' Tag 3 marks cascade as the last layout; the tile handlers use 2 and 1, close-all uses 4.
        FinestreButton.Tag = 3
        FinestreButton.Image = My.Resources.CascadeWindowsHS
        FinestreButton.ToolTipText = ("Sovrapponi")
        LayoutMdi(MdiLayout.Cascade)
    End Sub
    ' ''AFFIANCA VERTICALMENTE'''
    Private Sub TileVerticleToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                  ByVal e As System.EventArgs) Handles TileVerticalToolStripMenuItem.Click, AffiancaVert2.Click
        On Error Resume Next
        FinestreButton.Tag = 2
        FinestreButton.Image = My.Resources.ArrangeSideBySideHS
        FinestreButton.ToolTipText = ("Affianca Verticalmente")
        LayoutMdi(MdiLayout.TileVertical)
    End Sub
    ' ''AFFIANCA ORIZZONTALMENTE'''
    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                    ByVal e As System.EventArgs) Handles TileHorizontalToolStripMenuItem.Click, AffiancaOrizz2.Click
        On Error Resume Next
        FinestreButton.Tag = 1
        FinestreButton.Image = My.Resources.TileWindowsHorizontallyHS
        FinestreButton.ToolTipText = ("Affianca Orizzontalmente")
        LayoutMdi(MdiLayout.TileHorizontal)
    End Sub
    ' ''DISPONI ICONE'''
    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                  ByVal e As System.EventArgs) Handles ArrangeIconsToolStripMenuItem.Click
        On Error Resume Next
        LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub
    ' ''CHIUDI TUTTE'''
    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, _
                                              ByVal e As System.EventArgs) Handles CloseAllToolStripMenuItem.Click, Chiuditutto2.Click
        On Error Resume Next
        FinestreButton.Tag = 4
        FinestreButton.Image = My.Resources.chiudi
        FinestreButton.ToolTipText = ("Chiudi tutte")
        ' Closing a form while enumerating OpenForms changes that collection, so each pass closes
        ' one form, leaves the For Each, and starts over; the loop ends when one form is left.
        While My.Application.OpenForms.Count > 1
            For Each frm As Form In My.Application.OpenForms
                ' The main form is recognised by its Name string, so it is skipped and stays open.
                If frm.Name <> "frmMain" Then
                    frm.Close()
                    Exit For
                End If
            Next
        End While
    End Sub

    ' ''INFORMAZIONI SU'''
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        On Error Resume Next
        ' ShowDialog is modal: the main form is blocked until the about box is closed.
        My.Forms.AboutBox1.ShowDialog()
    End Sub
End Class
