' Lets the user choose colors for twelve swatch controls, loads license details from a file, opens
' two shell links and shows a separate settings dialog. Each chosen color is kept only in its
' swatch's BackColor, so the swatch itself holds the setting for whatever code reads it later. The
' license loader fills three text boxes in a fixed order from the file's first three lines. The
' handlers are independent of one another; they share no state beyond the form's controls and the
' path_db folder.
Option Strict Off
Option Explicit On

Partial Public Class f_opzioni
#Region "Personalizzazione Tipo Grafico"

    ''' <summary>
    ''' The dialog opens on the swatch's current color, and only OK writes a color back, so Cancel
    ''' or closing the dialog leaves the swatch unchanged. The other eleven swatch handlers repeat
    ''' this pattern, each for its own control.
    ''' </summary>
    Private Sub ColorT1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ColorT1.Click
        Dim d1 As New ColorDialog
        d1.AllowFullOpen = True
        ' ShowHelp adds a Help button to the dialog; clicking it does not close the dialog or
        ' change the color.
        d1.ShowHelp = True
        d1.Color = ColorT1.BackColor
        If d1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ColorT1.BackColor = d1.Color
        End If
    End Sub

    Private Sub ColorT2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ColorT2.Click
        Dim d1 As New ColorDialog
        d1.AllowFullOpen = True
        d1.ShowHelp = True
        d1.Color = ColorT2.BackColor
        If d1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ColorT2.BackColor = d1.Color
        End If
    End Sub

    Private Sub ColorT3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ColorT3.Click
        Dim d1 As New ColorDialog
        d1.AllowFullOpen = True
        d1.ShowHelp = True
        d1.Color = ColorT3.BackColor
        If d1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ColorT3.BackColor = d1.Color
        End If
    End Sub

    Private Sub ColorT4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ColorT4.Click
        Dim d1 As New ColorDialog
        d1.AllowFullOpen = True
        d1.ShowHelp = True
        d1.Color = ColorT4.BackColor
        If d1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ColorT4.BackColor = d1.Color
        End If
    End Sub

    Private Sub ColorT5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ColorT5.Click
        Dim d1 As New ColorDialog
        d1.AllowFullOpen = True
        d1.ShowHelp = True
        d1.Color = ColorT5.BackColor
        If d1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ColorT5.BackColor = d1.Color
        End If
    End Sub

    Private Sub ColorT6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ColorT6.Click
        Dim d1 As New ColorDialog
        d1.AllowFullOpen = True
        d1.ShowHelp = True
        d1.Color = ColorT6.BackColor
        If d1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ColorT6.BackColor = d1.Color
        End If
    End Sub

    Private Sub ColorT7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ColorT7.Click
        Dim d1 As New ColorDialog
        d1.AllowFullOpen = True
        d1.ShowHelp = True
        d1.Color = ColorT7.BackColor
        If d1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ColorT7.BackColor = d1.Color
        End If
    End Sub

    Private Sub ColorT8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ColorT8.Click
        Dim d1 As New ColorDialog
        d1.AllowFullOpen = True
        d1.ShowHelp = True
        d1.Color = ColorT8.BackColor
        If d1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ColorT8.BackColor = d1.Color
        End If
    End Sub

    Private Sub ColorT9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ColorT9.Click
        Dim d1 As New ColorDialog
        d1.AllowFullOpen = True
        d1.ShowHelp = True
        d1.Color = ColorT9.BackColor
        If d1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ColorT9.BackColor = d1.Color
        End If
    End Sub

    ''' <summary>
    ''' Handlers are wired by Handles clauses, so renaming a swatch control means updating its
    ''' clause here too.
    ''' </summary>
    Private Sub ColorT10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ColorT10.Click
        Dim d1 As New ColorDialog
        d1.AllowFullOpen = True
        d1.ShowHelp = True
        d1.Color = ColorT10.BackColor
        If d1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ColorT10.BackColor = d1.Color
        End If
    End Sub

    Private Sub ColorT11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ColorT11.Click
        Dim d1 As New ColorDialog
        d1.AllowFullOpen = True
        d1.ShowHelp = True
        d1.Color = ColorT11.BackColor
        If d1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ColorT11.BackColor = d1.Color
        End If
    End Sub

    Private Sub ColorT12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ColorT12.Click
        Dim d1 As New ColorDialog
        d1.AllowFullOpen = True
        d1.ShowHelp = True
        d1.Color = ColorT12.BackColor
        If d1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ColorT12.BackColor = d1.Color
        End If
    End Sub
#End Region
#Region "Aggancia e Carica Dati"
    Private Sub lblink1_LinkClicked(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblink1.LinkClicked
        ' The form's handle is passed as the owner window of the launch. The working folder is the
        ' root of the drive the application runs from, built from the first character of its
        ' directory, e.g. a path starting C:\ gives C:\.
        Dim hwnd As Integer = Me.Handle.ToInt32
        'Lancia la Home Page
        ShellExecute(hwnd, vbNullString, "http://www.tradingsoftware.example", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", 1)
    End Sub


    Private Sub lblink2_LinkClicked(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblink2.LinkClicked
        ' Same launch as the home page link, but the target is a mailto link, so the shell opens
        ' whatever handler is registered for mail.
        Dim hwnd As Integer = Me.Handle.ToInt32
        'Lancia eMail
        ShellExecute(hwnd, vbNullString, "mailto:info@tradingsoftware.example", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", 1)
    End Sub

    ''' <summary>
    ''' Reads license details from a text file the user picks and copies them into the form's text
    ''' boxes without validating them.
    ''' </summary>
    Private Sub caricalic_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles caricalic.Click
        Dim d1 As New OpenFileDialog

        d1.Title = "Carica i Dati di Licenza da File LIC ..."
        ' Browsing starts in the folder held in path_db.
        d1.InitialDirectory = path_db
        d1.AddExtension = True
        d1.DefaultExt = "lic"
        ' Only one file can be chosen, and the filter shows only .lic files.
        d1.Multiselect = False
        d1.Filter = "File di Licenza (*.LIC)|*.lic"

        ' Passing Me makes the form the dialog's owner, so the dialog stays on top of it.
        If d1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Dim filelic As String

            filelic = d1.FileName

            'Legge i Dati contenuti nel File filelic
            Dim mylic As System.IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(filelic)

            ' The lines map by position: first to user, second to company, third to license. A
            ' shorter file leaves the remaining boxes untouched, e.g. a two-line file fills user
            ' and company while t_licenza keeps its previous text. Any lines after the third are
            ' ignored.
            If Not mylic.EndOfStream Then
                t_utente.Text = mylic.ReadLine
            End If
            If Not mylic.EndOfStream Then
                t_azienda.Text = mylic.ReadLine
            End If
            If Not mylic.EndOfStream Then
                t_licenza.Text = mylic.ReadLine
            End If
            ' Closing the reader releases the file so it can be edited or replaced while the form
            ' is open.
            mylic.Close()
        End If
    End Sub
#End Region
#Region "Add-In Setting"
    Private Sub opzioniint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles opzioniint.Click
        Dim f1 As New f_impint
        ' ShowDialog blocks until the settings dialog is closed, so nothing else on this form runs
        ' meanwhile.
        f1.ShowDialog()
        ' A form shown with ShowDialog is only hidden on close, not disposed, so it is released
        ' explicitly here.
        f1.Dispose()
    End Sub
#End Region

End Class
