Imports System.IO
Imports System.Text
Imports System.Security.Cryptography

''' <summary>
''' Form that encrypts or decrypts whole files with AES and a key derived from txtKey, and
''' separately encodes strings between txtSource and txtTarget as Base64 ciphertext; the file and
''' string paths use different key derivations, so output from one cannot be read by the other.
''' </summary>
Public Class frmKodifi

#Region "File encryption / Decryption"

    ''' <summary>
    ''' Opens the input for reading and creates or truncates the output, so on a wrong key the
    ''' output file already exists, partly written, when the exception reaches the caller.
    ''' </summary>
    Public Sub CryptFile(ByVal password As String, ByVal in_file As String, ByVal out_file As String, ByVal encrypt As Boolean)
        ' Open the files.
        Using in_stream As FileStream = New FileStream(in_file, FileMode.Open, FileAccess.Read)
            Using out_stream As FileStream = New FileStream(out_file, FileMode.Create, FileAccess.Write)
                CryptStream(password, in_stream, out_stream, encrypt)
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' GetBytes is called twice on one generator, so the IV is the bytes that follow the key in the
    ''' same derived sequence; swapping the two calls or changing the salt or iteration count gives
    ''' a different key and IV, and files written before the change can no longer be decrypted.
    ''' </summary>
    Private Sub MakeKeyAndIV(ByVal password As String, ByVal salt() As Byte, ByVal key_size_bits As Integer, ByVal block_size_bits As Integer, ByRef key() As Byte, ByRef iv() As Byte)
        Dim key_iv_generator As Rfc2898DeriveBytes = New Rfc2898DeriveBytes(password, salt, 1000)
        key = key_iv_generator.GetBytes(key_size_bits \ 8)
        iv = key_iv_generator.GetBytes(block_size_bits \ 8)
    End Sub
    ''' <summary>
    ''' Encryption and decryption share this routine and differ only in the transform, so both
    ''' directions derive the same key and IV from the same password.
    ''' </summary>
    Sub CryptStream(ByVal password As String, ByVal in_stream As Stream, ByVal out_stream As Stream, ByVal encrypt As Boolean)
        ' Make an AES service provider.
        Dim aes_service_provider As AesCryptoServiceProvider = New AesCryptoServiceProvider()

        ' Find a valid key size for this provider.
        Dim key_size_bits As Integer = 0
        ' Searches downward for the largest size the provider accepts; for AES the valid sizes are
        ' 128, 192 and 256 bits, so the loop stops at 256 and the key becomes 32 bytes.
        For key_size As Integer = 1024 To 1 Step -1
            If (aes_service_provider.ValidKeySize(key_size)) Then
                key_size_bits = key_size
                Exit For
            End If
        Next key_size

        ' Get the block size for this provider.
        Dim block_size_bits As Integer = aes_service_provider.BlockSize

        ' Make the key and initialization vector.
        Dim key() As Byte = Nothing
        ' The AES block size is 128 bits, so MakeKeyAndIV returns a 16-byte IV.
        Dim iv() As Byte = Nothing
        Dim salt() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
        MakeKeyAndIV(password, salt, key_size_bits, block_size_bits, key, iv)

        ' Create the crypto transform.
        Dim crypto_transform As ICryptoTransform
        ' The encrypt flag alone picks the direction; decrypting with a key that differs from the
        ' one used to encrypt normally fails with a padding error rather than producing garbage
        ' output.
        If (encrypt) Then
            crypto_transform = aes_service_provider.CreateEncryptor(key, iv)
        Else
            crypto_transform = aes_service_provider.CreateDecryptor(key, iv)
        End If

        ' Any exception, such as a CryptographicException raised when the final block is checked
        ' on disposal, is passed up to the button handler, which shows its message.
        Try
            ' Use the crypto stream to process the data.
            Using crypto_stream As CryptoStream = New CryptoStream(out_stream, crypto_transform, CryptoStreamMode.Write)
                ' Pass the input stream's contents to the crypto stream.
                Dim bytes(1024) As Byte
                ' Copies the input in chunks of at most 1024 bytes until Read returns 0; disposing
                ' the CryptoStream at End Using writes or checks the final padded block, so
                ' encrypted output is rounded up to a multiple of 16 bytes.
                While (True)
                    ' Read some data in.
                    Dim num_bytes As Integer = in_stream.Read(bytes, 0, 1024)

                    ' If we're out of data, we're done.
                    If (num_bytes = 0) Then Exit While

                    ' Pass the data through the crypto stream.
                    crypto_stream.Write(bytes, 0, num_bytes)
                End While
            End Using
        Catch
            Throw
        End Try

        ' Tell the crypto transform we are done. This ensures
        ' that the underlying data stream is in a consistent state.
        crypto_transform.Dispose()
    End Sub

