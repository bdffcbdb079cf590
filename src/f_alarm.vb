''' <summary>
''' Form that plays a sound on load, then lets the user close it, close every open form captioned
''' "Allarmi e Segnalazioni ...", or open a chart form after storing its text field in rntitolo.
''' </summary>
Public Class f_alarm
    Private Sub cmdChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChiudi.Click
        Me.Close()
    End Sub

    Private Sub f_alarm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Background mode returns at once, so the form loads while the sound plays.
        My.Computer.Audio.Play(My.Resources.ding, AudioPlayMode.Background)
    End Sub

    Private Sub tutti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tutti.Click
        ' Counting down keeps indexes valid as closed forms drop out of OpenForms.
        For f As Integer = My.Application.OpenForms.Count - 1 To 0 Step -1
            If My.Application.OpenForms(f).Text = "Allarmi e Segnalazioni ..." Then
                My.Application.OpenForms(f).Close()
            End If
        Next

        Me.Close()
    End Sub

    Private Sub apri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles apri.Click
        ' CLng throws if the text is not numeric, before any form opens.
        rntitolo = CLng(Me.t_rntitall.Text)
        Dim Grf As New Momentum_X.f_grafse
        If PreferenzeGenerali.GraficoMDIChild Then Grf.MdiParent = frmMain
        If PreferenzeGenerali.GraficoOnTop Then
            Grf.TopMost = True
        Else : Grf.TopMost = False
        End If
        Grf.Show()
        Me.Close()
    End Sub

End Class
