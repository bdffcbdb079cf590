' Turns a click on the chart into a day and a value, looks up the graphic elements saved for the
' current title and view type, and deletes the first one whose first point falls on that day and
' lies near that value.
Imports System.Data.OleDb

Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form

    Private Sub EraseEntityDB(ByVal p1x As Single, ByVal p1y As Single)
        On Error Resume Next
        Dim cmdDel As OleDbCommand
        Dim DataS As OleDbDataAdapter
        Dim MyData As DataSet
        Dim i As Integer, j As Integer
        Dim rnel As Long
        Dim giorno As Object
        rnel = 0
        ' Maps the x coordinate to an index into VettDatiGiorno; a click exactly at ogx gives
        ' numval - numval2 - stepdt, which the next test rejects, so giorno stays 0.
        j = CInt((p1x - ogx) * scalax) + (numval - numval2 - stepdt)
        giorno = 0
        If j > numval - numval2 - stepdt And j <= numval - stepdt Then
            giorno = VettDatiGiorno(j).Data
        End If
        If p1y >= ogy And p1y <= ogy + hgra Then
            ' Converts y to an axis value; a click outside the plot height gives 0.
            p1y = ((p1y - ogy) * scalayg) + minass
        Else
            p1y = 0
        End If
        cmdDel = New OleDbCommand
        cmdDel.Connection = DBConnessione2
        cmdDel.CommandType = CommandType.Text
        cmdsql = "SELECT ElementiGrafici.RNTitolo, ElementiGrafici.Tipo, ElementiGrafici.DataP1, ElementiGrafici.ValoreP1, ElementiGrafici.DataP2, ElementiGrafici.ValoreP2, ElementiGrafici.DataP3, ElementiGrafici.ValoreP3, ElementiGrafici.Testo, ElementiGrafici.Colore, ElementiGrafici.Spessore, ElementiGrafici.TipoVisualizzazione, ElementiGrafici.RN FROM ElementiGrafici "
        ' Sorting by RN DESC means that, among elements on the same day, the one with the highest
        ' RN is matched first.
        cmdsql = cmdsql & "WHERE ElementiGrafici.RNTitolo=" & Trim(Str(myrntitolo)) & " AND ElementiGrafici.TipoVisualizzazione=" & Trim(Str(tipovisg)) & " ORDER BY ElementiGrafici.DataP1, ElementiGrafici.RN DESC "
        cmdDel.CommandText = cmdsql
        DataS = New OleDbDataAdapter
        DataS.SelectCommand = cmdDel
        MyData = New DataSet
        DataS.Fill(MyData)
        If MyData.Tables(0).Rows.Count > 0 Then
            For i = 0 To MyData.Tables(0).Rows.Count - 1
                If giorno = MyData.Tables(0).Rows(i).Item(2) Then
                    ' The tolerance is one hundredth of the axis range: for an axis from 100 to
                    ' 200 it is 1.
                    If Math.Abs(p1y - MyData.Tables(0).Rows(i).Item(3)) < ((maxass - minass) / 100) Then
                        rnel = MyData.Tables(0).Rows(i).Item(12)
                        Exit For
                    End If
                End If
            Next i
        End If
        MyData = Nothing
        DataS = Nothing
        cmdDel = Nothing
        cmdDel = New OleDbCommand
        With cmdDel
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            ' With no match rnel is still 0, so the delete targets RN=0.
            .CommandText = "DELETE FROM ElementiGrafici WHERE RN=" & Trim(Str(rnel))
            .ExecuteNonQuery()
        End With
        cmdDel = Nothing
    End Sub

End Class
