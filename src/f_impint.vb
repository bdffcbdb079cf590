''' <summary>
''' Lets the user view and switch the current user's Windows decimal and thousands separators
''' between period and comma, by reading and writing keys under HKEY_CURRENT_USER\Control
''' Panel\International. On load it shows the current separators in two labels and sets the checkbox
''' from a general preference. Closing writes the checkbox back to that same preference. Another
''' button opens a PDF guide through the shell, from the Documents folder under MMain.path_db.
''' </summary>
Public Class f_impint

    ' \\  CHIUDE LA FINESTRA 

    Private Sub ButtonChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChiudi.Click
        ' Checked (1) is negated to -1 and CBool turns it into True, while Unchecked (0) gives
        ' False.
        MMain.PreferenzeGenerali.MostraFinestraOpzioniInternazionali = CBool(-ch_nonmostrare.CheckState)
        Me.Close()
    End Sub

    Private Sub f_impint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If the value is absent, the empty-string default is returned.
        Value_sDecimal_C_U = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "sDecimal", "")
        Value_sThousand_C_U = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "sThousand", "")
        l_car1.Text = Value_sDecimal_C_U
        l_car2.Text = Value_sThousand_C_U
        ch_nonmostrare.CheckState = Math.Abs(Val(MMain.PreferenzeGenerali.MostraFinestraOpzioniInternazionali))
    End Sub

    Private Sub asspunto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles asspunto.Click
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sDecimal", ".")
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sThousand", ",")
        ' The monetary separators are set to the same pair, so that currency and plain numbers
        ' match.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sMonDecimalSep", ".")
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sMonThousandSep", ",")
        l_car1.Text = "."
        l_car2.Text = ","
        MsgBox("L'impostazione del punto come separatore decimale è avvenuta con successo. " & vbCrLf & _
                "Si consiglia di riavviare Momentum X per rendere effettive le modifiche nel programma.")

    End Sub

    Private Sub assvirgola_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles assvirgola.Click
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sDecimal", ",")
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sThousand", ".")
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sMonDecimalSep", ",")
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sMonThousandSep", ".")
        l_car1.Text = ","
        l_car2.Text = "."
        MsgBox("L'impostazione della virgola come separatore decimale è avvenuta con successo. " & vbCrLf & _
               "Si consiglia di riavviare Momentum X per rendere effettive le modifiche nel programma.")
    End Sub

    Private Sub guidaexcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guidaexcel.Click
        ' Any error in this handler is suppressed, so nothing is reported to the user.
        On Error Resume Next
        Dim hwnd_VB As IntPtr = Me.Handle
        Dim win_handler As Integer
        Dim NomeFile As String
        win_handler = hwnd_VB.ToInt32
        NomeFile = MMain.path_db & "Documenti\ImpostazioniExcel.pdf"
        ' The default verb is used, and the working directory is the root of the application's
        ' drive. For example, "D:\Apps\X" gives "D:\".
        ShellExecute(win_handler, vbNullString, NomeFile, vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", 1)
    End Sub
End Class
