' Stand-in for System.Data.OleDb.OleDbParameter, OleDbParameterCollection and OleDbType (Jet 4.0
' OLE DB provider). Values are written as Jet stores them, in the SQLite forms the schema uses:
' Yes/No as -1/0, dates as text "yyyy-MM-dd HH:mm:ss", numbers as numbers, text as text.
Imports System.Globalization

Namespace Global.System.Data.OleDb

    ' The OleDbType members the program uses, with the values of System.Data's enum.
    Public Enum OleDbType
        [Integer] = 3
        [Single] = 4
        [Date] = 7
        [Boolean] = 11
        [Char] = 129
        VarChar = 200
    End Enum

    Public Class OleDbParameter

        Public Property ParameterName As String
        Public Property Value As Object
        Public Property Size As Integer
        Public Property SourceColumn As String = ""
        Public Property SourceVersion As DataRowVersion = DataRowVersion.Current
        ' Nothing for AddWithValue: the type then follows the value.
        Private ReadOnly tipo As OleDbType?

        Friend Sub New(ByVal nome As String, ByVal tipo As OleDbType?, ByVal valore As Object)
            ParameterName = nome
            Me.tipo = tipo
            Value = valore
        End Sub

        ' The value as bound to SQLite.
        Friend Function ValoreSqlite(ByVal v As Object) As Object
            If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
            Dim t As OleDbType
            If tipo.HasValue Then
                t = tipo.Value
            ElseIf TypeOf v Is Boolean Then
                t = OleDbType.Boolean
            ElseIf TypeOf v Is Date Then
                t = OleDbType.Date
            ElseIf TypeOf v Is Single Then
                t = OleDbType.Single
            ElseIf TypeOf v Is [Enum] Then
                t = OleDbType.Integer
            Else
                Return v
            End If
            Select Case t
                Case OleDbType.Boolean
                    Return If(CBool(v), -1L, 0L)
                Case OleDbType.Date
                    Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
                Case OleDbType.Single
                    ' Rounded to Single as Jet stores it, through the shortest text of the Single,
                    ' so that 12.4F (or 12.4F widened to Double by a DataTable) is stored as 12.4.
                    Return Double.Parse(CSng(v).ToString("R", CultureInfo.InvariantCulture), CultureInfo.InvariantCulture)
                Case OleDbType.Integer
                    Return Convert.ToInt64(v)
                Case Else
                    Return CStr(v)
            End Select
        End Function

    End Class

    Public Class OleDbParameterCollection

        ' In order of addition: the order of binding.
        Friend ReadOnly Elenco As New List(Of OleDbParameter)

        Public Function Add(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer, ByVal sourceColumn As String) As OleDbParameter
            Dim p As New OleDbParameter(name, dataType, Nothing)
            p.Size = size
            p.SourceColumn = sourceColumn
            Elenco.Add(p)
            Return p
        End Function

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Dim p As New OleDbParameter(parameterName, Nothing, value)
            Elenco.Add(p)
            Return p
        End Function

    End Class

End Namespace
