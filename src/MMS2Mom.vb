''' <summary>
''' Reads a folder's master index and its numbered F&lt;n&gt;.dat price files, and loads their daily
''' records into the Titoli and Valori tables over DBConnessione2. ListaTitoliMS decodes the master
''' index into MSMaster2, and LeggiDatiMS decodes one data file into MSDati2. ImportaDirMS or
''' ScanDirMS drive both: they create or update a Titoli row per entry, then insert or update one
''' Valori row per dated record. Module-level arrays carry all state between calls, so ListaTitoliMS
''' must run before any LeggiDatiMS that uses its NumFile, NumCampi and Periodo, and each
''' LeggiDatiMS call overwrites the records of the previous file. Four-byte numbers go through
''' MSByte2Single, and date numbers become day/month/year text through MSSingle2Date.
''' </summary>
Module MMS2Mom

    ''' <summary>
    ''' Header of a seven-field data file, taken from record 0: Max_recs from bytes 0 and 1,
    ''' last_rec from bytes 2 and 3, and zeroes built as the decimal text of bytes 4 to 27 joined
    ''' together.
    ''' </summary>
    Public Structure dathdr7
        Dim Max_recs As Integer
        ''' <summary>
        ''' One past the last data record: LeggiDatiMS reads records 1 to last_rec - 1 and sizes its
        ''' arrays from this value.
        ''' </summary>
        Dim last_rec As Integer
        Dim zeroes As String
        '          As String * 26
    End Structure

    ''' <summary>
    ''' Last seven-field header read; LeggiDatiMS copies it into MSDati1, which is what the rest of
    ''' the module reads.
    ''' </summary>
    Public testaDat71 As dathdr7

    ''' <summary>
    ''' Raw 28-byte record of a seven-field file: seven values of four bytes each, in file order
    ''' date, open, high, low, close, volume and open interest; each group of four becomes a number
    ''' through MSByte2Single.
    ''' </summary>
    Public Structure ctdata7
        Dim date1 As Byte
        Dim date2 As Byte
        Dim date3 As Byte
        Dim date4 As Byte
        Dim open1 As Byte
        Dim open2 As Byte
        Dim open3 As Byte
        Dim open4 As Byte
        Dim high1 As Byte
        Dim high2 As Byte
        Dim high3 As Byte
        Dim high4 As Byte
        Dim low1 As Byte
        Dim low2 As Byte
        Dim low3 As Byte
        Dim low4 As Byte
        Dim close1 As Byte
        Dim close2 As Byte
        Dim close3 As Byte
        Dim close4 As Byte
        Dim volume1 As Byte
        Dim volume2 As Byte
        Dim volume3 As Byte
        Dim volume4 As Byte
        Dim op_int1 As Byte
        Dim op_int2 As Byte
        Dim op_int3 As Byte
        Dim op_int4 As Byte
    End Structure

    ''' <summary>
    ''' Raw records indexed by record number; LeggiDatiMS resizes this array together with
    ''' testaDat62, testaDat52 and MSDati2, so all four share the upper bound numvalMS.
    ''' </summary>
    Public testaDat72() As ctdata7

    ''' <summary>
    ''' Header of a six-field data file, laid out as dathdr7; its text part is built from bytes 4 to
    ''' 23.
    ''' </summary>
    Public Structure dathdr6
        Dim Max_recs As Integer
        Dim last_rec As Integer
        Dim zeroes As String
        '          As String * 22
    End Structure

    Public testaDat61 As dathdr6

    ''' <summary>
    ''' Raw 24-byte record of a six-field file: the same order as ctdata7 without the open interest.
    ''' </summary>
    Public Structure ctdata6
        Dim date1 As Byte
        Dim date2 As Byte
        Dim date3 As Byte
        Dim date4 As Byte
        Dim open1 As Byte
        Dim open2 As Byte
        Dim open3 As Byte
        Dim open4 As Byte
        Dim high1 As Byte
        Dim high2 As Byte
        Dim high3 As Byte
        Dim high4 As Byte
        Dim low1 As Byte
        Dim low2 As Byte
        Dim low3 As Byte
        Dim low4 As Byte
        Dim close1 As Byte
        Dim close2 As Byte
        Dim close3 As Byte
        Dim close4 As Byte
        Dim volume1 As Byte
        Dim volume2 As Byte
        Dim volume3 As Byte
        Dim volume4 As Byte
    End Structure

    Public testaDat62() As ctdata6

    ''' <summary>
    ''' Header of a five-field data file, laid out as dathdr7; its text part is built from bytes 4
    ''' to 19.
    ''' </summary>
    Public Structure dathdr5
        Dim Max_recs As Integer
        Dim last_rec As Integer
        Dim zeroes As String
        '          As String * 18
    End Structure

    Public testaDat51 As dathdr5

    ''' <summary>
    ''' Raw 20-byte record of a five-field file, with high directly after the date and no open
    ''' value; LeggiDatiMS copies close into Open for these files.
    ''' </summary>
    Public Structure ctdata5
        Dim date1 As Byte
        Dim date2 As Byte
        Dim date3 As Byte
        Dim date4 As Byte
        Dim high1 As Byte
        Dim high2 As Byte
        Dim high3 As Byte
        Dim high4 As Byte
        Dim low1 As Byte
        Dim low2 As Byte
        Dim low3 As Byte
        Dim low4 As Byte
        Dim close1 As Byte
        Dim close2 As Byte
        Dim close3 As Byte
        Dim close4 As Byte
        Dim volume1 As Byte
        Dim volume2 As Byte
        Dim volume3 As Byte
        Dim volume4 As Byte
    End Structure

    Public testaDat52() As ctdata5

    ''' <summary>
    ''' First 53-byte block of the master index: ListaTitoliMS takes num_files from byte 0 alone and
    ''' file_num from byte 2, so the entry count ranges from 0 to 255.
    ''' </summary>
    Public Structure rec_1
        Dim num_files As Integer
        'num ord 2
        Dim file_num As Integer
        'num ord 2
        Dim zeroes As String
        '          As String * 50
    End Structure
    ''' <summary>
    ''' One 53-byte master entry; entry i starts at byte i × 53, block 0 being the rec_1 header.
    ''' ListaTitoliMS reads the fields at fixed offsets inside the block and skips the bytes between
    ''' them.
    ''' </summary>
    Public Structure rec_2to255
        Dim file_num As Byte
        Dim file_type As String
        ' * 2
        Dim rec_len As Byte
        Dim num_fields As Byte
        Dim reserved1 As String
        ' * 2
        Dim issue_name As String
        ' * 15
        Dim reserved2 As Char
        Dim CT_v2_8_flag As Char
        Dim first_date1 As Byte
        Dim first_date2 As Byte
        Dim first_date3 As Byte
        Dim first_date4 As Byte
        Dim last_date1 As Byte
        Dim last_date2 As Byte
        Dim last_date3 As Byte
        Dim last_date4 As Byte
        Dim time_frame As Char
        ''' <summary>
        ''' Filled from the single byte at offset 34 of the entry, even though it is declared
        ''' Integer.
        ''' </summary>
        Dim ida_time As Integer
        ' * 2
        Dim symbol As String
        ' * 14
        Dim reserved3 As Char
        Dim Flag As Char
        Dim reserved4 As Char
    End Structure

    ''' <summary>
    ''' Decoded master header kept in MSMaster1; NumFile is the entry count that ListaTitoliMS
    ''' returns.
    ''' </summary>
    Public Structure MasterMS1
        'File 1
        Dim NumFile As Integer
        Dim NextFile As Integer
        Dim ZText As String
    End Structure

    Public MSMaster1 As MasterMS1


    ''' <summary>
    ''' Decoded master entry: NumFile picks the data file F&lt;NumFile&gt;.dat, NumCampi picks its
    ''' record layout, and Periodo is the period letter, which LeggiDatiMS requires to be D.
    ''' </summary>
    Public Structure MasterMS2
        '(File 2 a 255)
        Dim NumFile As Integer
        Dim TipoFile As String
        Dim NumCampi As Integer
        Dim NomeTitolo As String
        Dim CT_v2_8_flag As Char
        ''' <summary>
        ''' Object, so it can hold a Date once the four date bytes decode to a valid date.
        ''' </summary>
        Dim PrimaData As Object
        Dim UltimaData As Object
        Dim Periodo As Char
        Dim IDayTime As Integer
        Dim Ticker As String
        Dim Flag As Char

    End Structure

    ''' <summary>
    ''' Entries are stored at indexes 1 to the header count, the same as their block position in the
    ''' master file; the import and scan loops walk them from 1.
    ''' </summary>
    Public MSMaster2(255) As MasterMS2


    ''' <summary>
    ''' Names chosen in the f_seltms dialog; ImportaDirMS reads them from index 0 to numtitMS - 1
    ''' and compares them with ClearNPC of each NomeTitolo.
    ''' </summary>
    Public v_seltit(255) As String


    ''' <summary>
    ''' Header of the data file last read, copied from whichever of dathdr5, dathdr6 or dathdr7
    ''' matches the field count.
    ''' </summary>
    Public Structure DatiMS1
        '(F*.DAT)
        Dim Max_recs As Integer
        Dim last_rec As Integer
        Dim ZText As String

    End Structure

    Public MSDati1 As DatiMS1

    ''' <summary>
    ''' One decoded daily record. Data holds a Date, or the number 0 when the date bytes do not
    ''' decode, and callers skip that case with IsDate.
    ''' </summary>
    Public Structure DatiMS2
        '(F*.DAT)
        Dim Data As Object
        Dim Open As Single
        Dim high As Single
        Dim low As Single
        Dim Close As Single
        Dim Volume As Single
        Dim optint As Single
    End Structure

    ''' <summary>
    ''' Index i holds record i of the file last read by LeggiDatiMS; index 0 belongs to the header
    ''' and is not filled.
    ''' </summary>
    Public MSDati2() As DatiMS2

    ''' <summary>
    ''' numvalMS is the shared upper bound of the record arrays and only grows; numtitMS carries the
    ''' entry count into the selection dialog and the number of chosen names back out.
    ''' </summary>
    Public numvalMS As Long, numtitMS As Integer


    ''' <summary>
    ''' Reads one data file into MSDati2 and returns the number of complete records plus one, so
    ''' callers loop 1 To result - 1. It returns 0 for a period other than D, a field count below 5,
    ''' or a missing file. The whole file is read into memory at once, and record i sits at byte i ×
    ''' numfields × 4.
    ''' </summary>
    Public Function LeggiDatiMS(ByVal pathname As String, ByVal numfields As Integer, ByVal period As String, ByVal okwarning As Integer) As Short
        ' Any runtime error skips only the failing statement, so a bad index or conversion leaves
        ' the field it was filling unchanged while the loop goes on.
        On Error Resume Next


        Dim Data As Single, TextData As String
        Dim Nvoci As Integer, i As Integer, RN As Short

        ' The period is trimmed and upper-cased first, so " d " passes; any other letter returns 0
        ' before the file is opened.
        If Trim(UCase(period)) <> "D" Then

            LeggiDatiMS = 0
            Exit Function

        End If

        ' There is no layout for fewer than five fields; five, six and seven fields match ctdata5,
        ' ctdata6 and ctdata7.
        If numfields < 5 Then

            LeggiDatiMS = 0
            Exit Function

        End If

        ' The file name is matched whatever its letter case before Dir tests it, so F1.dat and
        ' F1.DAT are both found.
        pathname = TrovaFileMS(pathname)
        If Dir(pathname) <> "" Then

            Dim bytes As Byte() = My.Computer.FileSystem.ReadAllBytes(pathname)

            ' The header is record 0, so Max_recs and last_rec are the first four bytes whatever
            ' the field count; only the length of the trailing text differs between layouts.
            If numfields = 7 Then

                ' Each byte becomes one character, so that CVI can read the pair as one two-byte
                ' number.
                testaDat71.Max_recs = CVI(Chr(bytes(0)) & Chr(bytes(1)))
                '          As Integer
                testaDat71.last_rec = CVI(Chr(bytes(2)) & Chr(bytes(3)))
                '          As Integer
                testaDat71.zeroes = ""
                '          As String * 26
                For i = 4 To 27
                    testaDat71.zeroes = testaDat71.zeroes & bytes(i)
                Next i

                ' MSDati1 is the header copy that the resize step and the record loop read,
                ' whichever layout filled it.
                MSDati1.Max_recs = testaDat71.Max_recs
                MSDati1.last_rec = testaDat71.last_rec
                MSDati1.ZText = testaDat71.zeroes

            ElseIf numfields = 6 Then

                testaDat61.Max_recs = CVI(Chr(bytes(0)) & Chr(bytes(1)))
                '        As Integer
                testaDat61.last_rec = CVI(Chr(bytes(2)) & Chr(bytes(3)))
                '          As Integer
                testaDat61.zeroes = ""
                '          As String * 22
                For i = 4 To 23
                    testaDat61.zeroes = testaDat61.zeroes & bytes(i)
                Next i

                MSDati1.Max_recs = testaDat61.Max_recs
                MSDati1.last_rec = testaDat61.last_rec
                MSDati1.ZText = testaDat61.zeroes

            ElseIf numfields = 5 Then

                testaDat51.Max_recs = CVI(Chr(bytes(0)) & Chr(bytes(1)))
                '          As Integer
                testaDat51.last_rec = CVI(Chr(bytes(2)) & Chr(bytes(3)))
                '          As Integer
                testaDat51.zeroes = ""
                '          As String * 18
                For i = 4 To 19
                    testaDat51.zeroes = testaDat51.zeroes & bytes(i)
                Next i

                MSDati1.Max_recs = testaDat51.Max_recs
                MSDati1.last_rec = testaDat51.last_rec
                MSDati1.ZText = testaDat51.zeroes

            End If

            '///RIDIMENSIONAMENTO ARRAY DINAMICO DEI VALORI///
            If MSDati1.last_rec > numvalMS - 2 Then
                numvalMS = numvalMS + MSDati1.last_rec + 100
                ReDim testaDat72(CInt(numvalMS))

                ReDim testaDat62(CInt(numvalMS))
                ReDim testaDat52(CInt(numvalMS))
                ReDim MSDati2(CInt(numvalMS))
            End If
            '//////////////////////////////////////////////////

            System.Windows.Forms.Application.DoEvents()

            ' The count is the header's last_rec and is set before the loop; an early exit on a
            ' short file returns one past the last complete record instead. Callers loop 1 To
            ' count - 1 because last_rec is one past the last data record: a last_rec of 5 means
            ' records 1 to 4.
            LeggiDatiMS = CShort(MSDati1.last_rec)

            ' Record 0 is the header and last_rec is one past the last record, so the loop covers
            ' records 1 to last_rec - 1.
            For i = 1 To MSDati1.last_rec - 1

                ' Record i ends at byte (i + 1) × numfields × 4 - 1. Example with seven fields and
                ' a 100-byte file: i = 1 needs 56 bytes and i = 2 needs 84, so both fit; i = 3
                ' needs 112, so the function returns 3 and callers read records 1 and 2.
                If ((i + 1) * numfields * 4) > bytes.Length() Then

                    LeggiDatiMS = CShort(i)
                    Exit Function

                End If

                ' Record i starts at byte i times the record length: 28, 24 or 20 bytes for seven,
                ' six or five fields. Record 0 is the header, so the first data record follows it.
                If numfields = 7 Then
                    testaDat72(i).date1 = bytes(i * 28)
                    testaDat72(i).date2 = bytes(i * 28 + 1)
                    testaDat72(i).date3 = bytes(i * 28 + 2)
                    testaDat72(i).date4 = bytes(i * 28 + 3)
                    testaDat72(i).open1 = bytes(i * 28 + 4)
                    testaDat72(i).open2 = bytes(i * 28 + 5)
                    testaDat72(i).open3 = bytes(i * 28 + 6)
                    testaDat72(i).open4 = bytes(i * 28 + 7)
                    testaDat72(i).high1 = bytes(i * 28 + 8)
                    testaDat72(i).high2 = bytes(i * 28 + 9)
                    testaDat72(i).high3 = bytes(i * 28 + 10)
                    testaDat72(i).high4 = bytes(i * 28 + 11)
                    testaDat72(i).low1 = bytes(i * 28 + 12)
                    testaDat72(i).low2 = bytes(i * 28 + 13)
                    testaDat72(i).low3 = bytes(i * 28 + 14)
                    testaDat72(i).low4 = bytes(i * 28 + 15)
                    testaDat72(i).close1 = bytes(i * 28 + 16)
                    testaDat72(i).close2 = bytes(i * 28 + 17)
                    testaDat72(i).close3 = bytes(i * 28 + 18)
                    testaDat72(i).close4 = bytes(i * 28 + 19)
                    testaDat72(i).volume1 = bytes(i * 28 + 20)
                    testaDat72(i).volume2 = bytes(i * 28 + 21)
                    testaDat72(i).volume3 = bytes(i * 28 + 22)
                    testaDat72(i).volume4 = bytes(i * 28 + 23)
                    testaDat72(i).op_int1 = bytes(i * 28 + 24)
                    testaDat72(i).op_int2 = bytes(i * 28 + 25)
                    testaDat72(i).op_int3 = bytes(i * 28 + 26)
                    testaDat72(i).op_int4 = bytes(i * 28 + 27)

                    ' The date is decoded first and turned into text by MSSingle2Date; the price
                    ' fields are read only when IsDate accepts that text.
                    Data = MSByte2Single(testaDat72(i).date1, testaDat72(i).date2, testaDat72(i).date3, testaDat72(i).date4)
                    TextData = MSSingle2Date(Data)

                    ' The text is day/month/year, and IsDate and CDate read it in the current
                    ' culture's date order.
                    If IsDate(TextData) Then
                        MSDati2(i).Data = CDate(TextData)
                        MSDati2(i).Open = MSByte2Single(testaDat72(i).open1, testaDat72(i).open2, testaDat72(i).open3, testaDat72(i).open4)
                        MSDati2(i).high = MSByte2Single(testaDat72(i).high1, testaDat72(i).high2, testaDat72(i).high3, testaDat72(i).high4)
                        MSDati2(i).low = MSByte2Single(testaDat72(i).low1, testaDat72(i).low2, testaDat72(i).low3, testaDat72(i).low4)
                        MSDati2(i).Close = MSByte2Single(testaDat72(i).close1, testaDat72(i).close2, testaDat72(i).close3, testaDat72(i).close4)
                        MSDati2(i).Volume = MSByte2Single(testaDat72(i).volume1, testaDat72(i).volume2, testaDat72(i).volume3, testaDat72(i).volume4)
                        MSDati2(i).optint = MSByte2Single(testaDat72(i).op_int1, testaDat72(i).op_int2, testaDat72(i).op_int3, testaDat72(i).op_int4)
                    Else
                        ' A record whose date does not decode is zeroed rather than dropped, so
                        ' record numbers stay aligned with indexes; a Data of 0 fails the callers'
                        ' IsDate test, and they skip the record.
                        MSDati2(i).Data = 0
                        MSDati2(i).Open = 0
                        MSDati2(i).high = 0
                        MSDati2(i).low = 0
                        MSDati2(i).Close = 0
                        MSDati2(i).Volume = 0
                        MSDati2(i).optint = 0
                    End If

                ElseIf numfields = 6 Then
                    ' Six-field record at a stride of 24 bytes, in the same order as the
                    ' seven-field one without the open interest.
                    testaDat62(i).date1 = bytes(i * 24)
                    testaDat62(i).date2 = bytes(i * 24 + 1)
                    testaDat62(i).date3 = bytes(i * 24 + 2)
                    testaDat62(i).date4 = bytes(i * 24 + 3)
                    testaDat62(i).open1 = bytes(i * 24 + 4)
                    testaDat62(i).open2 = bytes(i * 24 + 5)
                    testaDat62(i).open3 = bytes(i * 24 + 6)
                    testaDat62(i).open4 = bytes(i * 24 + 7)
                    testaDat62(i).high1 = bytes(i * 24 + 8)
                    testaDat62(i).high2 = bytes(i * 24 + 9)
                    testaDat62(i).high3 = bytes(i * 24 + 10)
                    testaDat62(i).high4 = bytes(i * 24 + 11)
                    testaDat62(i).low1 = bytes(i * 24 + 12)
                    testaDat62(i).low2 = bytes(i * 24 + 13)
                    testaDat62(i).low3 = bytes(i * 24 + 14)
                    testaDat62(i).low4 = bytes(i * 24 + 15)
                    testaDat62(i).close1 = bytes(i * 24 + 16)
                    testaDat62(i).close2 = bytes(i * 24 + 17)
                    testaDat62(i).close3 = bytes(i * 24 + 18)
                    testaDat62(i).close4 = bytes(i * 24 + 19)
                    testaDat62(i).volume1 = bytes(i * 24 + 20)
                    testaDat62(i).volume2 = bytes(i * 24 + 21)
                    testaDat62(i).volume3 = bytes(i * 24 + 22)
                    testaDat62(i).volume4 = bytes(i * 24 + 23)

                    Data = MSByte2Single(testaDat62(i).date1, testaDat62(i).date2, testaDat62(i).date3, testaDat62(i).date4)
                    TextData = MSSingle2Date(Data)

                    If IsDate(TextData) Then
                        MSDati2(i).Data = CDate(TextData)
                        MSDati2(i).Open = MSByte2Single(testaDat62(i).open1, testaDat62(i).open2, testaDat62(i).open3, testaDat62(i).open4)
                        MSDati2(i).high = MSByte2Single(testaDat62(i).high1, testaDat62(i).high2, testaDat62(i).high3, testaDat62(i).high4)
                        MSDati2(i).low = MSByte2Single(testaDat62(i).low1, testaDat62(i).low2, testaDat62(i).low3, testaDat62(i).low4)
                        MSDati2(i).Close = MSByte2Single(testaDat62(i).close1, testaDat62(i).close2, testaDat62(i).close3, testaDat62(i).close4)
                        MSDati2(i).Volume = MSByte2Single(testaDat62(i).volume1, testaDat62(i).volume2, testaDat62(i).volume3, testaDat62(i).volume4)
                        ' Six-field files carry no open interest, so it is stored as 0.
                        MSDati2(i).optint = 0
                    Else
                        MSDati2(i).Data = 0
                        MSDati2(i).Open = 0
                        MSDati2(i).high = 0
                        MSDati2(i).low = 0
                        MSDati2(i).Close = 0
                        MSDati2(i).Volume = 0
                        MSDati2(i).optint = 0
                    End If

                ElseIf numfields = 5 Then
                    ' Five-field record at a stride of 20 bytes, with high directly after the
                    ' date.
                    testaDat52(i).date1 = bytes(i * 20)
                    testaDat52(i).date2 = bytes(i * 20 + 1)
                    testaDat52(i).date3 = bytes(i * 20 + 2)
                    testaDat52(i).date4 = bytes(i * 20 + 3)
                    testaDat52(i).high1 = bytes(i * 20 + 4)
                    testaDat52(i).high2 = bytes(i * 20 + 5)
                    testaDat52(i).high3 = bytes(i * 20 + 6)
                    testaDat52(i).high4 = bytes(i * 20 + 7)
                    testaDat52(i).low1 = bytes(i * 20 + 8)
                    testaDat52(i).low2 = bytes(i * 20 + 9)
                    testaDat52(i).low3 = bytes(i * 20 + 10)
                    testaDat52(i).low4 = bytes(i * 20 + 11)
                    testaDat52(i).close1 = bytes(i * 20 + 12)
                    testaDat52(i).close2 = bytes(i * 20 + 13)
                    testaDat52(i).close3 = bytes(i * 20 + 14)
                    testaDat52(i).close4 = bytes(i * 20 + 15)
                    testaDat52(i).volume1 = bytes(i * 20 + 16)
                    testaDat52(i).volume2 = bytes(i * 20 + 17)
                    testaDat52(i).volume3 = bytes(i * 20 + 18)
                    testaDat52(i).volume4 = bytes(i * 20 + 19)

                    Data = MSByte2Single(testaDat52(i).date1, testaDat52(i).date2, testaDat52(i).date3, testaDat52(i).date4)
                    TextData = MSSingle2Date(Data)


                    If IsDate(TextData) Then
                        MSDati2(i).Data = CDate(TextData)
                        MSDati2(i).high = MSByte2Single(testaDat52(i).high1, testaDat52(i).high2, testaDat52(i).high3, testaDat52(i).high4)
                        MSDati2(i).low = MSByte2Single(testaDat52(i).low1, testaDat52(i).low2, testaDat52(i).low3, testaDat52(i).low4)
                        MSDati2(i).Close = MSByte2Single(testaDat52(i).close1, testaDat52(i).close2, testaDat52(i).close3, testaDat52(i).close4)
                        MSDati2(i).Volume = MSByte2Single(testaDat52(i).volume1, testaDat52(i).volume2, testaDat52(i).volume3, testaDat52(i).volume4)
                        ' The file has no open value, so Open takes Close, and the Apertura stored
                        ' later equals Chiusura for these records.
                        MSDati2(i).Open = MSDati2(i).Close
                        MSDati2(i).optint = 0
                    Else
                        MSDati2(i).Data = 0
                        MSDati2(i).Open = 0
                        MSDati2(i).high = 0
                        MSDati2(i).low = 0
                        MSDati2(i).Close = 0
                        MSDati2(i).Volume = 0
                        MSDati2(i).optint = 0
                    End If

                End If

            Next i
        Else
            ' A non-zero okwarning shows the message with PGLABEL as its title; the function
            ' returns 0 either way.
            If okwarning Then MsgBox("File Master mancante !!!   Operazione annullata.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton1, PGLABEL)
            LeggiDatiMS = 0
        End If


    End Function



    ''' <summary>
    ''' Decodes the master index in pathdir into MSMaster1 and MSMaster2(1 To count) and returns the
    ''' count, or returns 0, with an optional message, when no master file is found. All fields are
    ''' sliced from one byte array read at once.
    ''' </summary>
    Public Function ListaTitoliMS(ByVal pathdir As String, ByVal okwarning As Short) As Short
        On Error Resume Next

        Dim Master1 As rec_1
        Dim Master2(255) As rec_2to255
        Dim valintegro As Single
        Dim valdata As String
        Dim i As Integer, MaxVoci As Integer

        ' The index file is looked up as Master under pathdir, whatever its letter case.
        Dim nomemaster As String = TrovaFileMS(pathdir & "\Master")
        If Dir(nomemaster) <> "" Then

            Dim bytes As Byte() = My.Computer.FileSystem.ReadAllBytes(nomemaster)


            'NUMERO DI VOCI
            Master1.num_files = bytes(0)
            '__________________________________________
            'NUM ORDINALE DEL FILE CONTENENTE LE PROSSIME VOCI
            Master1.file_num = bytes(2)
            '__________________________________________
            'ZEROES
            Master1.zeroes = ""
            '          As String * 50
            For i = 3 To 51
                Master1.zeroes = Master1.zeroes & bytes(3)
            Next i

            MSMaster1.NumFile = Master1.num_files
            MSMaster1.NextFile = Master1.file_num
            MSMaster1.ZText = Master1.zeroes

            ' Entry i is the 53-byte block starting at i × 53, right after the header block.
            ' Example: entry 2 starts at byte 106, its name is at bytes 113 to 128 and its symbol
            ' at bytes 142 to 155.
            For i = 1 To Master1.num_files
                '_____________________________________________________
                'numero ordinale del file
                Master2(i).file_num = bytes(i * 53)
                '_____________________________________________________
                'Tipo del file
                Master2(i).file_type = Chr(bytes(i * 53 + 1)) & Chr(bytes(i * 53 + 2))
                '_____________________________________________________
                'NUMERO DI CAMPI PRESENTI NEL FILE
                Master2(i).num_fields = bytes(i * 53 + 4)
                '_____________________________________________________
                'NOME DEL TITOLO
                Master2(i).issue_name = Chr(bytes(i * 53 + 7))
                ' The name is sixteen characters, at offsets 7 to 22, kept with any padding;
                ' ImportaDirMS and ScanDirMS pass it through ClearNPC before comparing or storing
                ' it.
                Master2(i).issue_name = Master2(i).issue_name & Chr(bytes(i * 53 + 8))
                Master2(i).issue_name = Master2(i).issue_name & Chr(bytes(i * 53 + 9))
                Master2(i).issue_name = Master2(i).issue_name & Chr(bytes(i * 53 + 10))
                Master2(i).issue_name = Master2(i).issue_name & Chr(bytes(i * 53 + 11))
                Master2(i).issue_name = Master2(i).issue_name & Chr(bytes(i * 53 + 12))
                Master2(i).issue_name = Master2(i).issue_name & Chr(bytes(i * 53 + 13))
                Master2(i).issue_name = Master2(i).issue_name & Chr(bytes(i * 53 + 14))
                Master2(i).issue_name = Master2(i).issue_name & Chr(bytes(i * 53 + 15))
                Master2(i).issue_name = Master2(i).issue_name & Chr(bytes(i * 53 + 16))
                Master2(i).issue_name = Master2(i).issue_name & Chr(bytes(i * 53 + 17))
                Master2(i).issue_name = Master2(i).issue_name & Chr(bytes(i * 53 + 18))
                Master2(i).issue_name = Master2(i).issue_name & Chr(bytes(i * 53 + 19))
                Master2(i).issue_name = Master2(i).issue_name & Chr(bytes(i * 53 + 20))
                Master2(i).issue_name = Master2(i).issue_name & Chr(bytes(i * 53 + 21))
                Master2(i).issue_name = Master2(i).issue_name & Chr(bytes(i * 53 + 22))

                '_____________________________________________________
                Master2(i).CT_v2_8_flag = Chr(bytes(i * 53 + 24))
                '_____________________________________________________
                Master2(i).first_date1 = bytes(i * 53 + 25)
                ' The first and last dates each take four bytes and are decoded below by
                ' MSByte2Single and MSSingle2Date, like the dates in the data files.
                Master2(i).first_date2 = bytes(i * 53 + 26)
                Master2(i).first_date3 = bytes(i * 53 + 27)
                Master2(i).first_date4 = bytes(i * 53 + 28)
                '_____________________________________________________
                Master2(i).last_date1 = bytes(i * 53 + 29)
                Master2(i).last_date2 = bytes(i * 53 + 30)
                Master2(i).last_date3 = bytes(i * 53 + 31)
                Master2(i).last_date4 = bytes(i * 53 + 32)
                '_____________________________________________________
                Master2(i).time_frame = Chr(bytes(i * 53 + 33))
                '_____________________________________________________
                Master2(i).ida_time = bytes(i * 53 + 34)
                '_____________________________________________________
                Master2(i).symbol = Chr(bytes(i * 53 + 36))
                ' The symbol is fourteen characters, at offsets 36 to 49; it becomes Ticker, the
                ' value that ImportaDirMS and ScanDirMS look up in Titoli.
                Master2(i).symbol = Master2(i).symbol & Chr(bytes(i * 53 + 37))
                Master2(i).symbol = Master2(i).symbol & Chr(bytes(i * 53 + 38))
                Master2(i).symbol = Master2(i).symbol & Chr(bytes(i * 53 + 39))
                Master2(i).symbol = Master2(i).symbol & Chr(bytes(i * 53 + 40))
                Master2(i).symbol = Master2(i).symbol & Chr(bytes(i * 53 + 41))
                Master2(i).symbol = Master2(i).symbol & Chr(bytes(i * 53 + 42))
                Master2(i).symbol = Master2(i).symbol & Chr(bytes(i * 53 + 43))
                Master2(i).symbol = Master2(i).symbol & Chr(bytes(i * 53 + 44))
                Master2(i).symbol = Master2(i).symbol & Chr(bytes(i * 53 + 45))
                Master2(i).symbol = Master2(i).symbol & Chr(bytes(i * 53 + 46))
                Master2(i).symbol = Master2(i).symbol & Chr(bytes(i * 53 + 47))
                Master2(i).symbol = Master2(i).symbol & Chr(bytes(i * 53 + 48))
                Master2(i).symbol = Master2(i).symbol & Chr(bytes(i * 53 + 49))
                '_____________________________________________________
                Master2(i).Flag = Chr(bytes(i * 53 + 51))

                ' Copies the raw entry into the decoded form that the rest of the module reads by
                ' entry index.
                MSMaster2(i).NumFile = CInt(Master2(i).file_num)
                MSMaster2(i).TipoFile = Master2(i).file_type
                MSMaster2(i).NumCampi = CInt(Master2(i).num_fields)

                ' Each entry with five to seven fields overwrites the preference, so after the
                ' loop it holds the field count of the last such entry.
                If MSMaster2(i).NumCampi > 4 And MSMaster2(i).NumCampi < 8 Then
                    PreferenzeGenerali.MetastockImportaTuttiDatiNumeroCampi = MSMaster2(i).NumCampi
                End If
                MSMaster2(i).NomeTitolo = Master2(i).issue_name
                MSMaster2(i).CT_v2_8_flag = Master2(i).CT_v2_8_flag

                valintegro = MSByte2Single(Master2(i).first_date1, Master2(i).first_date2, Master2(i).first_date3, Master2(i).first_date4)
                valdata = MSSingle2Date(valintegro)

                ' PrimaData is assigned only when the first date is valid; otherwise it keeps
                ' whatever value it held before.
                If IsDate(valdata) Then MSMaster2(i).PrimaData = CDate(valdata)


                valintegro = MSByte2Single(Master2(i).last_date1, Master2(i).last_date2, Master2(i).last_date3, Master2(i).last_date4)
                valdata = MSSingle2Date(valintegro)


                ' This line has no IsDate guard; under On Error Resume Next a failing CDate skips
                ' the assignment, and UltimaData keeps its earlier value.
                MSMaster2(i).UltimaData = CDate(valdata)
                MSMaster2(i).Periodo = Master2(i).time_frame
                ' ida_time came from one byte, so IDayTime ranges from 0 to 255.
                MSMaster2(i).IDayTime = CInt(Master2(i).ida_time)
                MSMaster2(i).Ticker = Master2(i).symbol
                MSMaster2(i).Flag = Master2(i).Flag

            Next i

            ' The return value is the header count, not a count of entries that decoded cleanly.
            ListaTitoliMS = CShort(MSMaster1.NumFile)
            Exit Function

        Else
            If okwarning Then MsgBox("File Master mancante !!!   Operazione annullata.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton1, PGLABEL)
            ListaTitoliMS = 0
        End If

    End Function

    ''' <summary>
    ''' Joins the four bytes, in the order given, into a four-character string and returns CVSMBF of
    ''' it. Every four-byte date and price in the master and data files goes through here, so
    ''' callers must pass the bytes in file order.
    ''' </summary>
    Public Function MSByte2Single(ByRef by1 As Byte, ByRef by2 As Byte, ByRef by3 As Byte, ByRef by4 As Byte) As Single
        On Error Resume Next

        Dim stringa As String
        stringa = ""

        stringa = Chr(by1)
        stringa = stringa & Chr(by2)
        stringa = stringa & Chr(by3)
        stringa = stringa & Chr(by4)

        MSByte2Single = CVSMBF(stringa)

    End Function



    ''' <summary>
    ''' Turns a date number into day/month/year text by slicing its decimal digits. A six-digit
    ''' number is read as 19yy: 991231 gives 31/12/1999. In a seven-digit number the first digit
    ''' picks the century: 1230115 gives 15/01/2023. A number of any other length comes back as its
    ''' plain digits.
    ''' </summary>
    Public Function MSSingle2Date(ByRef valin As Single) As String
        On Error Resume Next

        ' Str puts a leading space before a non-negative number, and Trim removes it before the
        ' length test.
        MSSingle2Date = Trim(Str(valin))
        If Len(MSSingle2Date) = 6 Then
            MSSingle2Date = Mid(MSSingle2Date, 5, 2) & "/" & Mid(MSSingle2Date, 3, 2) & "/19" & Mid(MSSingle2Date, 1, 2)
        ElseIf Len(MSSingle2Date) = 7 Then
            ' A leading 1 gives 20 before the two-digit year, a leading 2 gives 21, and any other
            ' digit gives 19.
            If Mid(MSSingle2Date, 1, 1) = "1" Then
                MSSingle2Date = Mid(MSSingle2Date, 6, 2) & "/" & Mid(MSSingle2Date, 4, 2) & "/20" & Mid(MSSingle2Date, 2, 2)
            ElseIf Mid(MSSingle2Date, 1, 1) = "2" Then
                MSSingle2Date = Mid(MSSingle2Date, 6, 2) & "/" & Mid(MSSingle2Date, 4, 2) & "/21" & Mid(MSSingle2Date, 2, 2)
            Else
                MSSingle2Date = Mid(MSSingle2Date, 6, 2) & "/" & Mid(MSSingle2Date, 4, 2) & "/19" & Mid(MSSingle2Date, 2, 2)
            End If
        End If

    End Function

    ''' <summary>
    ''' Imports every master entry in pathdir into Titoli and Valori, or only the entries picked in
    ''' f_seltms when selwindow is set, and returns the number of master entries. nticker chooses
    ''' the Ticker column used as the key, and numlev sets how many trailing path levels form
    ''' Paniere. creatit decides whether unknown tickers get a new Titoli row, and onlydef whether
    ''' only definitions are written. onlyupd limits the import to the most recent records unless
    ''' the split check asks for all of them.
    ''' </summary>
    Public Function ImportaDirMS(ByVal pathdir As String, ByVal numlev As Integer, ByVal nticker As Integer, ByVal creatit As Integer, ByVal onlyupd As Integer, ByVal onlydef As Integer, ByVal selwindow As Integer) As Short
        On Error Resume Next

        Dim dbTitoli As OleDb.OleDbConnection, _
            rsTitoli As OleDb.OleDbDataAdapter, _
            cmdrsTitoli As OleDb.OleDbCommand, _
            dsTitoli As DataSet

        Dim dbValori As OleDb.OleDbConnection, _
            rsValori As OleDb.OleDbDataAdapter, _
            cmdrsValori As OleDb.OleDbCommand, _
            dsValori As DataSet, Differenza As Single

        Dim i As Integer, ivalori As Integer, numvoci As Integer, percorso As String, nump As Integer, chiudi As Integer, tipoimp As Integer
        Dim rntitolo As Long, vold As Integer, rnvalore As Long
        Dim stampa As Integer, ii As Integer, valunitario As Single

        ' Fills MSMaster2, which the rest of this function reads by entry index.
        numvoci = ListaTitoliMS(pathdir, 0)

        ImportaDirMS = CShort(numvoci)

        ' The loop below reads numtitMS as the count of names chosen in v_seltit; a value of 0
        ' after the dialog cancels the whole import.
        If selwindow Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            numtitMS = numvoci
            Dim f_seltms_Dialog As New f_seltms
            f_seltms_Dialog.ShowDialog()
            If numtitMS = 0 Then numvoci = 0
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        End If

        If numvoci Then
            For i = 1 To numvoci
                stampa = 0
                ' With onlydef set, the entry's data-file path and -1 go into FileMetastock and
                ' TipoMetastock; otherwise a single space and 0 are stored.
                If onlydef Then
                    percorso = pathdir & "\F" & Trim(Str(MSMaster2(i).NumFile)) & ".dat"
                    nump = -1
                Else
                    percorso = " "
                    nump = 0
                End If
                If selwindow Then
                    ' ii becomes -1 only when the entry's cleaned name is among the chosen names.
                    ii = 0
                    For iSS As Integer = 1 To numtitMS
                        If v_seltit(iSS - 1) = ClearNPC(MSMaster2(i).NomeTitolo) Then
                            ii = -1
                            Exit For
                        End If
                    Next
                End If
                ' Without the dialog every entry is processed; with the dialog, only the chosen
                ' entries are.
                If ii Or Not selwindow Then
                    rntitolo = 0
                    cmdrsTitoli = New OleDb.OleDbCommand
                    cmdrsTitoli.Connection = DBConnessione2
                    cmdrsTitoli.CommandType = CommandType.Text
                    ' The column name is built from nticker, so nticker 2 searches Ticker2; the
                    ' ticker value itself is passed as a parameter.
                    cmdsql = "SELECT RN FROM Titoli WHERE Ticker" & Trim(Str(nticker)) & "=? "
                    cmdrsTitoli.CommandText = cmdsql
                    cmdrsTitoli.Parameters.AddWithValue("?", Trim(CStr(ClearNPC(MSMaster2(i).Ticker))))
                    rsTitoli = New OleDb.OleDbDataAdapter
                    rsTitoli.SelectCommand = cmdrsTitoli
                    dsTitoli = New DataSet
                    rsTitoli.Fill(dsTitoli)
                    If dsTitoli.Tables(0).Rows.Count > 0 Then
                        rntitolo = CLng(dsTitoli.Tables(0).Rows(0)(0))
                        ' rnprimotitolo keeps the first title RN found in the run, set only while
                        ' it is still 0.
                        If rnprimotitolo = 0 Then rnprimotitolo = rntitolo
                        chiudi = -1
                    End If
                    dsTitoli = Nothing : rsTitoli = Nothing : cmdrsTitoli = Nothing
                    If rntitolo = 0 Then
                        If creatit Then
                            ' SetParSQL fills the %s, %b and %n markers from the following
                            ' arguments in order, so the argument order must match the column
                            ' list.
                            cmdsql = "INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker" & Trim(Str(nticker)) & ", TipoMetastock, FileMetastock) VALUES (%s, %s, %s, %s, %b, %s) "
                            SetParSQL(cmdsql, Trim(CStr(ClearPercent(ClearNPC(MSMaster2(i).NomeTitolo)))), "TITOLO", ClearPercent(PartPathMS(Trim(pathdir), numlev)), Trim(CStr(ClearPercent(ClearNPC(MSMaster2(i).Ticker)))), nump, percorso)
                            With New OleDb.OleDbCommand
                                .Connection = DBConnessione2
                                .CommandType = CommandType.Text
                                .CommandText = cmdsql
                                .ExecuteNonQuery()
                            End With
                            cmdrsTitoli = New OleDb.OleDbCommand
                            cmdrsTitoli.Connection = DBConnessione2
                            cmdrsTitoli.CommandType = CommandType.Text
                            ' The new row's RN is read back as the highest RN in Titoli.
                            cmdsql = "SELECT RN FROM Titoli ORDER BY RN DESC"
                            cmdrsTitoli.CommandText = cmdsql
                            rsTitoli = New OleDb.OleDbDataAdapter
                            rsTitoli.SelectCommand = cmdrsTitoli
                            dsTitoli = New DataSet
                            rsTitoli.Fill(dsTitoli)
                            If dsTitoli.Tables(0).Rows.Count > 0 Then
                                rntitolo = CLng(dsTitoli.Tables(0).Rows(0)(0))
                                If rnprimotitolo = 0 Then rnprimotitolo = rntitolo
                            End If
                            dsTitoli = Nothing : rsTitoli = Nothing : cmdrsTitoli = Nothing
                            chiudi = -1
                            UpdateDefaultTitoli(rntitolo)
                        Else
                            ' Without creatit an unknown ticker is skipped: a chiudi of 0 keeps
                            ' its values from being loaded.
                            chiudi = 0
                        End If
                    Else
                        If rntitolo Then
                            ' An existing row has its name, type, Paniere and file fields
                            ' rewritten only when this preference is set; its values are loaded
                            ' either way.
                            If PreferenzeGenerali.MetastockImportDescrizione Then
                                cmdsql = "UPDATE Titoli SET Nome=%s, Tipo=%s, Paniere=%s, TipoMetastock=%b, FileMetastock=%s WHERE RN=%n "
                                SetParSQL(cmdsql, CheckBlankSQL(Trim(CStr(ClearPercent(ClearNPC(MSMaster2(i).NomeTitolo))))), "TITOLO", ClearPercent(PartPathMS(Trim(pathdir), numlev)), nump, percorso, rntitolo)
                                With New OleDb.OleDbCommand
                                    .Connection = DBConnessione2
                                    .CommandType = CommandType.Text
                                    .CommandText = cmdsql
                                    .ExecuteNonQuery()
                                End With
                            End If
                        End If
                        chiudi = -1
                    End If
                    ' The stop flag ends the whole function, not just this entry, and the status
                    ' text reports the interruption.
                    If stopaggstor Then
                        frmMain.ToolStripStatusLabel.Text = "Interruzione dell'Utente ..."
                        Exit Function
                    End If
                    ' Values are loaded only for a known or newly created row, and never in
                    ' definitions-only mode.
                    If chiudi And rntitolo <> 0 And onlydef = 0 Then
                        frmMain.ToolStripStatusLabel.Text = "Caricamento Base Dati Metastock, Titolo: " + ClearNPC(MSMaster2(i).NomeTitolo)
                        System.Windows.Forms.Application.DoEvents()
                        ' LeggiDatiMS returns 0 for entries that are not daily or have fewer than
                        ' five fields, which skips the value import below.
                        ivalori = LeggiDatiMS(pathdir & "\F" & Trim(Str(MSMaster2(i).NumFile)) & ".dat", MSMaster2(i).NumCampi, CStr(MSMaster2(i).Periodo), 0)
                        System.Windows.Forms.Application.DoEvents()
                        If ivalori Then
                            ' The split check compares the file's first record with the stored row
                            ' of the same date. Example: a stored close of 50.000 against 25.000
                            ' in the file differ at three decimals, so valunitario becomes 50 / 25
                            ' = 2, SplitGrafico is called with it, and the full import runs.
                            If PreferenzeGenerali.MetastockImportaDatiRecentiVerificaSplit Then
                                If IsDate(MSDati2(1).Data) Then
                                    rnvalore = 0
                                    cmdrsValori = New OleDb.OleDbCommand
                                    cmdrsValori.Connection = DBConnessione2
                                    cmdrsValori.CommandType = CommandType.Text
                                    cmdsql = "SELECT RN, Chiusura FROM Valori WHERE RNTitolo=%n AND Data=%d "
                                    SetParSQL(cmdsql, CStr(rntitolo), CStr(MSDati2(1).Data))
                                    cmdrsValori.CommandText = cmdsql
                                    rsValori = New OleDb.OleDbDataAdapter
                                    rsValori.SelectCommand = cmdrsValori
                                    dsValori = New DataSet
                                    rsValori.Fill(dsValori)
                                    If dsValori.Tables(0).Rows.Count > 0 Then
                                        If Format(dsValori.Tables(0).Rows(0)(1), "0.000") <> Format(MSDati2(1).Close, "0.000") Then
                                            stampa = -1
                                            valunitario = 1
                                            ' valunitario stays at 1 when the file's close is 0,
                                            ' which avoids dividing by zero.
                                            If MSDati2(1).Close Then valunitario = dsValori.Tables(0).Rows(0)(1) / MSDati2(1).Close
                                            SplitGrafico(rntitolo, valunitario)
                                        Else
                                            stampa = 0
                                        End If
                                    Else
                                        ' When no row is stored for that date, the full import is
                                        ' also forced.
                                        stampa = -1
                                    End If
                                    dsValori = Nothing : rsValori = Nothing : cmdrsValori = Nothing
                                Else
                                    stampa = 0
                                End If
                            Else
                                stampa = 0
                            End If
                            ' The full import runs when recent-only is off or the split check
                            ' asked for it; otherwise only the recent window computed below is
                            ' written.
                            If onlyupd = 0 Or stampa Then
                                ' Records 1 to ivalori - 1 are the complete records that
                                ' LeggiDatiMS decoded.
                                For ii = 1 To ivalori - 1
                                    If stopaggstor Then
                                        frmMain.ToolStripStatusLabel.Text = "Interruzione dell'Utente ..."
                                        Exit For
                                    End If
                                    If IsDate(MSDati2(ii).Data) Then
                                        rnvalore = 0
                                        cmdrsValori = New OleDb.OleDbCommand
                                        cmdrsValori.Connection = DBConnessione2
                                        cmdrsValori.CommandType = CommandType.Text
                                        ' Each dated record is looked up by title and date; an
                                        ' existing row is updated, and a missing one is inserted.
                                        cmdsql = "SELECT RN, Differenza FROM Valori WHERE RNTitolo=%n AND Data=%d "
                                        SetParSQL(cmdsql, CStr(rntitolo), CStr(MSDati2(ii).Data))
                                        cmdrsValori.CommandText = cmdsql
                                        rsValori = New OleDb.OleDbDataAdapter
                                        rsValori.SelectCommand = cmdrsValori
                                        dsValori = New DataSet
                                        rsValori.Fill(dsValori)
                                        If dsValori.Tables(0).Rows.Count > 0 Then
                                            rnvalore = CLng(dsValori.Tables(0).Rows(0)(0))
                                            ' The stored Differenza is kept for the update path in
                                            ' case no new value can be computed.
                                            Differenza = CSng(dsValori.Tables(0).Rows(0)(1))
                                        End If
                                        dsValori = Nothing : rsValori = Nothing : cmdrsValori = Nothing
                                        ' Differenza is the percent change of this close from the
                                        ' previous record's close: 102 after 100 gives 2, and 98
                                        ' after 100 gives -2. The first record, or a previous
                                        ' close of 0, gives 0.
                                        If rnvalore = 0 Then
                                            If ii = 1 Then
                                                Differenza = 0
                                            Else
                                                If MSDati2(ii - 1).Close = 0 Then
                                                    Differenza = 0
                                                Else
                                                    Differenza = CSng(((MSDati2(ii).Close / MSDati2(ii - 1).Close) * 100) - 100)
                                                End If
                                            End If
                                            cmdsql = "INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) VALUES (%n, %d, %n, %n, %n, %n, %n, %n) "
                                            ' The arguments follow the column list: Apertura from
                                            ' Open, then Minimo from low before Massimo from high.
                                            SetParSQL(cmdsql, CStr(rntitolo), CStr(MSDati2(ii).Data), CStr(MSDati2(ii).Open), CStr(MSDati2(ii).low), CStr(MSDati2(ii).high), CStr(MSDati2(ii).Close), CStr(MSDati2(ii).Volume), CStr(Differenza))
                                            With New OleDb.OleDbCommand
                                                .Connection = DBConnessione2
                                                .CommandType = CommandType.Text
                                                .CommandText = cmdsql
                                                .ExecuteNonQuery()
                                            End With
                                        ElseIf rnvalore Then
                                            ' Jumping to p1 keeps the Differenza read from the
                                            ' stored row instead of computing a new one.
                                            If ii = 1 Then GoTo p1
                                            If MSDati2(ii - 1).Close = 0 Then GoTo p1
                                            Differenza = CSng(((MSDati2(ii).Close / MSDati2(ii - 1).Close) * 100) - 100)

p1:                                         cmdsql = "UPDATE Valori SET Apertura=%n, Minimo=%n, Massimo=%n, Chiusura=%n, Volume=%n, Differenza=%n WHERE RN=%n "
                                            SetParSQL(cmdsql, CStr(MSDati2(ii).Open), CStr(MSDati2(ii).low), CStr(MSDati2(ii).high), CStr(MSDati2(ii).Close), CStr(MSDati2(ii).Volume), CStr(Differenza), CStr(rnvalore))
                                            With New OleDb.OleDbCommand
                                                .Connection = DBConnessione2
                                                .CommandType = CommandType.Text
                                                .CommandText = cmdsql
                                                .ExecuteNonQuery()
                                            End With
                                        End If
                                    End If
                                Next
                            Else
                                ' Example: 500 complete records (ivalori 501) and a preference of
                                ' 20 days give vold 480, so records 480 to 500 are written, 21
                                ' records in all; when the preference is not below ivalori - 1,
                                ' every record from 1 is done.
                                If CShort(PreferenzeGenerali.MetastockImportaDatiRecentiGiornate) < ivalori - 1 Then
                                    vold = ivalori - 1 - CShort(PreferenzeGenerali.MetastockImportaDatiRecentiGiornate)
                                Else
                                    vold = 1
                                End If
                                ' Records before vold stay in MSDati2, so the change for record
                                ' vold still uses the file's record vold - 1.
                                For ii = vold To ivalori - 1
                                    If IsDate(MSDati2(ii).Data) Then
                                        rnvalore = 0
                                        cmdrsValori = New OleDb.OleDbCommand
                                        cmdrsValori.Connection = DBConnessione2
                                        cmdrsValori.CommandType = CommandType.Text
                                        cmdsql = "SELECT RN, Differenza FROM Valori WHERE RNTitolo=%n AND Data=%d "
                                        SetParSQL(cmdsql, CStr(rntitolo), CStr(MSDati2(ii).Data))
                                        cmdrsValori.CommandText = cmdsql
                                        rsValori = New OleDb.OleDbDataAdapter
                                        rsValori.SelectCommand = cmdrsValori
                                        dsValori = New DataSet
                                        rsValori.Fill(dsValori)
                                        If dsValori.Tables(0).Rows.Count > 0 Then
                                            rnvalore = CLng(dsValori.Tables(0).Rows(0)(0))
                                            Differenza = CSng(dsValori.Tables(0).Rows(0)(1))
                                        End If
                                        dsValori = Nothing : rsValori = Nothing : cmdrsValori = Nothing
                                        If rnvalore = 0 Then
                                            If ii = 1 Then
                                                Differenza = 0
                                            Else
                                                If MSDati2(ii - 1).Close = 0 Then
                                                    Differenza = 0
                                                Else
                                                    Differenza = CSng(((MSDati2(ii).Close / MSDati2(ii - 1).Close) * 100) - 100)
                                                End If
                                            End If
                                            cmdsql = "INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) VALUES (%n, %d, %n, %n, %n, %n, %n, %n) "
                                            SetParSQL(cmdsql, CStr(rntitolo), CStr(MSDati2(ii).Data), CStr(MSDati2(ii).Open), CStr(MSDati2(ii).low), CStr(MSDati2(ii).high), CStr(MSDati2(ii).Close), CStr(MSDati2(ii).Volume), CStr(Differenza))
                                            With New OleDb.OleDbCommand
                                                .Connection = DBConnessione2
                                                .CommandType = CommandType.Text
                                                .CommandText = cmdsql
                                                .ExecuteNonQuery()
                                            End With
                                        ElseIf rnvalore Then
                                            ' As in the full loop, p2 keeps the stored Differenza
                                            ' for the first record or after a close of 0.
                                            If ii = 1 Then GoTo p2
                                            If MSDati2(ii - 1).Close = 0 Then GoTo p2
                                            Differenza = CSng(((MSDati2(ii).Close / MSDati2(ii - 1).Close) * 100) - 100)

p2:                                         cmdsql = "UPDATE Valori SET Apertura=%n, Minimo=%n, Massimo=%n, Chiusura=%n, Volume=%n, Differenza=%n WHERE RN=%n "
                                            SetParSQL(cmdsql, CStr(MSDati2(ii).Open), CStr(MSDati2(ii).low), CStr(MSDati2(ii).high), CStr(MSDati2(ii).Close), CStr(MSDati2(ii).Volume), CStr(Differenza), CStr(rnvalore))
                                            With New OleDb.OleDbCommand
                                                .Connection = DBConnessione2
                                                .CommandType = CommandType.Text
                                                .CommandText = cmdsql
                                                .ExecuteNonQuery()
                                            End With
                                        End If
                                    End If
                                Next
                            End If
                        End If
                    End If
                End If
            Next
        Else
            ' A master without entries, or a cancelled selection, returns 0.
            ImportaDirMS = 0
        End If

    End Function

    ''' <summary>
    ''' The path of the file as the folder holds it, its name found whatever its letter case
    ''' (MetaStock writes MASTER and F1.DAT); pathname itself when the folder holds no such name.
    ''' </summary>
    Public Function TrovaFileMS(ByVal pathname As String) As String
        ' Backslashes become the platform separator, so the directory and file name split
        ' correctly where the separator differs.
        Dim p As String = pathname.Replace("\"c, IO.Path.DirectorySeparatorChar)
        If IO.Directory.Exists(IO.Path.GetDirectoryName(p)) Then
            ' The first file whose name equals the wanted one, ignoring case, is returned with the
            ' folder's own spelling.
            For Each f As String In IO.Directory.GetFiles(IO.Path.GetDirectoryName(p))
                If String.Compare(IO.Path.GetFileName(f), IO.Path.GetFileName(p), True) = 0 Then Return f
            Next
        End If
        ' Falls back to the path as given, so Dir on it then reports the file as missing.
        Return pathname
    End Function

    ''' <summary>
    ''' Returns the last nlev components of sdato joined by spaces. Example: C:\Dati\Borsa gives
    ''' Borsa with nlev 1 and Dati Borsa with nlev 2; when the path has fewer separators than nlev,
    ''' the whole path comes back with its separators turned into spaces.
    ''' </summary>
    Public Function PartPathMS(ByRef sdato As String, ByRef nlev As Short) As String
        On Error Resume Next

        Dim sval As Char, i As Integer, snum As Integer
        snum = 0 : PartPathMS = ""
        ' Walks from the last character back and prepends each one, so the result stays in the
        ' path's order.
        For i = Len(sdato) To 1 Step -1
            sval = CChar(Mid(sdato, i, 1))
            If CStr(sval) = "\" Or CStr(sval) = "/" Then
                snum = snum + 1
                If snum = nlev Then
                    Exit For
                Else
                    PartPathMS = " " & PartPathMS
                End If
            Else
                PartPathMS = CStr(sval) & PartPathMS
            End If
        Next

    End Function

    ''' <summary>
    ''' Reads a two-character string as one 16-bit number by filling a Short through CopyMemoryCVI,
    ''' so the Integer result stays in Short range; a string of any other length returns
    ''' Integer.MinValue.
    ''' </summary>
    Public Function CVI(ByRef Argument As String) As Integer
        Dim valore As Short = 0
        If Len(Argument) <> 2 Then
            Return Integer.MinValue
        End If
        CopyMemoryCVI(valore, Argument, 2)
        Return valore
    End Function

    ''' <summary>
    ''' Looks through every entry of the master in pathdir for a daily record whose date, formatted
    ''' dd/MM/yy, equals sdata and whose close, as Str text, equals sprezzo. The entry of the first
    ''' match is imported into Titoli and Valori, keyed on Ticker1, with one path level as Paniere.
    ''' The function returns the master entry count, or 0 when the master has no entries or
    ''' oktrovatoms is already True.
    ''' </summary>
    Public Function ScanDirMS(ByVal pathdir As String, ByVal numlev As Integer, ByVal nticker As Integer, ByVal sdata As String, ByVal sprezzo As String) As Short
        On Error Resume Next

        Dim dbTitoli As OleDb.OleDbConnection, rsTitoli As OleDb.OleDbDataAdapter, cmdrsTitoli As OleDb.OleDbCommand, dsTitoli As DataSet, _
            dbValori As OleDb.OleDbConnection, rsValori As OleDb.OleDbDataAdapter, cmdrsValori As OleDb.OleDbCommand, dsValori As DataSet, Differenza As Single
        Dim i As Integer, _
            ii As Integer, _
            numvoci As Integer, _
            ivalori As Integer, _
            percorso As String, _
            nump As Integer, chiudi As Integer, tipoimp As Integer, stamp As Integer
        Dim rntitolo As Long, vold As Integer, rnvalore As Long


        numvoci = ListaTitoliMS(pathdir, 0)
        ScanDirMS = CShort(numvoci)
        ' oktrovatoms is module-wide, so while a match from an earlier call leaves it True, this
        ' call returns at once.
        If numvoci = 0 Or oktrovatoms <> False Then
            ScanDirMS = 0
            Exit Function
        End If
        For i = 1 To numvoci
            If stopaggstor Then
                frmMain.ToolStripStatusLabel.Text = "Interruzione dell'Utente ..."
                Exit For
            End If
            frmMain.ToolStripStatusLabel.Text = "Scansione Base Dati Metastock, Titolo: " + ClearNPC(MSMaster2(i).NomeTitolo)
            System.Windows.Forms.Application.DoEvents()
            ivalori = LeggiDatiMS(pathdir & "\F" & Trim(Str(MSMaster2(i).NumFile)) & ".dat", MSMaster2(i).NumCampi, CStr(MSMaster2(i).Periodo), 0)
            System.Windows.Forms.Application.DoEvents()
            If ivalori = 0 Then GoTo pr
            ' The scan runs from the newest record back, so the latest record with the wanted date
            ' and close is the one matched.
            For ii = ivalori - 1 To 1 Step -1
                If stopaggstor Then
                    frmMain.ToolStripStatusLabel.Text = "Interruzione dell'Utente ..."
                    Exit For
                End If
                If IsDate(MSDati2(ii).Data) Then
                    ' Str writes a period as the decimal mark and drops trailing zeros, so a close
                    ' of 12.5 matches "12.5" but not "12,50". The / in the date pattern is
                    ' replaced by the culture's date separator.
                    If Format(MSDati2(ii).Data, "dd/MM/yy") = sdata And Trim(Str(MSDati2(ii).Close)) = Trim(sprezzo) Then
                        oktrovatoms = True : Exit For
                    End If
                End If
            Next
' On a match, i is left at the matching entry, which the import below reads.
pr:         If oktrovatoms Then Exit For
        Next

        If oktrovatoms Then
            Dim percorso1 As String
            ' percorso1 and nump match what ImportaDirMS stores without onlydef: a single space
            ' and 0.
            percorso1 = " " : nump = 0 : rntitolo = 0
            cmdrsTitoli = New OleDb.OleDbCommand
            cmdrsTitoli.Connection = DBConnessione2
            cmdrsTitoli.CommandType = CommandType.Text
            ' Here the ticker column is fixed to Ticker1, and a missing row is created without any
            ' creatit choice.
            cmdsql = "SELECT RN FROM Titoli WHERE Ticker1=? "
            cmdrsTitoli.CommandText = cmdsql
            cmdrsTitoli.Parameters.AddWithValue("?", Trim(CStr(ClearNPC(MSMaster2(i).Ticker))))
            rsTitoli = New OleDb.OleDbDataAdapter
            rsTitoli.SelectCommand = cmdrsTitoli
            dsTitoli = New DataSet
            rsTitoli.Fill(dsTitoli)
            If dsTitoli.Tables(0).Rows.Count > 0 Then
                rntitolo = CLng(dsTitoli.Tables(0).Rows(0)(0))
                If rnprimotitolo = 0 Then rnprimotitolo = rntitolo
            End If
            dsTitoli = Nothing : rsTitoli = Nothing : cmdrsTitoli = Nothing
            If rntitolo = 0 Then
                cmdsql = "INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker1, TipoMetastock, FileMetastock) VALUES (%s, %s, %s, %s, %b, %s) "
                ' Paniere is the last path component, from PartPathMS at level 1.
                SetParSQL(cmdsql, Trim(CStr(ClearPercent(ClearNPC(MSMaster2(i).NomeTitolo)))), "TITOLO", ClearPercent(PartPathMS(Trim(pathdir), 1)), Trim(CStr(ClearPercent(ClearNPC(MSMaster2(i).Ticker)))), nump, percorso1)
                With New OleDb.OleDbCommand
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                    .ExecuteNonQuery()
                End With
                cmdrsTitoli = New OleDb.OleDbCommand
                cmdrsTitoli.Connection = DBConnessione2
                cmdrsTitoli.CommandType = CommandType.Text
                cmdsql = "SELECT RN FROM Titoli ORDER BY RN DESC"
                cmdrsTitoli.CommandText = cmdsql
                rsTitoli = New OleDb.OleDbDataAdapter
                rsTitoli.SelectCommand = cmdrsTitoli
                dsTitoli = New DataSet
                rsTitoli.Fill(dsTitoli)
                If dsTitoli.Tables(0).Rows.Count > 0 Then
                    rntitolo = CLng(dsTitoli.Tables(0).Rows(0)(0))
                    If rnprimotitolo = 0 Then rnprimotitolo = rntitolo
                End If
                dsTitoli = Nothing : rsTitoli = Nothing : cmdrsTitoli = Nothing
                UpdateDefaultTitoli(rntitolo)
                fscegli = 0
            End If
            If rntitolo Then
                ' The description is rewritten only when this preference is set, even for a row
                ' created just above.
                If PreferenzeGenerali.MetastockImportDescrizione Then
                    cmdsql = "UPDATE Titoli SET Nome=%s, Tipo=%s, Paniere=%s, TipoMetastock=%b, FileMetastock=%s WHERE RN=%n "
                    SetParSQL(cmdsql, CheckBlankSQL(Trim(CStr(ClearPercent(ClearNPC(MSMaster2(i).NomeTitolo))))), "TITOLO", ClearPercent(PartPathMS(Trim(pathdir), 1)), nump, percorso1, rntitolo)
                    With New OleDb.OleDbCommand
                        .Connection = DBConnessione2
                        .CommandType = CommandType.Text
                        .CommandText = cmdsql
                        .ExecuteNonQuery()
                    End With
                    fscegli = 0
                End If
            End If
            ' Values load unless the preference limits the import to definitions.
            If rntitolo And PreferenzeGenerali.MetastockImportaDefinizioni = 0 Then
                frmMain.ToolStripStatusLabel.Text = "Caricamento Base Dati Metastock, Titolo: " + ClearNPC(MSMaster2(i).NomeTitolo)
                System.Windows.Forms.Application.DoEvents()
                ivalori = LeggiDatiMS(pathdir & "\F" & Trim(Str(MSMaster2(i).NumFile)) & ".dat", MSMaster2(i).NumCampi, CStr(MSMaster2(i).Periodo), 0)
                System.Windows.Forms.Application.DoEvents()
                If ivalori = 0 Then GoTo p0
                ' The same split test as in ImportaDirMS, except that a mismatch here only forces
                ' the full import; no split ratio is applied.
                If PreferenzeGenerali.MetastockImportaDatiRecentiVerificaSplit Then
                    If IsDate(MSDati2(1).Data) Then
                        rnvalore = 0
                        cmdrsValori = New OleDb.OleDbCommand
                        cmdrsValori.Connection = DBConnessione2
                        cmdrsValori.CommandType = CommandType.Text
                        cmdsql = "SELECT RN, Chiusura FROM Valori WHERE RNTitolo=%n AND Data=%d "
                        SetParSQL(cmdsql, CStr(rntitolo), CStr(MSDati2(1).Data))
                        cmdrsValori.CommandText = cmdsql
                        rsValori = New OleDb.OleDbDataAdapter
                        rsValori.SelectCommand = cmdrsValori
                        dsValori = New DataSet
                        rsValori.Fill(dsValori)
                        If dsValori.Tables(0).Rows.Count > 0 Then
                            If Format(dsValori.Tables(0).Rows(0)(1), "0.000") <> Format(MSDati2(1).Close, "0.000") Then
                                stamp = -1
                            Else
                                stamp = 0
                            End If
                        Else
                            stamp = -1
                        End If
                        dsValori = Nothing : rsValori = Nothing : cmdrsValori = Nothing
                    Else
                        stamp = 0
                    End If
                Else
                    stamp = 0
                End If
                ' A MetastockImportaDatiRecenti of 0, or a failed split check, imports every
                ' record; otherwise only the recent window below is written.
                If PreferenzeGenerali.MetastockImportaDatiRecenti = 0 Or stamp Then
                    For ii = 1 To ivalori - 1
                        If stopaggstor Then
                            frmMain.ToolStripStatusLabel.Text = "Interruzione dell'Utente ..."
                            Exit For
                        End If
                        If IsDate(MSDati2(ii).Data) Then
                            rnvalore = 0
                            cmdrsValori = New OleDb.OleDbCommand
                            cmdrsValori.Connection = DBConnessione2
                            cmdrsValori.CommandType = CommandType.Text
                            cmdsql = "SELECT RN, Differenza FROM Valori WHERE RNTitolo=%n AND Data=%d "
                            SetParSQL(cmdsql, CStr(rntitolo), CStr(MSDati2(ii).Data))
                            cmdrsValori.CommandText = cmdsql
                            rsValori = New OleDb.OleDbDataAdapter
                            rsValori.SelectCommand = cmdrsValori
                            dsValori = New DataSet
                            rsValori.Fill(dsValori)
                            If dsValori.Tables(0).Rows.Count > 0 Then
                                rnvalore = CLng(dsValori.Tables(0).Rows(0)(0))
                                Differenza = CSng(dsValori.Tables(0).Rows(0)(1))
                            End If
                            dsValori = Nothing : rsValori = Nothing : cmdrsValori = Nothing
                            If rnvalore = 0 Then
                                If ii = 1 Then
                                    Differenza = 0
                                Else
                                    If MSDati2(ii - 1).Close = 0 Then
                                        Differenza = 0
                                    Else
                                        Differenza = CSng(((MSDati2(ii).Close / MSDati2(ii - 1).Close) * 100) - 100)
                                    End If
                                End If
                                cmdsql = "INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) VALUES (%n, %d, %n, %n, %n, %n, %n, %n) "
                                SetParSQL(cmdsql, CStr(rntitolo), CStr(MSDati2(ii).Data), CStr(MSDati2(ii).Open), CStr(MSDati2(ii).low), CStr(MSDati2(ii).high), CStr(MSDati2(ii).Close), CStr(MSDati2(ii).Volume), CStr(Differenza))
                                With New OleDb.OleDbCommand
                                    .Connection = DBConnessione2
                                    .CommandType = CommandType.Text
                                    .CommandText = cmdsql
                                    .ExecuteNonQuery()
                                End With
                            ElseIf rnvalore Then
                                ' As in ImportaDirMS, jumping to p11 keeps the stored Differenza
                                ' for the first record or after a close of 0.
                                If ii = 1 Then GoTo p11
                                If MSDati2(ii - 1).Close = 0 Then GoTo p11
                                Differenza = CSng(((MSDati2(ii).Close / MSDati2(ii - 1).Close) * 100) - 100)
p11:                            cmdsql = "UPDATE Valori SET Apertura=%n, Minimo=%n, Massimo=%n, Chiusura=%n, Volume=%n, Differenza=%n WHERE RN=%n "
                                SetParSQL(cmdsql, CStr(MSDati2(ii).Open), CStr(MSDati2(ii).low), CStr(MSDati2(ii).high), CStr(MSDati2(ii).Close), CStr(MSDati2(ii).Volume), CStr(Differenza), CStr(rnvalore))
                                With New OleDb.OleDbCommand
                                    .Connection = DBConnessione2
                                    .CommandType = CommandType.Text
                                    .CommandText = cmdsql
                                    .ExecuteNonQuery()
                                End With
                            End If
                        End If
                    Next
                Else
                    ' The same window as in ImportaDirMS: the last
                    ' MetastockImportaDatiRecentiGiornate + 1 records, or all records from 1 when
                    ' the file holds no more than that many.
                    If CShort(PreferenzeGenerali.MetastockImportaDatiRecentiGiornate) < ivalori - 1 Then
                        vold = ivalori - 1 - CShort(PreferenzeGenerali.MetastockImportaDatiRecentiGiornate)
                    Else
                        vold = 1
                    End If
                    For ii = vold To ivalori - 1
                        If IsDate(MSDati2(ii).Data) Then
                            rnvalore = 0
                            cmdrsValori = New OleDb.OleDbCommand
                            cmdrsValori.Connection = DBConnessione2
                            cmdrsValori.CommandType = CommandType.Text
                            cmdsql = "SELECT RN, Differenza FROM Valori WHERE RNTitolo=%n AND Data=%d "
                            SetParSQL(cmdsql, CStr(rntitolo), CStr(MSDati2(ii).Data))
                            cmdrsValori.CommandText = cmdsql
                            rsValori = New OleDb.OleDbDataAdapter
                            rsValori.SelectCommand = cmdrsValori
                            dsValori = New DataSet
                            rsValori.Fill(dsValori)
                            If dsValori.Tables(0).Rows.Count > 0 Then
                                rnvalore = CLng(dsValori.Tables(0).Rows(0)(0))
                                Differenza = CSng(dsValori.Tables(0).Rows(0)(1))
                            End If
                            dsValori = Nothing : rsValori = Nothing : cmdrsValori = Nothing
                            If rnvalore = 0 Then
                                If ii = 1 Then
                                    Differenza = 0
                                Else
                                    If MSDati2(ii - 1).Close = 0 Then
                                        Differenza = 0
                                    Else
                                        Differenza = CSng(((MSDati2(ii).Close / MSDati2(ii - 1).Close) * 100) - 100)
                                    End If
                                End If
                                cmdsql = "INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) VALUES (%n, %d, %n, %n, %n, %n, %n, %n) "
                                SetParSQL(cmdsql, CStr(rntitolo), CStr(MSDati2(ii).Data), CStr(MSDati2(ii).Open), CStr(MSDati2(ii).low), CStr(MSDati2(ii).high), CStr(MSDati2(ii).Close), CStr(MSDati2(ii).Volume), CStr(Differenza))
                                With New OleDb.OleDbCommand
                                    .Connection = DBConnessione2
                                    .CommandType = CommandType.Text
                                    .CommandText = cmdsql
                                    .ExecuteNonQuery()
                                End With
                            ElseIf rnvalore Then
                                If ii = 1 Then GoTo p12
                                If MSDati2(ii - 1).Close = 0 Then GoTo p12

                                Differenza = CSng(((MSDati2(ii).Close / MSDati2(ii - 1).Close) * 100) - 100)

p12:                            cmdsql = "UPDATE Valori SET Apertura=%n, Minimo=%n, Massimo=%n, Chiusura=%n, Volume=%n, Differenza=%n WHERE RN=%n "
                                SetParSQL(cmdsql, CStr(MSDati2(ii).Open), CStr(MSDati2(ii).low), CStr(MSDati2(ii).high), CStr(MSDati2(ii).Close), CStr(MSDati2(ii).Volume), CStr(Differenza), CStr(rnvalore))
                                With New OleDb.OleDbCommand
                                    .Connection = DBConnessione2
                                    .CommandType = CommandType.Text
                                    .CommandText = cmdsql
                                    .ExecuteNonQuery()
                                End With
                            End If
                        End If
                    Next
                End If
            End If
' Also reached by GoTo when LeggiDatiMS returned 0, so the stop flag is still cleared and the RN
' is still published even without values.
p0:
            If PreferenzeGenerali.MetastockImportaDefinizioni = 0 Then frmMain.ToolStripStatusLabel.Text = "Fine Caricamento della Base Dati Metastock ..."
            ' Clearing stopaggstor lets the next run start, and MMain.rntitolo receives the RN of
            ' the matched or created title.
            frmMain.Interrompi.Visible = False : stopaggstor = False : MMain.rntitolo = rntitolo
        End If
    End Function

End Module
