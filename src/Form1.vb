Public Class Form1

#Region " Methods "

#Region " Inherited Methods "

    <STAThread()> Public Shared Sub Main()
        Application.Run(New Form1)
    End Sub

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

#End Region

#Region " Event Methods "

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Application.Exit()

    End Sub

    Private Sub btnEncrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEncrypt.Click
        Dim myEncrypt As Cryptography

        ' Test if data has been placed into the Plaintext box.  If so, attempt to encrypt data.
        ' If not, proceed to an error message.
        If txtPlaintext.Text.Trim.Length > 0 Then
            ' Test if key is acceptable, using the same process as most RNGs, range of [2, 93].
            If ValidateKey(txtKey.Text.Trim) Then
                ' Instantiate a new encryption object, only one instance is needed.
                myEncrypt = New Cryptography
                myEncrypt.Key = txtKey.Text.Trim

                ' Encrypt the plaintext and place in the Ciphertext box.  Clear the plaintext box.
                txtCiphertext.Text = myEncrypt.Encrypt(txtPlaintext.Text.Trim)
                txtPlaintext.Clear()
            Else
                MessageBox.Show("You have entered an invalid key.", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            MessageBox.Show("Enter data to be encrypted.", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    Private Sub btnDecrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDecrypt.Click
        Dim myDecrypt As Cryptography

        ' Test if data has been placed into the Ciphertext box.  If so, attempt to decrypt data.
        ' If not, proceed to an error message.
        If txtCiphertext.Text.Length > 0 Then
            ' Test if key is acceptable, using the same process as most RNGs, range of [2, 93].
            If ValidateKey(txtKey.Text.Trim) Then
                ' Instantiate a new encryption object, only one instance is needed.
                myDecrypt = New Cryptography
                myDecrypt.Key = txtKey.Text.Trim

                ' Decrypt the ciphertext and place in the Plaintext box.  Clear the ciphertext box.
                txtPlaintext.Text = myDecrypt.Decrypt(txtCiphertext.Text)
                txtCiphertext.Clear()
            Else
                MessageBox.Show("You have entered an invalid key.", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            MessageBox.Show("Enter data to be decrypted.", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

#End Region

#Region " Private Methods "

    ' Key values will vary according to the characters present in the Plaintext.  Generally speaking, the largest
    ' key value acceptable is the smallest ascii value used.  In our range of [32,126] of readable characters, the
    ' largest key value is then 126-32=94.  
    Private Function ValidateKey(ByVal ProposedKey As String) As Boolean

        Dim bValid As Boolean = False

        ' Default, key value must be from 2 to 93; any other value is invalid.  The range of values may
        ' increase dramatically if the text is mostly numbers or special characters.  We are expanding the
        ' basic Shift Cipher here to handle more symbols; alphabetical mono-case, numbers, punctuation, and
        ' mathematical and special characters (#,$,@,etc).
        If ProposedKey.Length > 0 Then
            If IsNumeric(ProposedKey) Then
                If ProposedKey.IndexOf(".") = -1 Then
                    If CInt(ProposedKey) > 1 And CInt(ProposedKey) < 94 Then
                        ' Value is within the acceptable range.
                        bValid = True
                    End If
                End If
            End If
        End If

        Return bValid

    End Function

#End Region

#End Region

End Class
