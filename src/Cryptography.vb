Public Class Cryptography

#Region " Properties "

    Private m_iKey As Integer

    Public Sub New()
        Key = 0
    End Sub

    Public Property Key() As Integer
        Get
            Return m_iKey
        End Get
        Set(ByVal Value As Integer)
            m_iKey = Value
        End Set
    End Property

#End Region

#Region " Methods "

    ' NOTE: The key validation protocol looks for numeric values less than 94 but greater than 1.
    ' The shifting occurs between the ranges of 0-94 instead of 0-256 as most algorithms insist upon.
    ' This shift only handles the numbers 32 through 126 which represent primarily numeric, alphabetical, and punctuation values.

    Public Function Encrypt(ByVal sPlaintext As String) As String

        Return ShiftCipher(sPlaintext, Key)

    End Function

    Public Function Decrypt(ByVal sCiphertext As String) As String

        Return ShiftCipher(sCiphertext, 0 - Key)

    End Function

    ' Shift Cipher, Encryption: add key, then shift values
    ' Shift Cipher, Decryption: shift values, then subtract key
    Private Function ShiftCipher(ByVal sInput As String, ByVal iKey As Integer) As String

        Dim cOriginals() As Char
        Dim iOriginal As Integer
        Dim sCiphertext As New System.Text.StringBuilder
        Dim i As Integer

        cOriginals = sInput.ToCharArray

        ' Breaks the plaintext into characters, then encrypts each character based upon the ascii value.
        ' Only ascii values within the range [32, 126] are altered, other special characters are preserved.
        ' This involves the shifting of the number to the range of [0, 94], adding or subtracting the key,
        ' reducing mod 95, then shifting back to the range of 32 to 126.  These values all represent alphanumeric
        ' or usual punctuation values.
        For i = 0 To cOriginals.GetUpperBound(0)
            iOriginal = AscW(cOriginals(i))
            If iOriginal > 31 And iOriginal < 127 Then iOriginal = (iOriginal - 32 + iKey + 95) Mod 95 + 32

            sCiphertext.Append(ChrW(iOriginal))
        Next

        Return sCiphertext.ToString

    End Function

#End Region

End Class
