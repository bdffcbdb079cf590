' Handles chart form actions: combo4 triggers DrawGraph, double-clicking gra1 sets the form to 664
' by 446, and SaveImage calls gra1.EditCopy. DockWindow and UnDockWindow are kept opposite, with
' each handler setting the other, and ImpostaMdiParent and DrawGraph run only while flagregen is
' True.
Imports VB = Microsoft.VisualBasic

Partial Public Class f_graflin
    Inherits System.Windows.Forms.Form

    Private Sub combo4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles combo4.SelectedIndexChanged
        If flagregen = True Then DrawGraph()
    End Sub

    Private Sub gra1_ChartSelected(ByVal sender As Object, ByVal e As AxMSChart20Lib._DMSChartEvents_ChartSelectedEvent) Handles gra1.ChartSelected

    End Sub

    Private Sub gra1_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gra1.DblClick
        Me.Width = 664
        Me.Height = 446
    End Sub

    Private Sub SaveImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveImage.Click
        gra1.EditCopy()
    End Sub

    Private Sub DockWindow_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DockWindow.CheckStateChanged

        On Error Resume Next

        If DockWindow.Checked Then

            If flagregen = True Then ImpostaMdiParent(Me, frmMain)
            ' This fires UnDockWindow's Else branch, which repeats the frmMain call and sets
            ' DockWindow to True; it already is True, so the chain of events stops.
            Me.UnDockWindow.Checked = False
        Else

            If flagregen = True Then ImpostaMdiParent(Me, Nothing)
            Me.UnDockWindow.Checked = True

        End If

    End Sub

    Private Sub UnDockWindow_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnDockWindow.CheckStateChanged

        ' Errors are skipped, so the opposite item is still updated.
        On Error Resume Next

        If UnDockWindow.Checked Then

            If flagregen = True Then ImpostaMdiParent(Me, Nothing)

            Me.DockWindow.Checked = False
        Else

            If flagregen = True Then ImpostaMdiParent(Me, frmMain)
            Me.DockWindow.Checked = True

        End If

    End Sub

End Class
