<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test builds its own form inside Using, so no state carries between tests, and the assembly
''' attribute runs them one at a time.
''' </summary>
Public Class frmKodifiTests

    <Fact>
    Public Sub ShownWindowAsksForHelpKey()
        Using form As New frmKodifi()
            ' The label is read only after Show, so the test checks the text the shown window
            ' displays.
            form.Show()
            Assert.Equal("Press F1 for help", form.ToolStripStatusLabel1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EncodeAndDecodeButtonsRoundTripTheString()
        Using form As New frmKodifi()
            form.Show()
            form.txtKey.Text = "my pass phrase"
            form.txtSource.Text = "Hello, Kodifi"
            form.btnEncode.PerformClick()
            Assert.NotEqual("", form.txtTarget.Text)
            Assert.NotEqual("Hello, Kodifi", form.txtTarget.Text)
            ' Clearing the source box proves that decoding writes its result back into txtSource
            ' instead of the old text remaining there.
            form.txtSource.Text = ""
            form.btnDecode.PerformClick()
            Assert.Equal("Hello, Kodifi", form.txtSource.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DecryptStringRejectsTextThatIsNotBase64()
        Using form As New frmKodifi()
            ' The assertion expects the Base64 parse failure to reach the caller as
            ' FormatException.
            Assert.Throws(Of FormatException)(Function() form.DecryptString("not Base64!"))
        End Using
    End Sub

#Region "File encryption"

    ' The key box keeps its own text: CryptFile works under the password it is handed,
    ' and a wrong password is reported, not passed off as a decrypted file.
    <Fact>
    Public Sub CryptFileRoundTripsUnderItsPassword()
        ' VB bounds make this 5001 bytes, and seed 7 makes the data repeat on every run.
        Dim plain_bytes(5000) As Byte
        Call New Random(7).NextBytes(plain_bytes)
        Dim plain_file As String = Path.GetTempFileName()
        Dim crypt_file As String = Path.GetTempFileName()
        Dim back_file As String = Path.GetTempFileName()
        File.WriteAllBytes(plain_file, plain_bytes)
        Using form As New frmKodifi()
            form.CryptFile("file password", plain_file, crypt_file, True)
            Assert.NotEqual(plain_bytes, File.ReadAllBytes(crypt_file))
            ' The same password and the False flag must restore the original bytes exactly.
            form.CryptFile("file password", crypt_file, back_file, False)
            Assert.Equal(plain_bytes, File.ReadAllBytes(back_file))
            ' A wrong password must throw CryptographicException.
            Assert.Throws(Of System.Security.Cryptography.CryptographicException)(
                Sub() form.CryptFile("another password", crypt_file, back_file, False))
        End Using
    End Sub

#End Region
End Class
