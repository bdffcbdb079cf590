' Takes a name, a company and a code from three text boxes, checks them with CheckECode, and
' records the outcome in row RN=3 of the TradingSystems table, in two registry values under the
' application's title, and in PGLABEL. The shared variables utente, azienda and codice carry the
' values between this form and the rest of the program. The load handler copies them into the
' boxes, and OK writes them back. A failed check stores the NOTREG1/NOTREG2 values everywhere
' instead.
Imports Microsoft.Win32
Imports Microsoft.VisualBasic
Public Class f_text

    ''' <summary>
    ''' The shared variables are overwritten before the check, so they briefly hold the typed text
    ''' even when the else branch later replaces it.
    ''' </summary>
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        utente = text_1.Text
        azienda = text_2.Text
        codice = text_3.Text

        Dim setting1 As String
        Dim setting2 As String
        Dim setting3 As String

        If CheckECode(utente, azienda, codice) Then

            Dim cmd_command As Data.OleDb.OleDbCommand = New Data.OleDb.OleDbCommand
            With cmd_command
                .Connection = DBConnessione
                .CommandType = Data.CommandType.Text
                ' OleDb parameters are matched by position, so the three AddWithValue calls must
                ' stay in the order Titolo, Portafoglio, Mercato.
                .CommandText = "UPDATE TradingSystems SET Titolo=?, Portafoglio=?, Mercato=? WHERE RN=3"
                .Parameters.AddWithValue("?", CheckBlank(Trim(utente)))
                .Parameters.AddWithValue("?", CheckBlank(Trim(azienda)))
                .Parameters.AddWithValue("?", CheckBlank(Trim(codice)))
                .ExecuteNonQuery()
            End With

            cmd_command = Nothing

            setting1 = utente
            setting2 = azienda
            setting3 = codice

            ' Set1 holds name and company joined into one string, Set2 the code alone, each passed
            ' through IncrS and then CheckCh before being written.
            SaveSetting(My.Application.Info.Title, "Settings", "Set1", CheckCh(IncrS(setting1 & setting2)))
            SaveSetting(My.Application.Info.Title, "Settings", "Set2", CheckCh(IncrS(setting3)))
            PGLABEL = PROGRAM & "  Ver. " & VER & "  -  " & utente & "  [" & azienda & "]"

            Me.Close()
        Else
            ' Unlike the success branch, this branch leaves the form open, and codice takes
            ' NOTREG1 just as utente does.
            utente = NOTREG1
            azienda = NOTREG2
            codice = NOTREG1
            PGLABEL = NOTREG1 & " " & NOTREG2

            Dim cmd_command As Data.OleDb.OleDbCommand = New Data.OleDb.OleDbCommand
            With cmd_command
                .Connection = DBConnessione
                .CommandTimeout = 20
                .CommandType = Data.CommandType.Text
                .CommandText = "UPDATE TradingSystems SET Titolo=?, Portafoglio=?, Mercato=? WHERE RN=3"
                .Parameters.AddWithValue("?", CheckBlank(Trim(utente)))
                .Parameters.AddWithValue("?", CheckBlank(Trim(azienda)))
                .Parameters.AddWithValue("?", CheckBlank(Trim(codice)))
                .ExecuteNonQuery()
            End With
            cmd_command = Nothing

            setting1 = utente
            setting2 = azienda
            setting3 = codice

            SaveSetting(My.Application.Info.Title, "Settings", "Set1", CheckCh(IncrS(setting1 & setting2)))
            SaveSetting(My.Application.Info.Title, "Settings", "Set2", CheckCh(IncrS(setting3)))

            ' OK stays disabled until an edit makes CheckECode pass again, because the TextChanged
            ' handlers only ever enable it.
            Me.OK.Enabled = False
            MsgBox(PGLABEL, MsgBoxStyle.Critical, utente)
        End If

    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click

        ' End stops the process at once, after CloseAllConn has run, so nothing after this line
        ' executes.
        Me.Close()
        CloseAllConn()
        End

    End Sub

    Private Sub f_text_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        text_1.Text = utente
        text_2.Text = azienda
        text_3.Text = codice

    End Sub


    Private Sub lblink1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblink1.LinkClicked
        Dim LINK As String
        LINK = "http://www.shareware-vendor.example"
        ' The final 1 shows the window normally, and the working directory is the root of the
        ' program's drive, e.g. "C:\" for a program in C:\Apps\Trading.
        Call ShellExecute(Me.Handle.ToInt32, Nothing, LINK, Nothing, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", 1)
    End Sub


    Private Sub lblink2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblink2.LinkClicked
        Dim LINK As String
        LINK = "mailto:software@shareware-vendor.example"
        Call ShellExecute(Me.Handle.ToInt32, Nothing, LINK, Nothing, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", 1)
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Continues unregistered without writing to the database or the registry, then calls
        ' VerFormat1 after the form closes.
        utente = NOTREG1
        azienda = NOTREG2
        codice = NOTREG1
        PGLABEL = NOTREG1 & " " & NOTREG2
        Me.Close()
        VerFormat1()
    End Sub


    Private Sub text_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles text_1.TextChanged
        ' Every edit in the first two boxes reruns the full check on all three boxes.
        If CheckECode(text_1.Text, text_2.Text, text_3.Text) Then
            Me.OK.Enabled = True
        End If
    End Sub

    Private Sub text_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles text_2.TextChanged
        If CheckECode(text_1.Text, text_2.Text, text_3.Text) Then
            Me.OK.Enabled = True
        End If
    End Sub

    Private Sub text_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles text_3.TextChanged
        ' CheckECode is skipped unless the code is exactly 24 characters, so any other length
        ' never enables OK from this box.
        If (Len(text_3.Text) = 24) AndAlso CheckECode(text_1.Text, text_2.Text, text_3.Text) Then
            Me.OK.Enabled = True
        End If
    End Sub


    Private Sub acquista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles acquista.Click
        Dim LINK As String
        LINK = "http://www.shareware-vendor.example/licenza.htm"
        Call ShellExecute(Me.Handle.ToInt32, Nothing, LINK, Nothing, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", 1)
    End Sub

    Private Sub info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles info.Click
        Dim LINK As String
        ' The path is built on path_db, so the file opens only if that folder contains a Documenti
        ' subfolder.
        LINK = path_db & "Documenti\" & "InfoLicenza.pdf"
        Call ShellExecute(Me.Handle.ToInt32, Nothing, LINK, Nothing, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", 1)
    End Sub


End Class
