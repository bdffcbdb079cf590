' Stand-in for two Windows DLL functions declared in MMS2Mom.vb (the MetaStock import):
'  - CVSMBF of QPRO32.DLL: Microsoft Binary Format (MBF) single to IEEE single;
'  - RtlMoveMemory of Kernel32, declared as CopyMemoryCVI: copies raw bytes into a Short.
' Both DLLs received the String marshalled as ANSI bytes. MMS2Mom builds those strings with
' Chr of each file byte, so the bytes are taken back with Asc of each character (the same code
' page), which gives back the byte that Chr was given.
Module MetaStockDll

    ' Byte iByte of the ANSI form of the string, as the DLL saw it; past the end, 0 (the
    ' terminating null of the marshalled string).
    Private Function ByteAnsi(ByVal stringa As String, ByVal iByte As Integer) As Integer
        If stringa Is Nothing OrElse iByte >= stringa.Length Then Return 0
        Return Asc(stringa.Chars(iByte)) And &HFF
    End Function

    ''' <summary>
    ''' Converts four bytes of an MBF single (mantissa low, middle, high with the sign in bit 7,
    ''' then the exponent biased by 129) to a Single. An exponent of 0 means 0.
    ''' </summary>
    Public Function CVSMBF(ByVal bstrSingleMBF As String) As Single
        Dim esponente As Integer = ByteAnsi(bstrSingleMBF, 3)
        If esponente = 0 Then Return 0.0!

        Dim b2 As Integer = ByteAnsi(bstrSingleMBF, 2)
        Dim mantissa As Integer = ByteAnsi(bstrSingleMBF, 0) Or (ByteAnsi(bstrSingleMBF, 1) << 8) Or ((b2 And &H7F) << 16)
        ' Value = 1.mantissa * 2^(exponent - 129); the Double holds it exactly.
        Dim valore As Double = (1.0 + mantissa / 8388608.0) * Math.Pow(2.0, esponente - 129)
        If (b2 And &H80) <> 0 Then valore = -valore
        Return CSng(valore)
    End Function

    ''' <summary>
    ''' Copies iBytes bytes of the ANSI string into the Short, first byte into the low byte
    ''' (little-endian, as RtlMoveMemory on x86); at most the two bytes of the Short.
    ''' </summary>
    Public Sub CopyMemoryCVI(ByRef hDest As Short, ByVal hSource As String, ByVal iBytes As Integer)
        Dim valore As Integer = hDest And &HFFFF
        Dim i As Integer
        For i = 0 To Math.Min(iBytes, 2) - 1
            valore = (valore And Not (&HFF << (8 * i))) Or (ByteAnsi(hSource, i) << (8 * i))
        Next
        If valore > 32767 Then valore = valore - 65536
        hDest = CShort(valore)
    End Sub

End Module
