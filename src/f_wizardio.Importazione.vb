' Imports a delimited text file of price rows into the Titoli and Valori tables through the OLE DB
' connection DBConnessione2. ImportaDa maps each of eleven combo boxes to a column role and reads
' the file line by line with TextFieldParser. For each line it rewrites the date as day/month/year
' text, following the format chosen in combod, and fills missing prices from the ones present. The
' previous row's ticker and close carry over from line to line, so the percentage change is taken
' against the row just before it in the file. For each usable row it finds or creates the title
' record, then inserts or updates the value row for that title and date.
Imports MSDATASRC
Imports ADODB
Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.Win32                 'registry
Imports System.Security.Permissions
Imports System.IO.Ports
Imports System.Data.SqlClient
Imports System.Text
Imports System.Management
Imports System.Data.OleDb
Imports System.Security.Cryptography

Partial Public Class f_wizardio
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the whole file at nomefil in one pass and writes each accepted line to the database as
    ''' it goes. Nothing is kept in memory between calls. An empty path returns at once without
    ''' touching the form or the database.
    ''' </summary>
    Private Sub ImportaDa(ByVal nomefil As String)
        Dim v As Integer
        Dim i As Single
        Dim ticker As String
        Dim data As String
        Dim valoriapertura As Single
        Dim valoreminimo As Single
        Dim valoremassimo As Single
        Dim valorechiusura As Single
        Dim valore As Single
        Dim valorevolumi As String
        Dim differenza As Single
        Dim ultimochiusura As Single
        Dim titolo As String
        Dim parser As TextFieldParser
        Dim sline As String()
        ' Holds the fields of the current line at indices 0 to 11. Index 11 is one slot past the 0
        ' to 10 range that the combos can assign. The array is not cleared between lines, so a
        ' line with fewer fields leaves the later slots holding whatever the earlier lines put
        ' there.
        Dim dr3(11) As String
        ' Holds the role text of combo0 to combo10, one entry per column position of the file.
        Dim tipiCampo(10) As String
        Dim campo As String
        Dim nomebase As String

        ' rntit is the RN key of the title in Titoli, and rnval is the RN key of the existing
        ' Valori row. A value of 0 means "not found" for both.
        Dim rntit As Long
        Dim rnval As Long
        Dim connServer As OleDb.OleDbDataAdapter
        Dim cmd1 As OleDb.OleDbCommand
        Dim DataSetSQL As DataSet
        Dim i1 As Integer
        Dim tickcol As Integer
        Dim datacol As Integer
        Dim hascol As Integer
        Dim open_col As Integer
        Dim close_col As Integer
        Dim min_col As Integer
        Dim max_col As Integer
        Dim vol_col As Integer
        Dim int_col As Integer
        Dim dat_col As Integer
        Dim des_col As Integer
        Dim fi As System.IO.FileInfo

        Dim open_va As Single
        Dim close_va As Single
        Dim min_va As Single
        Dim max_va As Single
        Dim vol_va As String
        Dim int_va As String
        Dim des_va As String

        Dim open_vaold As Single
        Dim close_vaold As Single

        Dim v_nomefil As String
        If nomefil = "" Then Exit Sub

        ' Every role starts at index 11, the slot that no combo can select. A role left unmapped
        ' therefore reads dr3(11) and not some column that the user assigned to another role.
        tickcol = 11
        datacol = 11
        open_col = 11
        min_col = 11
        max_col = 11
        close_col = 11
        vol_col = 11
        int_col = 11
        dat_col = 11

        ' The combo at position n names the role of field n on each line. So combo3 set to
        ' "Chiusura" means the fourth field is the close.
        tipiCampo(0) = combo0.Text
        tipiCampo(1) = combo1.Text
        tipiCampo(2) = combo2.Text
        tipiCampo(3) = combo3.Text
        tipiCampo(4) = combo4.Text
        tipiCampo(5) = combo5.Text
        tipiCampo(6) = combo6.Text
        tipiCampo(7) = combo7.Text
        tipiCampo(8) = combo8.Text
        tipiCampo(9) = combo9.Text
        tipiCampo(10) = combo10.Text

        ' Scans positions 0 to 10 and records where each role sits. If two combos name the same
        ' role, the later position wins because it overwrites the earlier one.
        i1 = 0
        Do While i1 < 11
            campo = tipiCampo(i1)
            ' The "ignorato/ignorata" entries and the blank entry match but store nothing, so
            ' those columns are read into dr3 and never used. "Descrizione Titolo" goes to
            ' dat_col, which later supplies the name for a newly created title.
            Select Case campo
                Case "Ticker"
                    tickcol = i1
                Case "Periodo (verrà ignorato)"
                Case "Data"
                    datacol = i1
                Case "Ora (verrà ignorata)"
                Case "Apertura"
                    open_col = i1
                Case "Massimo"
                    max_col = i1
                Case "Minimo"
                    min_col = i1
                Case "Chiusura"
                    close_col = i1
                Case "Volume"
                    vol_col = i1
                Case "Open/Interest (verrà ignorato)"
                Case "Descrizione Titolo"
                    dat_col = i1
                Case " "
            End Select
            i1 = i1 + 1
        Loop

        'Inizializza il puntatore ai giorni di negoziazione.
        valorechiusura = 0 : valoremassimo = 0 : valoreminimo = 0 : valoriapertura = 0
        differenza = 0

        'ADO---------------------------------------------------nuova parte inserita per vedere se il ticker è già inserito
        titolo = ""

        ' The Using block disposes the parser, and so closes the file, whether the loop ends
        ' normally or through an exception that is not caught below.
        parser = New TextFieldParser(nomefil)
        Using parser
            With parser
                .TextFieldType = FieldType.Delimited
                ' The delimiter is whatever text is in c_delimit, with surrounding spaces removed.
                .SetDelimiters(Trim(c_delimit.Text))

                'continues to read untill you reach the end-of-data 
                Do While Not .EndOfData
                    ' Only MalformedLineException is caught here. That means a bad line is
                    ' reported and skipped while the loop goes on. Any other error, such as a
                    ' database failure, leaves the loop and ends the import.
                    Try
                        'sline holds the data on each line as a string array
                        sline = .ReadFields()
                        'abbiamo fatto il aray messo sotto xche il column count non funziona come deve

                        Dim nomebase2 As String
                        nomebase = ""
                        ' Copies at most 12 fields. Fields past index 11 are dropped, and a
                        ' shorter line fills only its own count of slots.
                        For i = 0 To Math.Min(sline.Length - 1, UBound(dr3))
                            dr3(i) = sline(i)
                        Next

                        ' fi.Name is the bare file name with its extension and no directory. It is
                        ' used only as a fallback ticker.
                        fi = My.Computer.FileSystem.GetFileInfo(nomefil)
                        nomebase2 = fi.Name

                        ticker = dr3(tickcol) ' 00 Ticker Symbol
                        ' If the ticker cell is blank, or ch_tickname forces it, the ticker is the
                        ' file name minus its last four characters. For example, "ENI.csv" gives
                        ' "ENI" for every row of the file.
                        If Trim(ticker) = "" Or ch_tickname.Checked = True Then
                            ticker = Mid(nomebase2, 1, Len(nomebase2) - 4)
                        End If
                        ' When the ticker differs from the previous row's, the carried prices are
                        ' zeroed. This keeps the first row of a new ticker from computing its
                        ' change against another ticker's close, and from borrowing that close as
                        ' its open.
                        If ticker <> titolo Then
                            valorechiusura = 0 : valoremassimo = 0 : valoreminimo = 0 : valoriapertura = 0
                        End If

                        ' Each case below slices fixed positions out of the raw text and rebuilds
                        ' it as day/month/year. A value one character shorter than the format gets
                        ' a leading "0" first. A value shorter than that becomes "", which later
                        ' makes the row skip the database. Lengths above the format's are sliced
                        ' as they are.
                        data = dr3(datacol) ' 02 Date YYYYMMDD

                        'DATA---------
                        'MM/dd/yy, 12/31/79
                        'MM/dd/yyyy, 12/31/1979
                        'dd/MM/yy, 31/12/79
                        'dd/MM/yyyy, 31/12/1979
                        'yy/MM/dd, 79/12/31
                        'yy/dd/MM, 79/31/12
                        'yyyy/MM/dd, 1979/12/31
                        'yyyy/dd/MM, 1979/31/12
                        'MMddyy, 123179
                        'MMddyyyy, 12311979
                        'ddMMyy, 311279
                        'ddMMyyyy, 31121979
                        'yyMMdd, 791231
                        'yyddMM, 793112

                        Select Case combod.Text
                            ' Example: "1/31/79" has length 7 and becomes "01/31/79".
                            ' Mid(4,2)="31", Mid(1,2)="01" and Mid(7,2)="79" then give "31/01/79".
                            Case "MM/dd/yy" 'mm/dd/99
                                If Len(data) = 7 Then
                                    data = "0" + data
                                    data = Mid(data, 4, 2) + "/" + Mid(data, 1, 2) + "/" + Mid(data, 7, 2)
                                ElseIf Len(data) < 7 Then
                                    data = ""
                                Else
                                    data = Mid(data, 4, 2) + "/" + Mid(data, 1, 2) + "/" + Mid(data, 7, 2)
                                End If
                            ' Example: "12/31/1979" has length 10, so it is sliced directly.
                            ' Mid(4,2)="31", Mid(1,2)="12" and Mid(7,4)="1979" give "31/12/1979".
                            Case "MM/dd/yyyy"
                                If Len(data) = 9 Then
                                    data = "0" + data
                                    data = Mid(data, 4, 2) + "/" + Mid(data, 1, 2) + "/" + Mid(data, 7, 4)
                                ElseIf Len(data) < 9 Then
                                    data = ""
                                Else
                                    data = Mid(data, 4, 2) + "/" + Mid(data, 1, 2) + "/" + Mid(data, 7, 4)
                                End If
                            Case "dd/MM/yy"
                                If Len(data) = 7 Then
                                    data = "0" + data
                                    data = Mid(data, 1, 2) + "/" + Mid(data, 4, 2) + "/" + Mid(data, 7, 2)
                                ElseIf Len(data) < 7 Then
                                    data = ""
                                Else
                                    data = Mid(data, 1, 2) + "/" + Mid(data, 4, 2) + "/" + Mid(data, 7, 2)
                                End If
                            Case "dd/MM/yyyy"
                                If Len(data) = 9 Then
                                    data = "0" + data
                                    data = Mid(data, 1, 2) + "/" + Mid(data, 4, 2) + "/" + Mid(data, 7, 4)
                                ElseIf Len(data) < 9 Then
                                    data = ""
                                Else
                                    data = Mid(data, 1, 2) + "/" + Mid(data, 4, 2) + "/" + Mid(data, 7, 4)
                                End If
                            Case "yy/MM/dd"
                                If Len(data) = 7 Then
                                    data = "0" + data
                                    data = Mid(data, 7, 2) + "/" + Mid(data, 4, 2) + "/" + Mid(data, 1, 2)
                                ElseIf Len(data) < 7 Then
                                    data = ""
                                Else
                                    data = Mid(data, 7, 2) + "/" + Mid(data, 4, 2) + "/" + Mid(data, 1, 2)
                                End If
                            Case "yy/dd/MM"
                                If Len(data) = 7 Then
                                    data = "0" + data
                                    data = Mid(data, 4, 2) + "/" + Mid(data, 7, 2) + "/" + Mid(data, 1, 2)
                                ElseIf Len(data) < 7 Then
                                    data = ""
                                Else
                                    data = Mid(data, 4, 2) + "/" + Mid(data, 7, 2) + "/" + Mid(data, 1, 2)
                                End If
                            ' For a ten-character value such as "1979/12/31", Mid(9,2)="31",
                            ' Mid(6,2)="12" and Mid(1,4)="1979" give "31/12/1979".
                            Case "yyyy/MM/dd"
                                If Len(data) = 9 Then
                                    data = "0" + data
                                    data = Mid(data, 9, 2) + "/" + Mid(data, 6, 2) + "/" + Mid(data, 1, 4)
                                ElseIf Len(data) < 9 Then
                                    data = ""
                                Else
                                    data = Mid(data, 9, 2) + "/" + Mid(data, 6, 2) + "/" + Mid(data, 1, 4)
                                End If
                            Case "yyyy/dd/MM"
                                'yyyy/dd/MM, 1979/31/12
                                If Len(data) = 9 Then
                                    data = "0" + data
                                    data = Mid(data, 6, 2) + "/" + Mid(data, 9, 2) + "/" + Mid(data, 1, 4)
                                ElseIf Len(data) < 9 Then
                                    data = ""
                                Else
                                    data = Mid(data, 6, 2) + "/" + Mid(data, 9, 2) + "/" + Mid(data, 1, 4)
                                End If
                            ' The compact formats have no separators, so the short form is two
                            ' characters shorter than the dashed ones. Example for MMddyy: "10179"
                            ' has length 5 and becomes "010179", which is then sliced to
                            ' "01/01/79".
                            Case "MMddyy"
                                'MMddyy, 123179
                                If Len(data) = 5 Then
                                    data = "0" + data
                                    data = Mid(data, 3, 2) + "/" + Mid(data, 1, 2) + "/" + Mid(data, 5, 2)
                                ElseIf Len(data) < 5 Then
                                    data = ""
                                Else
                                    data = Mid(data, 3, 2) + "/" + Mid(data, 1, 2) + "/" + Mid(data, 5, 2)
                                End If
                            Case "MMddyyyy"
                                'MMddyyyy
                                '12311979
                                If Len(data) = 7 Then
                                    data = "0" + data
                                    data = Mid(data, 3, 2) + "/" + Mid(data, 1, 2) + "/" + Mid(data, 5, 4)
                                ElseIf Len(data) < 7 Then
                                    data = ""
                                Else
                                    data = Mid(data, 3, 2) + "/" + Mid(data, 1, 2) + "/" + Mid(data, 5, 4)
                                End If
                            Case "ddMMyy"
                                'ddMMyy, 311279
                                If Len(data) = 5 Then
                                    data = "0" + data
                                    data = Mid(data, 1, 2) + "/" + Mid(data, 3, 2) + "/" + Mid(data, 5, 2)
                                ElseIf Len(data) < 5 Then
                                    data = ""
                                Else
                                    data = Mid(data, 1, 2) + "/" + Mid(data, 3, 2) + "/" + Mid(data, 5, 2)
                                End If
                            Case "ddMMyyyy"
                                'ddMMyyyy, 31121979
                                If Len(data) = 7 Then
                                    data = "0" + data
                                    data = Mid(data, 1, 2) + "/" + Mid(data, 3, 2) + "/" + Mid(data, 5, 4)
                                ElseIf Len(data) < 7 Then
                                    data = ""
                                Else
                                    data = Mid(data, 1, 2) + "/" + Mid(data, 3, 2) + "/" + Mid(data, 5, 4)
                                End If
                            Case "yyMMdd"
                                '"yyMMdd, 791231"
                                If Len(data) = 5 Then
                                    data = "0" + data
                                    data = Mid(data, 5, 2) + "/" + Mid(data, 3, 2) + "/" + Mid(data, 1, 2)
                                ElseIf Len(data) < 5 Then
                                    data = ""
                                Else
                                    data = Mid(data, 5, 2) + "/" + Mid(data, 3, 2) + "/" + Mid(data, 1, 2)
                                End If
                            Case "yyddMM"
                                'yyddMM, 793112
                                If Len(data) = 5 Then
                                    data = "0" + data
                                    data = Mid(data, 3, 2) + "/" + Mid(data, 5, 2) + "/" + Mid(data, 1, 2)
                                ElseIf Len(data) < 5 Then
                                    data = ""
                                Else
                                    data = Mid(data, 3, 2) + "/" + Mid(data, 5, 2) + "/" + Mid(data, 1, 2)
                                End If
                            Case "yyyyMMdd"
                                '"yyyyMMdd, 19791231"
                                '1234567
                                If Len(data) = 7 Then
                                    data = "0" + data
                                    data = Mid(data, 7, 2) + "/" + Mid(data, 5, 2) + "/" + Mid(data, 1, 4)
                                ElseIf Len(data) < 7 Then
                                    data = ""
                                Else
                                    data = Mid(data, 7, 2) + "/" + Mid(data, 5, 2) + "/" + Mid(data, 1, 4)
                                End If
                            Case "yyyyddMM"
                                '"yyyyddMM, 19793112"
                                '1234567
                                If Len(data) = 7 Then
                                    data = "0" + data
                                    data = Mid(data, 5, 2) + "/" + Mid(data, 7, 2) + "/" + Mid(data, 1, 4)
                                ElseIf Len(data) < 7 Then
                                    data = ""
                                Else
                                    data = Mid(data, 5, 2) + "/" + Mid(data, 7, 2) + "/" + Mid(data, 1, 4)
                                End If
                            ' This is the only case that does not slice positions. A
                            ' nine-character value is handed to ParseDate and the result is
                            ' formatted as dd/MM/yyyy. Any other length gives "".
                            Case "dd-MMM-yy"
                                If Len(data) = 9 Then
                                    data = Format(ParseDate(data), "dd/MM/yyyy")
                                Else
                                    data = ""
                                End If
                            ' Sliced at the same positions as yyyy/MM/dd, so "1979-12-31" becomes
                            ' "31/12/1979" whatever the separator is.
                            Case "yyyy-MM-dd"
                                If Len(data) = 9 Then
                                    data = "0" + data
                                    data = Mid(data, 9, 2) + "/" + Mid(data, 6, 2) + "/" + Mid(data, 1, 4)
                                ElseIf Len(data) < 9 Then
                                    data = ""
                                Else
                                    data = Mid(data, 9, 2) + "/" + Mid(data, 6, 2) + "/" + Mid(data, 1, 4)
                                End If
                        End Select

                        ' The close is read first, into valore. valorechiusura still holds the
                        ' previous row's close, which the percentage change below needs. Val turns
                        ' text that does not start with a number into 0, and 0 is treated as
                        ' "missing" from here on.
                        valore = Val(ClearValuta(Trim(dr3(close_col))))

                        valoremassimo = Val(ClearValuta(Trim(dr3(max_col))))      ' 04 High
                        valoreminimo = Val(ClearValuta(Trim(dr3(min_col))))       '05 low
                        valoriapertura = Val(ClearValuta(Trim(dr3(open_col))))    '03 open
                        ' Volume stays text until it is written. It passes through Val only when
                        ' it goes into the INSERT or UPDATE.
                        valorevolumi = ClearValuta(Trim(dr3(vol_col)))        '06 volume
                        ' Text from the description column, used only if a new title must be
                        ' created for this ticker.
                        nomebase = dr3(dat_col)
                        'Anche in caso di prezzi nulli ci poniamo il problema.
                        If (valorechiusura = 0) Or (valore = 0) Then
                            differenza = 0
                        Else
                            differenza = valore / valorechiusura * 100 - 100

                            'In caso il prezzo di chiusura sia zero, ovvero non conosciamo il prezzo ufficiale per un certo giorno.
                        End If
                        ' A missing open is filled from the first non-zero price of this row,
                        ' checked in the order close, low, high. If all three are zero, the
                        ' previous row's close is used.
                        If valoriapertura = 0 Then
                            If valore = 0 Then
                                If valoreminimo = 0 Then
                                    If valoremassimo = 0 Then
                                        valoriapertura = valorechiusura
                                    Else
                                        valoriapertura = valoremassimo
                                    End If
                                Else
                                    valoriapertura = valoreminimo
                                End If
                            Else
                                valoriapertura = valore
                            End If
                        End If

                        ' Low, high and close that are still zero take the open. For example, a
                        ' row with only a close of 10 ends with open, low, high and close all
                        ' equal to 10.
                        If valoreminimo = 0 Then valoreminimo = valoriapertura
                        If valoremassimo = 0 Then valoremassimo = valoriapertura
                        If valore = 0 Then valore = valoriapertura

                        ultimochiusura = valorechiusura

                        ' These become the previous ticker and previous close for the next line,
                        ' and they are saved even when this row is not written below.
                        titolo = ticker
                        valorechiusura = valore
                        ' Skips rows with no ticker, a header row whose ticker cell reads
                        ' "<ticker>", rows whose date was rejected above, and rows where every
                        ' price is zero.
                        If titolo <> "" And LCase(titolo) <> "<ticker>" And data <> "" And valore <> 0 Then
                            ' v picks which of the Ticker1 to Ticker6 columns of Titoli holds the
                            ' symbol. If combot matches none of these entries, v keeps the value
                            ' it had before.
                            Select Case combot.Text
                                Case "Ticker 1" : v = 1
                                Case "Ticker 2" : v = 2
                                Case "Ticker 3" : v = 3
                                Case "Ticker 4" : v = 4
                                Case "Ticker 5" : v = 5
                                Case "Ticker 6" : v = 6
                            End Select
                            ' Starts at 0 so that a failed lookup is recognized below, even though
                            ' an earlier row may have found a title.
                            rntit = 0
                            cmd1 = New OleDb.OleDbCommand
                            cmd1.Connection = DBConnessione2
                            cmd1.CommandType = CommandType.Text
                            ' The column name is built from v, but the ticker itself is passed as
                            ' a parameter. OLE DB binds "?" parameters by position, so the name
                            ' given to AddWithValue is not used for matching.
                            cmdsql = "SELECT RN, Nome FROM Titoli WHERE Ticker" + Trim(Str(v)) + "=? "
                            cmd1.CommandText = cmdsql
                            cmd1.Parameters.AddWithValue("?", ticker)
                            connServer = New OleDb.OleDbDataAdapter
                            connServer.SelectCommand = cmd1
                            DataSetSQL = New DataSet
                            ' If several titles share the ticker, the first row returned is taken.
                            ' Its name is shown in the status bar.
                            connServer.Fill(DataSetSQL)
                            If DataSetSQL.Tables(0).Rows.Count > 0 Then
                                rntit = DataSetSQL.Tables(0).Rows(0).Item(0)
                                frmMain.ToolStripStatusLabel.Text = "Importazione da File ASCII in corso.  Titolo: " + DataSetSQL.Tables(0).Rows(0).Item(1)
                            End If
                            DataSetSQL = Nothing
                            connServer = Nothing
                            cmd1 = Nothing
                            ' A title is created only if none was found and ch_creatit is checked.
                            ' Without the check box, rows for unknown tickers are dropped because
                            ' rntit stays 0.
                            If rntit = 0 And ch_creatit.Checked = True Then 'Il titolo non esiste e lo devo creare.
                                ' The new title's name is the description column if it has text,
                                ' and otherwise the ticker.
                                If Trim(nomebase) <> "" Then
                                    nomebase = Trim(nomebase)
                                Else
                                    nomebase = Trim(ticker)
                                End If
                                ' The title is stored with type "TITOLO" and group "Titoli
                                ' Importati", with the symbol in the same TickerN column that the
                                ' lookup searched. This means later rows of the same ticker will
                                ' find it.
                                cmdsql = "INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker" + Trim(Str(v)) + ") VALUES (%s, %s, %s, %s) "
                                SetParSQL(cmdsql, nomebase, "TITOLO", "Titoli Importati", Trim(ticker))
                                cmd1 = New OleDb.OleDbCommand
                                With cmd1
                                    .Connection = DBConnessione2
                                    .CommandType = CommandType.Text
                                    .CommandText = cmdsql
                                    .ExecuteNonQuery()
                                End With
                                cmd1 = Nothing
                                frmMain.ToolStripStatusLabel.Text = "Importazione da File ASCII in corso.  Titolo: " + nomebase
                                ' aggiorno la colonna di chiave primaria RNI con l'inserimento automatico di access
                                cmd1 = New OleDb.OleDbCommand
                                cmd1.Connection = DBConnessione2
                                cmd1.CommandType = CommandType.Text
                                ' The first row of RN in descending order is taken as the key of
                                ' the title just inserted. This relies on RN growing with each
                                ' insert into Titoli.
                                cmdsql = "SELECT RN FROM Titoli ORDER BY RN DESC"
                                cmd1.CommandText = cmdsql
                                connServer = New OleDb.OleDbDataAdapter
                                connServer.SelectCommand = cmd1
                                DataSetSQL = New DataSet
                                connServer.Fill(DataSetSQL)
                                If DataSetSQL.Tables(0).Rows.Count > 0 Then
                                    rntit = DataSetSQL.Tables(0).Rows(0).Item(0)
                                End If
                                DataSetSQL = Nothing
                                connServer = Nothing
                                cmd1 = Nothing
                                ' Called with the key of the new title right after it is created
                                ' and before any value row is written for it.
                                UpdateDefaultTitoli(rntit)
                            End If
                            ' fine scrittura sulla tabella titoli
                            If rntit <> 0 Then
                                ' Looks for an existing value row for this title on this date, so
                                ' that importing the same file again updates rows and does not
                                ' duplicate them.
                                rnval = 0
                                cmd1 = New OleDb.OleDbCommand
                                cmd1.Connection = DBConnessione2
                                cmd1.CommandType = CommandType.Text
                                ' The date goes in as the day/month/year text built above, through
                                ' the %d placeholder that SetParSQL fills in.
                                cmdsql = "SELECT RN FROM Valori WHERE RNTitolo=%n AND Data=%d "
                                SetParSQL(cmdsql, rntit, data)
                                cmd1.CommandText = cmdsql
                                connServer = New OleDb.OleDbDataAdapter
                                connServer.SelectCommand = cmd1
                                DataSetSQL = New DataSet
                                connServer.Fill(DataSetSQL)
                                If DataSetSQL.Tables(0).Rows.Count > 0 Then
                                    rnval = DataSetSQL.Tables(0).Rows(0).Item(0)
                                End If
                                DataSetSQL = Nothing
                                connServer = Nothing
                                cmd1 = Nothing
                                ' A new row stores the open, low, high and close after the
                                ' fallbacks above, the volume converted by Val, and the percentage
                                ' change.
                                If rnval = 0 Then 'INSERISCO
                                    cmdsql = "INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) VALUES (%n, %d, %n, %n, %n, %n, %n, %n) "
                                    SetParSQL(cmdsql, rntit, data, valoriapertura, valoreminimo, valoremassimo, valore, Val(valorevolumi), differenza)
                                    cmd1 = New OleDb.OleDbCommand
                                    With cmd1
                                        .Connection = DBConnessione2
                                        .CommandType = CommandType.Text
                                        .CommandText = cmdsql
                                        .ExecuteNonQuery()
                                    End With
                                    cmd1 = Nothing
                                ElseIf rnval <> 0 Then 'AGGIORNO
                                    ' An existing row has every price, the volume and the change
                                    ' overwritten. Its RNTitolo and Data stay as they are.
                                    cmdsql = "UPDATE Valori SET Apertura=%n, Minimo=%n, Massimo=%n, Chiusura=%n, Volume=%n, Differenza=%n WHERE RN=%n "
                                    SetParSQL(cmdsql, valoriapertura, valoreminimo, valoremassimo, valore, Val(valorevolumi), differenza, rnval)
                                    cmd1 = New OleDb.OleDbCommand
                                    With cmd1
                                        .Connection = DBConnessione2
                                        .CommandType = CommandType.Text
                                        .CommandText = cmdsql
                                        .ExecuteNonQuery()
                                    End With
                                    cmd1 = Nothing
                                End If
                                'ADO End
                            End If
                        End If
                    Catch ex As MalformedLineException
                        ' Reports the parser's message and moves on to the next line. The carried
                        ' ticker and close stay as they were before the bad line.
                        MsgBox("Line " & _
                           ex.Message & "is not valid and will be skipped.")
                    End Try
                Loop
            End With
        End Using
        ' Lets the form process pending window messages once the whole file is done, for example
        ' so that the last status text is painted.
        Application.DoEvents()

    End Sub

End Class