#End Region
#Region "String encryption"
    ''' <summary>
    ''' Pass phrase for the string methods; btnEncode and btnDecode copy txtKey into it before each
    ''' call, so it must be set before EncryptString or DecryptString runs.
    ''' </summary>
    Private MyPassPhrase As String  ' as well as txtKey.text

    ''' <summary>
    ''' Derives a key from MyPassPhrase and fixed constants and encrypts the UTF-8 text in CBC mode;
    ''' for example, a 5-byte input pads to one 16-byte block, which becomes a 24-character Base64
    ''' string.
    ''' </summary>
    Public Function EncryptString(ByVal plainText As String) As String
        ' first get raw bytes from plain text
        Dim RawTextBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(plainText)

        ' These constants must stay identical to the ones in DecryptString; changing any of them
        ' makes strings encoded earlier undecodable.
        Dim Salt = "mySaltValue"
        Dim HashName = "SHA1"
        Dim PasswordIterations = 2
        ' The 16 ASCII characters give a 16-byte IV, matching Rijndael's default 128-bit block
        ' size.
        Dim InitVector = "@1B2c3D4e5F6g7H8"
        Dim KeySize = 256
        ' next convert strings to bytes
        Dim InitVectorBytes As Byte() = Encoding.ASCII.GetBytes(InitVector)
        Dim SaltValueBytes As Byte() = Encoding.ASCII.GetBytes(Salt)

        Dim PasswordForGeneratingKey = MyPassPhrase
        ' next derive a key from this via password and one or more hash functions
        Dim DerivedPass = New PasswordDeriveBytes(PasswordForGeneratingKey, SaltValueBytes, HashName, PasswordIterations)
        ' now transform key bytes to proper size
        Dim KeyBytes() As Byte = DerivedPass.GetBytes(KeySize \ 8)
        Dim SymmetricKey = New RijndaelManaged()
        SymmetricKey.Mode = CipherMode.CBC

        ' encrypt the raw text into bytes (binary values)
        Dim Encryptor As ICryptoTransform = SymmetricKey.CreateEncryptor(KeyBytes, InitVectorBytes)
        Dim MemStream As New MemoryStream
        Dim EncryptingStream = New CryptoStream(MemStream, Encryptor, CryptoStreamMode.Write)
        EncryptingStream.Write(RawTextBytes, 0, RawTextBytes.Length)
        ' Forces the padded final block into MemStream before ToArray; without it the last block
        ' would be missing from the result.
        EncryptingStream.FlushFinalBlock()

        ' convert encrypted bytes into Base64 (ensuring text not messed up by namespace conversion
        Dim CipherTextBytes As Byte() = MemStream.ToArray
        ' IO operations
        MemStream.Close()
        EncryptingStream.Close()
        ' convert encrypted bytes into Base64 and return 
        Return System.Convert.ToBase64String(CipherTextBytes)

    End Function
    ''' <summary>
    ''' Reverses EncryptString using the same constants and the current MyPassPhrase; input that is
    ''' not valid Base64 throws a FormatException before any decryption, and the caller shows it.
    ''' </summary>
    Public Function DecryptString(ByVal cipherText As String) As String
        ' first get encrypted bytes from Base64 string parameter
        Dim EncryptedTextBytes As Byte() = System.Convert.FromBase64String(cipherText)

        Dim Salt = "mySaltValue"
        Dim HashName = "SHA1"
        Dim PasswordIterations = 2
        Dim InitVector = "@1B2c3D4e5F6g7H8"
        Dim KeySize = 256
        ' next convert strings to bytes
        Dim InitVectorBytes As Byte() = Encoding.ASCII.GetBytes(InitVector)
        Dim SaltValueBytes As Byte() = Encoding.ASCII.GetBytes(Salt)
        Dim PasswordForGeneratingKey = MyPassPhrase
        ' next derive a key from this via password and one or more hash functions
        Dim DerivedPass = New PasswordDeriveBytes(PasswordForGeneratingKey, SaltValueBytes, HashName, PasswordIterations)
        Dim KeyBytes() As Byte = DerivedPass.GetBytes(KeySize \ 8)
        Dim SymmetricKey = New RijndaelManaged()
        SymmetricKey.Mode = CipherMode.CBC
        Dim Decryptor As ICryptoTransform = SymmetricKey.CreateDecryptor(KeyBytes, InitVectorBytes)

        ' The stream reads from the ciphertext, so decrypted bytes are pulled out through Read
        ' instead of being written in.
        Dim MemStream = New MemoryStream(EncryptedTextBytes)
        Dim DecryptingStream = New CryptoStream(MemStream, Decryptor, CryptoStreamMode.Read)
        ' Padding makes the plaintext shorter than the ciphertext, so a buffer the length of the
        ' ciphertext is large enough.
        Dim PlainTextBytes() As Byte = New Byte(EncryptedTextBytes.Length - 1) {}
        ' The returned count excludes padding and unused buffer space, so only that many bytes are
        ' converted to text below.
        Dim DecryptedByteCount = DecryptingStream.Read(PlainTextBytes, 0, PlainTextBytes.Length)
        MemStream.Close()
        DecryptingStream.Close()
        ' convert decrypted bytes directly into string
        Return System.Text.Encoding.UTF8.GetString(PlainTextBytes, 0, DecryptedByteCount)

    End Function
#End Region

    Private Sub mnuFileQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileQuit.Click
        Application.Exit()
    End Sub

    Private Sub frmKodifi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolStripStatusLabel1.Text = "Press F1 for help"
    End Sub

    ''' <summary>
    ''' Encrypts the file named in txtInFile into the file named in txtOutFile using txtKey; any
    ''' failure, including missing paths, is shown in a message box.
    ''' </summary>
    Private Sub btnEncrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEncrypt.Click
        Try
            ToolStripStatusLabel1.Text = "Encrypting..."
            CryptFile(txtKey.Text, txtInFile.Text, txtOutFile.Text, True)
            MessageBox.Show("File encrypted", "Encrypt", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ToolStripStatusLabel1.Text = "Encryption done"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Encrypt error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as btnEncrypt_Click with decrypt selected; a wrong key usually surfaces here as a
    ''' padding error message.
    ''' </summary>
    Private Sub btnDecrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDecrypt.Click
        Try
            ToolStripStatusLabel1.Text = "Decrypting..."
            CryptFile(txtKey.Text, txtInFile.Text, txtOutFile.Text, False)
            MessageBox.Show("File decrypted", "Encrypt", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ToolStripStatusLabel1.Text = "Decryption done"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Decrypt error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Cancelling the dialog leaves txtInFile unchanged and only shows a warning.
    ''' </summary>
    Private Sub mnuFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileOpen.Click
        Dim _result As DialogResult = OpenFileDialog1.ShowDialog()
        If _result = Windows.Forms.DialogResult.OK Then
            txtInFile.Text = OpenFileDialog1.FileName
        Else
            MessageBox.Show("Please select a file.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
    ''' <summary>
    ''' Cancelling leaves txtOutFile unchanged; CryptFile later creates or overwrites whatever path
    ''' is in that box.
    ''' </summary>
    Private Sub mnuFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSave.Click
        Dim _result As DialogResult = SaveFileDialog1.ShowDialog()
        If _result = Windows.Forms.DialogResult.OK Then
            txtOutFile.Text = SaveFileDialog1.FileName
        Else
            MessageBox.Show("You must specify a filename for output.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Builds the help text line by line and shows it in one message box.
    ''' </summary>
    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        Dim s As String

        s = "www.vendor.example" & vbNewLine
        s = s & "============================================" & vbNewLine
        s = s & "You can either encrypt a whole file or just a string" & vbNewLine
        s = s & "============================================" & vbNewLine
        s = s & "Select files for input and output. Then click on Encrypt or Decrypt" & vbNewLine
        s = s & "When encrypting, the input file is human readable, output file is cryptic." & vbNewLine
        s = s & "When decrypting, the input file is cryptic, output file is human readable." & vbNewLine
        s = s & "Your key can be up to 100 characters long!" & vbNewLine
        s = s & "Encryption/Decryption works for any file - not just text file!" & vbNewLine
        s = s & "Make a note of your key - if you lose it, you cannot decrypt the file!" & vbNewLine

        MessageBox.Show(s, "Kodifi", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Copies the key into MyPassPhrase first because EncryptString reads the field, not the text
    ''' box.
    ''' </summary>
    Private Sub btnEncode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEncode.Click
        Try
            MyPassPhrase = txtKey.Text
            txtTarget.Text = EncryptString(txtSource.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Encrypt error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the pass phrase before decoding; the key must match the one used for encoding, or an
    ''' error is shown and txtSource is left unchanged.
    ''' </summary>
    Private Sub btnDecode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDecode.Click
        Try
            MyPassPhrase = txtKey.Text
            txtSource.Text = DecryptString(txtTarget.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Decrypt error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
