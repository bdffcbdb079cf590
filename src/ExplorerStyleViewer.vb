Imports System.IO

''' <summary>
''' Folder browser for Metastock data: a folder tree beside a FileListView. Selecting a folder lists
''' its titles; activating titles imports them, sets rntitolo and disposes this form through
''' Me.Parent.Parent.Parent of the list (FileListView.OnItemActivate), so the list must stay exactly three
''' levels below the form: Form > SplitContainer1 > Panel2 > FileListView1. Closing without
''' choosing leaves rntitolo at 0, which the callers read as "nothing opened".
''' </summary>
Public Class ExplorerStyleViewer

    Private Sub ExplorerStyleViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim inizio As String
        Dim radice As String
        Dim nodo As TreeNode
        Dim figlio As TreeNode
        Dim parte As String

        rntitolo = 0

        Dim ilst As New ImageList()
        ilst.Images.Add(My.Resources.Resources.openfolderHS)
        TreeView1.ImageList = ilst

        ' Cartella iniziale: cartella principale Metastock delle preferenze, altrimenti la home
        inizio = Trim(PreferenzeGenerali.MetastockCartellaPrincipale)
        If Path.DirectorySeparatorChar = "/" Then inizio = Replace(inizio, "\", "/")
        If inizio = "" OrElse Not Directory.Exists(inizio) Then
            inizio = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
        End If
        inizio = Path.GetFullPath(inizio)

        ' The root node stands for a drive such as "C:\" with PathSeparator "\", so a FullPath reads
        ' "C:\\Dati\Sub" and FileListView.OnItemActivate drops its fourth character to store "C:\Dati\Sub".
        ' The Unix root "/" is shown as the three characters "/./" for the same reason: the path
        ' "/./\home\user" works (MONO_IOMAP turns "\" into "/") and becomes "/./home\user".
        radice = Path.GetPathRoot(inizio)
        If radice = "/" Then radice = "/./"

        TreeView1.PathSeparator = "\"
        TreeView1.Nodes.Clear()
        nodo = NuovoNodo(radice, Path.GetPathRoot(inizio))
        TreeView1.Nodes.Add(nodo)

        ' Apre l'albero fino alla cartella iniziale
        For Each parte In Mid(inizio, Len(Path.GetPathRoot(inizio)) + 1).Split(New Char() {Path.DirectorySeparatorChar}, StringSplitOptions.RemoveEmptyEntries)
            nodo.Expand()
            figlio = Nothing
            For Each n As TreeNode In nodo.Nodes
                If n.Text = parte Then figlio = n : Exit For
            Next
            If figlio Is Nothing Then Exit For
            nodo = figlio
        Next

        TreeView1.SelectedNode = nodo
        nodo.EnsureVisible()

    End Sub

    ''' <summary>
    ''' Subfolders are read when a node is first expanded; until then the node holds one empty
    ''' placeholder child, so that it shows the expand mark.
    ''' </summary>
    Private Sub TreeView1_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeExpand

        Dim cartella As String

        If e.Node.Nodes.Count <> 1 OrElse e.Node.Nodes(0).Tag IsNot Nothing Then Exit Sub

        e.Node.Nodes.Clear()
        Try
            Dim cartelle() As String = Directory.GetDirectories(CStr(e.Node.Tag))
            Array.Sort(cartelle, StringComparer.OrdinalIgnoreCase)
            For Each cartella In cartelle
                ' Le cartelle nascoste non sono mostrate
                If (File.GetAttributes(cartella) And FileAttributes.Hidden) = 0 Then
                    e.Node.Nodes.Add(NuovoNodo(Path.GetFileName(cartella), cartella))
                End If
            Next
        Catch ex As Exception
            ' Cartella non leggibile: resta senza sottocartelle
        End Try

    End Sub

    ''' <summary>
    ''' The list shows the titles of the selected folder, passed as the tree's FullPath.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect

        Me.Cursor = Cursors.WaitCursor
        FileListView1.ShowFiles(e.Node.FullPath)
        Me.Cursor = Cursors.Default

    End Sub

    Private Function NuovoNodo(ByVal testo As String, ByVal cartella As String) As TreeNode

        Dim nodo As New TreeNode(testo, 0, 0)
        nodo.Tag = cartella
        ' Segnaposto senza Tag, sostituito dalle sottocartelle alla prima espansione
        nodo.Nodes.Add(New TreeNode(""))
        Return nodo

    End Function

End Class
