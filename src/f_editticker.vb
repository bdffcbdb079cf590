''' <summary>
''' Returns the edited ticker text to the caller through the shared streditticker variable, which is
''' cleared on load and on cancel and is set only by OK, so closing any other way leaves it empty.
''' </summary>
Public Class f_editticker
    Private Sub f_editticker_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        streditticker = ""
    End Sub

    Private Sub annulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles annulla.Click
        streditticker = ""
        Me.Close()
    End Sub

    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        ' Lines "A" and "B" become "A" & vbCrLf & "B".
        streditticker = Join(Me.t_editticker.Lines, vbCrLf)
        Me.Close()
    End Sub

    Private Sub cercatickeryah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cercatickeryah.Click
        ' The working directory is the root of the drive holding the application folder, built
        ' from the first character of its path.
        ShellExecute(Me.Handle.ToInt32, Nothing, PreferenzeGenerali.YahooAvanzateWebPAginaRicerca, Nothing, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", 1)
    End Sub

End Class
