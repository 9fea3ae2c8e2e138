' Stand-in for the program's hidden string table, which is not part of this source: it decodes
' nothing and gives each number back as its own text, so every string stays distinct.
Friend Module StringDecryptor
    Friend Function Lookup(ByVal number As Integer) As String
        Return number.ToString()
    End Function
End Module
