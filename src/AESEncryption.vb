Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Public Class AESEncryption
    Private Sub New()
        'Hide Constructor No Need To Be Initialized
    End Sub

    ''' <summary>
    ''' Encrypts specified plaintext using Rijndael symmetric key algorithm.
    ''' </summary>
    ''' <param name="PlainText">The string to encrypt.</param>
    ''' <param name="Password">
    ''' The password that is used along with salt to generate the key.
    ''' </param>
    ''' <param name="Salt">
    ''' The Salt that is used along with password to generate the key.
    ''' </param>
    ''' <param name="HashAlgorithm">
    ''' The Algorithm which is used to hash the password.
    ''' </param>
    ''' <param name="PasswordIterations">
    ''' The Password hash count to avoid dictionary attacks.
    ''' </param>
    ''' <param name="InitialVector">
    ''' This variable must Must be 16 bytes long, so make sure that the value 
    ''' you pass is within the ASCII range (i.e. no funky Unicode characters).
    ''' </param>
    ''' <param name="KeySize">
    ''' This value can be either 128, 192, or 256 example: 
    ''' <c>Encrypt("test", "password", "salt", "SHA1", 3, "OFRna73m*aze01xY", 256);</c>"
    ''' </param>
    ''' <returns>Returns a Base64 string representing the ciphertext</returns>
    Public Shared Function Encrypt(PlainText As String, Password As String,
                            Optional Salt As String = "Kosher", Optional HashAlgorithm As String = "SHA1",
                            Optional PasswordIterations As Integer = 2, Optional InitialVector As String = "OFRna73m*aze01xY",
                            Optional KeySize As Integer = 256) As String
        Try
            'function will return with an empty string when a null or empty 
            'string is passed in.
            If String.IsNullOrEmpty(PlainText) Then Return ""


            'InitialVector is converted to an array of bytes
            Dim InitialVectorBytes As Byte() = Encoding.ASCII.GetBytes(InitialVector)

            'set the salt as an array of bytes.
            Dim SaltValueBytes As Byte() = Encoding.ASCII.GetBytes(Salt)

            'set the message to encrypt as an array
            Dim PlainTextBytes As Byte() = Encoding.UTF8.GetBytes(PlainText)

            Dim DerivedPassword As PasswordDeriveBytes = New PasswordDeriveBytes(Password, SaltValueBytes, HashAlgorithm, PasswordIterations)

            'Password and salt are used to create a key
            Dim KeyBytes As Byte() = DerivedPassword.GetBytes(KeySize \ 8)

            'Initialize the SymmetricKey object
            Dim RijndaelKey As RijndaelManaged = New RijndaelManaged
            RijndaelKey.Mode = CipherMode.CBC

            'The EncryptedBytes byte array will hold the newly encrypted data
            Dim CipherTextBytes As Byte() = Nothing

            Using Encryptor As ICryptoTransform = RijndaelKey.CreateEncryptor(KeyBytes, InitialVectorBytes)
                Using MemStream As MemoryStream = New MemoryStream
                    Using CryptoStream As CryptoStream = New CryptoStream(MemStream, Encryptor, CryptoStreamMode.Write)


                        'Start encrypting
                        CryptoStream.Write(PlainTextBytes, 0, PlainTextBytes.Length)

                        'Finish the encrypting
                        CryptoStream.FlushFinalBlock()
                        CipherTextBytes = MemStream.ToArray
                        MemStream.Close()
                        CryptoStream.Close()
                    End Using
                End Using
            End Using

            'close the SymmetricKey object
            RijndaelKey.Clear()

            'Convert the byte array to Base64 String, and return the
            'encrypted value
            Return Convert.ToBase64String(CipherTextBytes)
        Catch ex As Exception
            Throw
        End Try
    End Function


    ''' <summary>
    ''' Returns the Descrypted string using Rijndael symmetric key algorithm.
    ''' </summary>
    ''' <param name="CipherText">Base64 string to convert back to plain text</param>
    ''' <param name="Password">
    ''' The password that is used along with salt to generate the key.
    ''' </param>
    ''' <param name="Salt">
    ''' The Salt that is used along with password to generate the key.
    ''' </param>
    ''' <param name="HashAlgorithm">
    ''' The Algorithm which is used to hash the password.
    ''' </param>
    ''' <param name="PasswordIterations">
    ''' The Password hash count to avoid dictionary attacks.
    ''' </param>
    ''' <param name="InitialVector">
    ''' This variable must Must be 16 bytes long, so make sure that the value 
    ''' you pass is within the ASCII range (i.e. no funky Unicode characters).
    ''' </param>
    ''' <param name="KeySize">
    ''' This value can be either 128, 192, or 256 example: 
    ''' <c>Decrypt("WzGL9DfBu4O4RWhiCoSoPC==", "password", "salt", "SHA1", 3, "OFRna73m*aze01xY", 256);</c>"
    ''' </param>
    ''' <returns>Plain Text string</returns>
    Public Shared Function Decrypt(CipherText As String, Password As String,
                            Optional Salt As String = "Kosher", Optional HashAlgorithm As String = "SHA1",
                            Optional PasswordIterations As Integer = 2, Optional InitialVector As String = "OFRna73m*aze01xY",
                            Optional KeySize As Integer = 256) As String
        Try
            'function will return with an empty string when a null or empty 
            'string is passed in.
            If String.IsNullOrEmpty(CipherText) Then Return ""


            'InitialVector is converted to an array of bytes
            Dim InitialVectorBytes As Byte() = Encoding.ASCII.GetBytes(InitialVector)

            'set the salt as an array of bytes.
            Dim SaltValueBytes As Byte() = Encoding.ASCII.GetBytes(Salt)

            'string being decrypted is converted to an array of bytes
            Dim CipherTextBytes As Byte() = Convert.FromBase64String(CipherText)

            Dim DerivedPassword As PasswordDeriveBytes = New PasswordDeriveBytes(Password, SaltValueBytes, HashAlgorithm, PasswordIterations)

            'Password and salt are used to create a key
            Dim KeyBytes As Byte() = DerivedPassword.GetBytes(KeySize \ 8)

            'Initialize the SymmetricKey object
            Dim RijndaelKey As RijndaelManaged = New RijndaelManaged
            RijndaelKey.Mode = CipherMode.CBC

            'The EncryptedBytes byte array will hold the newly decrypted data
            Dim PlainTextBytes As Byte() = New Byte(CipherTextBytes.Length - 1) {}

            'Used to track how many bytes were decrypted
            Dim ByteCount As Integer = 0

            Using Decryptor As ICryptoTransform = RijndaelKey.CreateDecryptor(KeyBytes, InitialVectorBytes)
                Using MemStream As MemoryStream = New MemoryStream(CipherTextBytes)
                    Using CryptoStream As CryptoStream = New CryptoStream(MemStream, Decryptor, CryptoStreamMode.Read)

                        'Start decrypting
                        ByteCount = CryptoStream.Read(PlainTextBytes, 0, PlainTextBytes.Length)
                        MemStream.Close()
                        CryptoStream.Close()
                    End Using
                End Using
            End Using

            'close the SymmetricKey object
            RijndaelKey.Clear()

            'Convert the decrypted ByteArray back into a string and 
            'return the plaintext value 
            Return Encoding.UTF8.GetString(PlainTextBytes, 0, ByteCount)
        Catch ex As Exception
            Throw
        End Try
    End Function
End Class
