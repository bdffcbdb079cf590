Imports System.Linq

''' <summary>
''' Answers the dialogs that the code under test opens (MsgBox, InputBox, the file dialogs, the
''' program's own modal forms) from timers, which keep ticking inside the dialogs' modal loops.
''' Each dialog is answered once, and after the tick (BeginInvoke): a dialog that opens another
''' one (the overwrite question of the Save dialog) would otherwise hold the tick. A guard closes
''' any modal dialog still open after Attesa ms, so a test that misses a dialog fails instead of
''' hanging; Azzera (run by Ambiente.Prepara) drops what an earlier test left pending.
''' An exception that reaches the message loop (a tick, a handler run by DoEvents) is printed:
''' without a ThreadException handler Mono prints it and calls Application.Exit, which closes
''' every open form of the test that is running.
''' </summary>
Friend Module Dialoghi

    Private Const Attesa As Integer = 10000
    Private ReadOnly orologi As New List(Of Timer)
    Private ReadOnly visti As New List(Of Form)
    Private ReadOnly aperti As New Dictionary(Of Form, Date)
    Private WithEvents guardia As New Timer With {.Interval = 500}

    ''' <summary>Stops the answers still pending and starts the guard; for each new test.</summary>
    Public Sub Azzera()
        If Not guardia.Enabled Then AddHandler Application.ThreadException, Sub(o, e) Console.WriteLine("Dialoghi: eccezione nel ciclo dei messaggi: " & e.Exception.ToString())
        For Each t In orologi : t.Dispose() : Next
        orologi.Clear()
        visti.Clear()
        aperti.Clear()
        guardia.Start()
    End Sub

    ' Calls trova on each tick; on the first dialog it gives (not answered yet), runs azione
    ' after the tick; stops when azione was the last one (ultima).
    Private Sub Ogni(ByVal intervallo As Integer, ByVal trova As Func(Of Form), ByVal azione As Action(Of Form), ByVal ultima As Func(Of Boolean))
        Dim t As New Timer With {.Interval = intervallo}
        AddHandler t.Tick, Sub()
                               ' A form shown again (a default instance) is a new dialog.
                               visti.RemoveAll(Function(x) x.IsDisposed OrElse Not x.Visible)
                               Dim f = trova()
                               If f Is Nothing OrElse Not f.Visible OrElse visti.Contains(f) Then Exit Sub
                               visti.Add(f)
                               If ultima() Then t.Dispose() : orologi.Remove(t)
                               f.BeginInvoke(New MethodInvoker(Sub() azione(f)))
                           End Sub
        orologi.Add(t)
        t.Start()
    End Sub

    ' The modal dialog on top that has not been answered yet (Ogni waits until it shows).
    Private Function Ultimo(ByVal filtro As Func(Of Form, Boolean)) As Form
        Return Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal AndAlso Not visti.Contains(x) AndAlso filtro(x))
    End Function

    ''' <summary>
    ''' Answers the next MsgBox/InputBox dialogs in order: "Sì" or "OK" presses the first button
    ''' (Yes/OK), "No" the last, any other text is typed into the InputBox before OK.
    ''' </summary>
    Public Sub Rispondi(ParamArray testi() As String)
        Dim risposte As New Queue(Of String)(testi)
        Ogni(50, Function() Ultimo(Function(x) x.GetType().Assembly IsNot GetType(MMain).Assembly),
             Sub(f)
                 Dim r = risposte.Dequeue()
                 Dim pulsanti = f.Controls.OfType(Of Button)().ToList()
                 Dim casella = f.Controls.OfType(Of TextBox)().FirstOrDefault()
                 If casella IsNot Nothing AndAlso r <> "Sì" AndAlso r <> "OK" Then casella.Text = r
                 If r = "No" Then pulsanti.Last().PerformClick() Else pulsanti.First().PerformClick()
             End Sub, Function() risposte.Count = 1)
    End Sub

    ''' <summary>
    ''' Answers the modal dialogs the next call opens, in order: each action gets the dialog that
    ''' is on top when it runs.
    ''' </summary>
    Public Sub Dialogo(ByVal ParamArray azioni() As Action(Of Form))
        Dim coda As New Queue(Of Action(Of Form))(azioni)
        Ogni(200, Function() Ultimo(Function(x) True), Sub(d) coda.Dequeue()(d), Function() coda.Count = 1)
    End Sub

    ''' <summary>Acts once on the first visible form named tipo (a modal dialog or a MsgBox/InputBox).</summary>
    Public Sub AlModale(ByVal tipo As String, ByVal azione As Action(Of Form))
        Ogni(100, Function() Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = tipo AndAlso f.Visible AndAlso Not visti.Contains(f)),
             azione, Function() True)
    End Sub

    ' A modal dialog left open longer than Attesa is cancelled, the one on top first, so the call
    ' that opened it returns.
    Private Sub guardia_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles guardia.Tick
        For Each f In aperti.Keys.Where(Function(x) x.IsDisposed OrElse Not x.Visible).ToList()
            aperti.Remove(f)
        Next
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso x.Visible).Reverse().ToList()
            If Not aperti.ContainsKey(f) Then
                aperti(f) = Now
            ElseIf (Now - aperti(f)).TotalMilliseconds > Attesa Then
                Console.WriteLine("Dialoghi: nessuna risposta, chiusa la finestra """ & f.Text & """ (" & f.GetType().Name & ")")
                aperti.Remove(f)
                f.DialogResult = DialogResult.Cancel
                Exit For
            End If
        Next
    End Sub

End Module
