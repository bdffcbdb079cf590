''' <summary>
''' A dialog that edits the technical indicator settings stored in one row of the Titoli table, the
''' row whose RN equals rntitolo. On load it fills combo3 with eight indicator choices and then
''' LoadParTecnici copies the row's columns into text boxes and check boxes. OK runs SaveParTecnici,
''' which writes every control back with a single UPDATE, and Annulla closes without writing. The
''' model buttons exchange twenty period values with a .mpi text file, one value per line; the read
''' handler and the write handler must use the same line order. Both database methods build their
''' SQL in the shared cmdsql variable and run it on DBConnessione2.
''' </summary>
Public Class f_editindi

    Private Sub f_editindi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The list is filled before LoadParTecnici runs, so the PreferenzaTS text later assigned
        ' to combo3 can line up with one of these entries.
        combo3.Items.Add("RSI")
        combo3.Items.Add("ROC")
        combo3.Items.Add("MACD")
        combo3.Items.Add("Pista Ciclica")
        combo3.Items.Add("Stocastico")
        combo3.Items.Add("OBV")
        combo3.Items.Add("Volatilità Storica")
        combo3.Items.Add("ADX")

        LoadParTecnici()

    End Sub

    Private Sub LoadParTecnici()

        Dim cmd_ As New OleDb.OleDbCommand
        cmd_.Connection = DBConnessione2
        cmd_.CommandType = CommandType.Text
        ' The %n placeholder is filled in by SetParSQL with rntitolo. The code then uses cmdsql as
        ' the command text, so the substitution has to land in cmdsql itself.
        cmdsql = "SELECT * FROM Titoli WHERE RN=%n "
        SetParSQL(cmdsql, rntitolo)
        cmd_.CommandText = cmdsql

        Dim da As New OleDb.OleDbDataAdapter
        da.SelectCommand = cmd_
        Dim ds As New DataSet
        da.Fill(ds)

        ' If no row matches, the controls keep their designer values. If several rows shared the
        ' RN, each pass overwrites the controls and the last row wins.
        If ds.Tables(0).Rows.Count > 0 Then
            Dim r As DataRow
            For Each r In ds.Tables(0).Rows

                ' Str puts a leading space before non-negative numbers, and Trim strips it. Str
                ' always writes "." as the decimal point, and Val on save reads the same, so a
                ' value such as 2.5 survives the round trip.
                t_ggmm1.Text = Trim(Str(r("GGMediaM1")))

                ' Math.Abs turns a stored -1 into 1, which is CheckState.Checked, and 0 stays
                ' Unchecked. SaveParTecnici negates the state again, so the stored form stays
                ' -1/0.
                ck_mm1.CheckState = CInt(Math.Abs(Val(r("AttivazioneMM1"))))

                t_ggmm2.Text = Trim(Str(r("GGMediaM2")))

                ck_mm2.CheckState = CInt(Math.Abs(Val(r("AttivazioneMM2"))))

                t_ggmm3.Text = Trim(Str(r("GGMediaM3")))

                ck_mm3.CheckState = CInt(Math.Abs(Val(r("AttivazioneMM3"))))

                t_ggvol.Text = Trim(Str(r("GGMediaVolume")))


                ' The preference text goes through ChkDBNull before Trim, unlike the numeric
                ' columns, which are passed straight to Str.
                combo3.Text = Trim(ChkDBNull(r("PreferenzaTS")))

                t_ggbb.Text = Trim(Str(r("GGBaseBollinger")))

                t_ndevstd.Text = Trim(Str(r("NSTDDEVBollinger")))


                t_ggrsi.Text = Trim(Str(r("GGBaseRSI")))

                t_ggmmrsi.Text = Trim(Str(r("GGMediaMRSI")))

                t_ggroc.Text = Trim(Str(r("GGBaseROC")))

                t_ggmmroc.Text = Trim(Str(r("GGMediaMROC")))


                t_ggmmmacd.Text = Trim(Str(r("GGMediaMMACD")))

                t_ggpc.Text = Trim(Str(r("GGPistaC")))

                t_ggmmpc.Text = Trim(Str(r("GGMediaPistaC")))


                t_ggsto.Text = Trim(Str(r("GGBaseStocastico")))

                t_ggmmsto.Text = Trim(Str(r("GGMediaStocastico")))

                t_ggmmobv.Text = Trim(Str(r("GGMediaOBV")))

                t_ggvs.Text = Trim(Str(r("GGBaseVolatilita")))

                t_ggmmvs.Text = Trim(Str(r("GGMediaVolatilita")))

                t_ggadx.Text = Trim(Str(r("GGBaseADX")))

                t_ggmmadx.Text = Trim(Str(r("GGMediaADX")))


            Next

        End If

        ds = Nothing
        da = Nothing
        cmd_ = Nothing

    End Sub


    Private Sub annulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles annulla.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Save runs before Close, so if the UPDATE throws, the form stays open with its edits.
    ''' </summary>
    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click

        SaveParTecnici()

        Me.Close()

    End Sub


    Private Sub SaveParTecnici()

        ' There are 25 placeholders, and they are filled in order by the 25 values passed to
        ' SetParSQL below; adding a column means adding a placeholder and an argument at the same
        ' position. %b marks the three activation flags, %s the preference text, and the final %n
        ' is the RN filter.
        cmdsql = "UPDATE Titoli SET GGMediaM1=%n, AttivazioneMM1=%b, GGMediaM2=%n, AttivazioneMM2=%b, GGMediaM3=%n, AttivazioneMM3=%b, GGMediaVolume=%n, "
        cmdsql = cmdsql & "PreferenzaTS=%s, GGBaseBollinger=%n, NSTDDEVBollinger=%n, "
        cmdsql = cmdsql & "GGBaseRSI=%n, GGMediaMRSI=%n, GGBaseROC=%n, GGMediaMROC=%n, GGMediaMMACD=%n, GGPistaC=%n, GGMediaPistaC=%n, "
        cmdsql = cmdsql & "GGBaseStocastico=%n, GGMediaStocastico=%n, GGMediaOBV=%n, GGBaseVolatilita=%n, GGMediaVolatilita=%n, GGBaseADX=%n, GGMediaADX=%n WHERE RN=%n "


        ' Val reads only the leading number and returns 0 for non-numeric text, so "14abc" saves
        ' 14 and an empty box saves 0. Negating the check state stores Checked (1) as -1 and
        ' Unchecked as 0.
        SetParSQL(cmdsql, Val(t_ggmm1.Text), _
                          -Val(ck_mm1.CheckState), _
                          Val(t_ggmm2.Text), _
                          -Val(ck_mm2.CheckState), _
                          Val(t_ggmm3.Text), _
                          -Val(ck_mm3.CheckState), _
                          Val(t_ggvol.Text), _
                          ClearPercent(CheckBlankSQL(Trim(combo3.Text))), _
                          Val(t_ggbb.Text), _
                          Val(t_ndevstd.Text), _
                          Val(t_ggrsi.Text), _
                          Val(t_ggmmrsi.Text), _
                          Val(t_ggroc.Text), _
                          Val(t_ggmmroc.Text), _
                          Val(t_ggmmmacd.Text), _
                          Val(t_ggpc.Text), _
                          Val(t_ggmmpc.Text), _
                          Val(t_ggsto.Text), _
                          Val(t_ggmmsto.Text), _
                          Val(t_ggmmobv.Text), _
                          Val(t_ggvs.Text), _
                          Val(t_ggmmvs.Text), _
                          Val(t_ggadx.Text), _
                          Val(t_ggmmadx.Text), _
                          rntitolo)

        ' Unlike the adapter Fill used when loading, ExecuteNonQuery does not open the connection
        ' itself, so DBConnessione2 must already be open here.
        Dim cmd_ As New OleDb.OleDbCommand
        With cmd_
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
            .ExecuteNonQuery()
        End With

        cmd_ = Nothing


    End Sub

    ''' <summary>
    ''' A model holds only the twenty period values; the moving-average check boxes and the combo3
    ''' preference are not part of the file.
    ''' </summary>
    Private Sub caricamod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles caricamod.Click

        Dim fd As OpenFileDialog = New OpenFileDialog()

        fd.Title = "Carica i Parametri degli Indicatori da un Modello ..."
        fd.InitialDirectory = path_db & "Modelli"
        fd.AddExtension = True
        fd.DefaultExt = "mpi"
        fd.Multiselect = False
        fd.Filter = "File Modello Indicatori (*.mpi)|*.mpi"

        If fd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

            Dim cliente As String = fd.FileName
            Dim fin2 As IO.StreamReader
            fin2 = My.Computer.FileSystem.OpenTextFileReader(cliente)

            ' Each read is guarded separately, so a short file fills only the leading fields and
            ' leaves the rest unchanged. A 5-line file, for example, sets the three moving
            ' averages plus the RSI base and RSI average.
            If Not fin2.EndOfStream Then
                t_ggmm1.Text = fin2.ReadLine()
            End If

            If Not fin2.EndOfStream Then
                t_ggmm2.Text = fin2.ReadLine()
            End If

            If Not fin2.EndOfStream Then
                t_ggmm3.Text = fin2.ReadLine()
            End If

            If Not fin2.EndOfStream Then
                t_ggrsi.Text = fin2.ReadLine()
            End If

            If Not fin2.EndOfStream Then
                t_ggmmrsi.Text = fin2.ReadLine()
            End If

            If Not fin2.EndOfStream Then
                t_ggroc.Text = fin2.ReadLine()
            End If

            If Not fin2.EndOfStream Then
                t_ggmmroc.Text = fin2.ReadLine()
            End If

            If Not fin2.EndOfStream Then
                t_ggmmmacd.Text = fin2.ReadLine()
            End If

            If Not fin2.EndOfStream Then
                t_ggpc.Text = fin2.ReadLine()
            End If

            If Not fin2.EndOfStream Then
                t_ggmmpc.Text = fin2.ReadLine()
            End If

            If Not fin2.EndOfStream Then
                t_ggsto.Text = fin2.ReadLine()
            End If

            If Not fin2.EndOfStream Then
                t_ggmmsto.Text = fin2.ReadLine()
            End If

            If Not fin2.EndOfStream Then
                t_ggmmobv.Text = fin2.ReadLine()
            End If

            If Not fin2.EndOfStream Then
                t_ggvs.Text = fin2.ReadLine()
            End If

            If Not fin2.EndOfStream Then
                t_ggmmvs.Text = fin2.ReadLine()
            End If

            If Not fin2.EndOfStream Then
                t_ggbb.Text = fin2.ReadLine()
            End If

            If Not fin2.EndOfStream Then
                t_ndevstd.Text = fin2.ReadLine()
            End If

            If Not fin2.EndOfStream Then
                t_ggvol.Text = fin2.ReadLine()
            End If

            If Not fin2.EndOfStream Then
                t_ggadx.Text = fin2.ReadLine()
            End If

            If Not fin2.EndOfStream Then
                t_ggmmadx.Text = fin2.ReadLine()
            End If

            ' Loaded values sit only in the text boxes; nothing reaches the database until OK.
            fin2.Close()

        End If

    End Sub

    Private Sub salvamod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvamod.Click

        Dim fd As SaveFileDialog = New SaveFileDialog()
        Dim nome As String
        Dim fileOUT As String

        fd.Title = "Salva i Parametri degli Indicatori su di un Modello ..."
        fd.InitialDirectory = path_db & "Modelli"
        fd.AddExtension = True
        fd.DefaultExt = "mpi"
        fd.OverwritePrompt = True
        fd.Filter = "File Modello Indicatori (*.mpi)|*.mpi"

        If fd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

            nome = fd.FileName

            ' The existing file is deleted first because WriteAllText below is called with append
            ' set to True. Without the delete, the new values would be added after the old ones
            ' and a later load would read the old lines.
            If My.Computer.FileSystem.FileExists(nome) Then
                Kill(nome)
            End If

            fileOUT = ""

            ' The line order here must match the read order in caricamod_Click exactly. Every
            ' value, including the last, ends with CrLf.
            fileOUT = t_ggmm1.Text & vbCrLf
            fileOUT = fileOUT & t_ggmm2.Text & vbCrLf
            fileOUT = fileOUT & t_ggmm3.Text & vbCrLf

            fileOUT = fileOUT & t_ggrsi.Text & vbCrLf
            fileOUT = fileOUT & t_ggmmrsi.Text & vbCrLf

            fileOUT = fileOUT & t_ggroc.Text & vbCrLf
            fileOUT = fileOUT & t_ggmmroc.Text & vbCrLf

            fileOUT = fileOUT & t_ggmmmacd.Text & vbCrLf

            fileOUT = fileOUT & t_ggpc.Text & vbCrLf
            fileOUT = fileOUT & t_ggmmpc.Text & vbCrLf

            fileOUT = fileOUT & t_ggsto.Text & vbCrLf
            fileOUT = fileOUT & t_ggmmsto.Text & vbCrLf

            fileOUT = fileOUT & t_ggmmobv.Text & vbCrLf

            fileOUT = fileOUT & t_ggvs.Text & vbCrLf
            fileOUT = fileOUT & t_ggmmvs.Text & vbCrLf

            fileOUT = fileOUT & t_ggbb.Text & vbCrLf
            fileOUT = fileOUT & t_ndevstd.Text & vbCrLf

            fileOUT = fileOUT & t_ggvol.Text & vbCrLf

            fileOUT = fileOUT & t_ggadx.Text & vbCrLf
            fileOUT = fileOUT & t_ggmmadx.Text & vbCrLf

            My.Computer.FileSystem.WriteAllText(nome, fileOUT, True)

        End If

    End Sub

End Class
