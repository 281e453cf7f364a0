''' <summary>
''' Checks that a key-1 shift cycles within space to tilde, wrapping tilde to space, and leaves tab
''' and non-ASCII characters unchanged.
''' </summary>
<TestFixture>
Public Class CryptographyTests

    <Test>
    Public Sub ShiftWrapsPastTildeAndLeavesOtherCharacters()
        Dim cipher As New Cryptography
        cipher.Key = 1
        Assert.AreEqual("~ " & vbTab & "é" & ChrW(&H101), cipher.Encrypt("}~" & vbTab & "é" & ChrW(&H101)))
        Assert.AreEqual("}~" & vbTab & "é" & ChrW(&H101), cipher.Decrypt("~ " & vbTab & "é" & ChrW(&H101)))
    End Sub

End Class
