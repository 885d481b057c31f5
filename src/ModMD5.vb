''' <summary>
''' Impronta MD5 di un testo, in esadecimale minuscolo (Globale.GetSeriale).
''' </summary>
Module ModMD5
    ''' <summary>
    ''' Shared by every MD5 call and left Nothing until InitMD5 runs, so InitMD5 must be called
    ''' before MD5.
    ''' </summary>
    Private Hasher As System.Security.Cryptography.MD5

    Public Sub InitMD5()
        If Hasher Is Nothing Then Hasher = System.Security.Cryptography.MD5.Create()
    End Sub

    Public Function MD5(ByVal Testo As String) As String
        Dim Risultato As New System.Text.StringBuilder()
        ' The UTF-8 bytes hash to 16 bytes, each written as two lowercase hex digits, so the
        ' result always has 32 characters.
        For Each b As Byte In Hasher.ComputeHash(System.Text.Encoding.UTF8.GetBytes(Testo))
            Risultato.Append(b.ToString("x2"))
        Next
        Return Risultato.ToString()
    End Function
End Module
