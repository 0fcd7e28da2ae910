Public Class clsini

    ' Returns the value of "sleutel=" under [sectie], or "" when the file, the section or the key is missing.
    Public Shared Function ReadIni(ByVal bestand As String, ByVal sectie As String, ByVal sleutel As String) As String
        If Not IO.File.Exists(bestand) Then Return ""

        Dim regels As String() = IO.File.ReadAllLines(bestand)
        Dim begin As Integer = Array.IndexOf(regels, "[" & sectie & "]")
        If begin = -1 Then Return ""

        For i As Integer = begin + 1 To regels.Length - 1
            If regels(i).StartsWith("[") Then Exit For
            If regels(i).StartsWith(sleutel & "=") Then Return regels(i).Substring(sleutel.Length + 1)
        Next
        Return ""
    End Function

    ' Sets "sleutel=waarde" under [sectie], creating the file, the section or the key as needed; all other lines stay.
    Public Shared Sub WriteIni(ByVal bestand As String, ByVal sectie As String, ByVal sleutel As String, ByVal waarde As String)
        Dim regels As New List(Of String)
        If IO.File.Exists(bestand) Then regels.AddRange(IO.File.ReadAllLines(bestand))

        Dim i As Integer = regels.IndexOf("[" & sectie & "]")
        If i = -1 Then
            regels.Add("[" & sectie & "]")
            regels.Add(sleutel & "=" & waarde)
        Else
            i += 1
            While i < regels.Count AndAlso Not regels(i).StartsWith("[") AndAlso Not regels(i).StartsWith(sleutel & "=")
                i += 1
            End While

            If i < regels.Count AndAlso regels(i).StartsWith(sleutel & "=") Then
                regels(i) = sleutel & "=" & waarde
            Else
                regels.Insert(i, sleutel & "=" & waarde)
            End If
        End If

        IO.File.WriteAllLines(bestand, regels)
    End Sub

End Class
