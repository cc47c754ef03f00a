' IntactTools: the maker's own small library, written from what its callers use. It keeps named
' values ("cookies") in a file in the user's folder, each value stored encrypted, so that what the
' program writes is read by LorviRex's OBREVEXEnvironment, and kept from one run to the next.
Public Class IntactTools
    Private Const CoockieKey As String = "IntactTools-Coockie"

    Private Shared Function CoockieFile() As String
        Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "IntactTools", "Coockies.txt")
    End Function

    Public Sub AddCoockieEncripted(ByVal strKey As String, ByVal strValue As String)
        Dim Prefix As String = Trim(strKey) & ":"
        Dim Lines As New List(Of String)
        If File.Exists(CoockieFile()) Then
            For Each Line As String In File.ReadAllLines(CoockieFile())
                If Not Line.StartsWith(Prefix) Then Lines.Add(Line)
            Next
        End If
        Lines.Add(Prefix & Encript(strValue))
        Directory.CreateDirectory(Path.GetDirectoryName(CoockieFile()))
        File.WriteAllLines(CoockieFile(), Lines.ToArray())
    End Sub

    ' Returns "" when the cookie was never written.
    Public Function GetCoockieEncripted(ByVal strKey As String) As String
        Dim Prefix As String = Trim(strKey) & ":"
        If File.Exists(CoockieFile()) Then
            For Each Line As String In File.ReadAllLines(CoockieFile())
                If Line.StartsWith(Prefix) Then Return Decript(Line.Substring(Prefix.Length))
            Next
        End If
        Return ""
    End Function

    ' Each byte of the value is mixed with the key and its position, and written as two hex digits.
    Private Shared Function Encript(ByVal strValue As String) As String
        Dim Bytes() As Byte = Encoding.UTF8.GetBytes(If(strValue, ""))
        Dim Result As New StringBuilder
        For i As Integer = 0 To Bytes.Length - 1
            Result.Append(((Bytes(i) Xor AscW(CoockieKey(i Mod CoockieKey.Length)) Xor (i * 31)) And 255).ToString("X2"))
        Next
        Return Result.ToString()
    End Function

    Private Shared Function Decript(ByVal strText As String) As String
        Dim Bytes(strText.Length \ 2 - 1) As Byte
        For i As Integer = 0 To Bytes.Length - 1
            Bytes(i) = CByte((Convert.ToInt32(strText.Substring(i * 2, 2), 16) Xor AscW(CoockieKey(i Mod CoockieKey.Length)) Xor (i * 31)) And 255)
        Next
        Return Encoding.UTF8.GetString(Bytes)
    End Function
End Class
