Partial Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPlaintext As System.Windows.Forms.TextBox
    Friend WithEvents txtCiphertext As System.Windows.Forms.TextBox
    Friend WithEvents btnEncrypt As System.Windows.Forms.Button
    Friend WithEvents btnDecrypt As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents txtKey As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtPlaintext = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCiphertext = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnEncrypt = New System.Windows.Forms.Button()
        Me.btnDecrypt = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.txtKey = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtPlaintext
        '
        Me.txtPlaintext.Location = New System.Drawing.Point(168, 24)
        Me.txtPlaintext.Name = "txtPlaintext"
        Me.txtPlaintext.TabIndex = 0
        Me.txtPlaintext.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(24, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Plaintext"
        '
        'txtCiphertext
        '
        Me.txtCiphertext.Location = New System.Drawing.Point(168, 72)
        Me.txtCiphertext.Name = "txtCiphertext"
        Me.txtCiphertext.TabIndex = 2
        Me.txtCiphertext.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Ciphertext"
        '
        'btnEncrypt
        '
        Me.btnEncrypt.Location = New System.Drawing.Point(16, 240)
        Me.btnEncrypt.Name = "btnEncrypt"
        Me.btnEncrypt.TabIndex = 4
        Me.btnEncrypt.Text = "Encrypt"
        '
        'btnDecrypt
        '
        Me.btnDecrypt.Location = New System.Drawing.Point(104, 240)
        Me.btnDecrypt.Name = "btnDecrypt"
        Me.btnDecrypt.TabIndex = 5
        Me.btnDecrypt.Text = "Decrypt"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(192, 240)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.TabIndex = 6
        Me.btnExit.Text = "Exit"
        '
        'txtKey
        '
        Me.txtKey.Location = New System.Drawing.Point(168, 120)
        Me.txtKey.MaxLength = 2
        Me.txtKey.Name = "txtKey"
        Me.txtKey.TabIndex = 7
        Me.txtKey.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(24, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Key"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(292, 273)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtKey)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnDecrypt)
        Me.Controls.Add(Me.btnEncrypt)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCiphertext)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPlaintext)
        Me.Name = "Form1"
        Me.Text = "QualeVio"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
