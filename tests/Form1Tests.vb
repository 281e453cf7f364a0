' Drives the window as Form1.Main sets it up: fills the boxes, clicks the buttons and reads the boxes.
<TestFixture>
Public Class Form1Tests

    ''' <summary>
    ''' Runs Form1.Main, whose message loop owns the window.
    ''' </summary>
    Private ui As Thread
    Private window As Form

    <SetUp>
    Public Sub StartMain()
        ui = New Thread(AddressOf Form1.Main)
        ' Windows Forms needs a single-threaded apartment on the thread owning its controls.
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        ' The form appears some time after Start, so it is polled for.
        window = WaitFor(Function() Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible))
    End Sub

    <TearDown>
    Public Sub CloseWindow()
        ' Skipped once the thread has ended, as after the Exit test; closing lets Application.Run
        ' return so Join succeeds.
        If ui.IsAlive Then window.Invoke(New MethodInvoker(AddressOf window.Close))
        Assert.That(ui.Join(10000), "the window did not close")
    End Sub

    Private Shared Function WaitFor(ByVal found As Func(Of Object)) As Object
        ' At most 200 polls 50 ms apart, about ten seconds, before TimeoutException.
        For i As Integer = 1 To 200
            Dim result As Object = found()
            If result IsNot Nothing Then Return result
            Thread.Sleep(50)
        Next
        Throw New TimeoutException()
    End Function

    Private Sub Fill(ByVal plaintext As String, ByVal ciphertext As String, ByVal key As String)
        ' Controls are set on the UI thread; Invoke waits until all three texts are in.
        window.Invoke(New MethodInvoker(Sub()
                                            window.Controls("txtPlaintext").Text = plaintext
                                            window.Controls("txtCiphertext").Text = ciphertext
                                            window.Controls("txtKey").Text = key
                                        End Sub))
    End Sub

    Private Function Boxes() As String()
        ' Texts come back as plaintext, ciphertext, key, the order Fill takes and the tests
        ' expect.
        Return window.Invoke(New Func(Of String())(Function() New String() {
            window.Controls("txtPlaintext").Text, window.Controls("txtCiphertext").Text, window.Controls("txtKey").Text}))
    End Function

    Private Function ClickOn(ByVal button As String) As MethodInvoker
        ' Returns PerformClick as a delegate without calling it, so callers choose Invoke or
        ' BeginInvoke.
        Return AddressOf CType(window.Controls(button), Button).PerformClick
    End Function

    Private Sub Click(ByVal button As String)
        window.Invoke(ClickOn(button))
    End Sub

    ' Clicks the button, closes the message box that it shows and returns the message (Mono's message box is a Form
    ' that keeps its text in the field msgbox_text).
    Private Function ClickForMessage(ByVal button As String) As String
        ' BeginInvoke, because the click shows a modal message box and Invoke would not return
        ' until it closed.
        Dim clicked As IAsyncResult = window.BeginInvoke(ClickOn(button))
        Dim box As Form = WaitFor(Function() window.Invoke(New Func(Of Form)(Function() _
            Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f IsNot window AndAlso f.Visible))))
        Dim message As String = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
        window.Invoke(New MethodInvoker(AddressOf box.Close))
        ' Waits for the click handler to finish after its box closed.
        window.EndInvoke(clicked)
        Return message
    End Function

    <Test>
    Public Sub EncryptShiftsPlaintextIntoCiphertext()
        Fill("Hello, World!", "", "5")
        Click("btnEncrypt")
        ' Key 5 adds 5 to each code: H 72 becomes M 77, space 32 becomes % 37.
        Assert.AreEqual(New String() {"", "Mjqqt1%\twqi&", "5"}, Boxes())
    End Sub

    <Test>
    Public Sub DecryptShiftsCiphertextBackIntoPlaintext()
        Fill("", "Mjqqt1%\twqi&", "5")
        Click("btnDecrypt")
        Assert.AreEqual(New String() {"Hello, World!", "", "5"}, Boxes())
        Fill("", " f ", "5")
        Click("btnDecrypt")
        ' Below space it wraps: space 32 minus 5 is 27, plus 95 gives z 122.
        Assert.AreEqual(New String() {"zaz", "", "5"}, Boxes())
        Fill("", " ", "5")
        Click("btnDecrypt")
        Assert.AreEqual(New String() {"z", "", "5"}, Boxes())
    End Sub

    <Test>
    Public Sub ExitEndsTheProgram()
        Click("btnExit")
        ' Exit alone must end the message loop; TearDown then finds the thread dead and skips
        ' Close.
        Assert.That(ui.Join(10000), "Application.Run did not return")
    End Sub

    <Test>
    Public Sub EmptyBoxShowsItsMessageAndChangesNothing()
        Fill("", "", "5")
        Assert.AreEqual("Enter data to be encrypted.", ClickForMessage("btnEncrypt"))
        Assert.AreEqual("Enter data to be decrypted.", ClickForMessage("btnDecrypt"))
        Assert.AreEqual(New String() {"", "", "5"}, Boxes())
    End Sub

    <Test>
    Public Sub KeyOutsideTwoToNinetyThreeIsRefused()
        ' Out-of-range, non-numeric, fractional and empty keys must each leave all three boxes
        ' unchanged.
        For Each key As String In New String() {"1", "94", "x", "2.5", ""}
            Fill("abc", "xyz", key)
            Assert.AreEqual("You have entered an invalid key.", ClickForMessage("btnEncrypt"), key)
            Assert.AreEqual("You have entered an invalid key.", ClickForMessage("btnDecrypt"), key)
            Assert.AreEqual(New String() {"abc", "xyz", key}, Boxes())
        Next
        Fill("abc", "", "2")
        Click("btnEncrypt")
        Assert.AreEqual(New String() {"", "cde", "2"}, Boxes())
        Fill("abc", "", "93")
        Click("btnEncrypt")
        ' Key 93 wraps: a 97 plus 93 is 190, minus 95 gives _ 95.
        Assert.AreEqual(New String() {"", "_`a", "93"}, Boxes())
    End Sub

End Class
