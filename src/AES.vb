Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Module AES

    Public Function AES_Encrypt(ByVal input As String, ByVal pass As String) As String

        Dim AES As New System.Security.Cryptography.RijndaelManaged
        Dim Hash_AES As New System.Security.Cryptography.MD5CryptoServiceProvider
        Dim encrypted As String = ""

        Try
            ' The 32-byte key is built from the 16-byte MD5 digest: the first copy fills bytes
            ' 0–15, the second writes the digest again at 15–30, overwriting byte 15 with digest
            ' byte 0, and byte 31 stays zero.
            Dim hash(31) As Byte
            ' The password is encoded as ASCII here and in AES_Decrypt, but as UTF-8 in the BIN
            ' variants, so a non-ASCII password yields different keys; pair each encryptor with
            ' its own decryptor.
            Dim temp As Byte() = Hash_AES.ComputeHash(System.Text.ASCIIEncoding.ASCII.GetBytes(pass))
            Array.Copy(temp, 0, hash, 0, 16)
            Array.Copy(temp, 0, hash, 15, 16)
            AES.Key = hash
            ' ECB uses no IV, so equal input and password always give equal output; with the
            ' default PKCS7 padding a 5-byte input becomes one 16-byte block, which is 24 Base64
            ' characters.
            AES.Mode = Security.Cryptography.CipherMode.ECB
            Dim AESEncrypter As System.Security.Cryptography.ICryptoTransform = AES.CreateEncryptor
            Dim Buffer As Byte() = System.Text.UTF8Encoding.UTF8.GetBytes(input)
            encrypted = Convert.ToBase64String(AESEncrypter.TransformFinalBlock(Buffer, 0, Buffer.Length))
            Return encrypted
        Catch ex As Exception
            ' Any failure hands back the original input unchanged instead of raising.
            Return input
        End Try
    End Function

    Public Function AES_EncryptBIN(ByVal input() As Byte, ByVal pass As String) As Byte()

        Dim AES As New System.Security.Cryptography.RijndaelManaged
        Dim Hash_AES As New System.Security.Cryptography.MD5CryptoServiceProvider

        Dim encrypted As Byte()

        Try
            Dim hash(31) As Byte
            Dim temp As Byte() = Hash_AES.ComputeHash(System.Text.UTF8Encoding.UTF8.GetBytes(pass))
            Array.Copy(temp, 0, hash, 0, 16)
            Array.Copy(temp, 0, hash, 15, 16)
            AES.Key = hash
            AES.Mode = Security.Cryptography.CipherMode.ECB
            Dim AESEncrypter As System.Security.Cryptography.ICryptoTransform = AES.CreateEncryptor
            ' A Nothing input makes input.Length throw inside the Try, so the result is Nothing
            ' too.
            encrypted = AESEncrypter.TransformFinalBlock(input, 0, input.Length)
            Return encrypted
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function AES_EncryptBIN2(ByVal input() As Byte, ByVal pass As String) As Byte()
        Dim encryptedBytes() As Byte = Nothing

        Dim passphraseBytes As Byte() = Encoding.UTF8.GetBytes(pass)

        Dim saltBytes As Byte() = New Byte(7) {0, 0, 0, 0, 0, 0, 0, 0}

        Dim ms As New MemoryStream()
        Dim AES As New RijndaelManaged()
        AES.KeySize = 256
        AES.BlockSize = 128

        ' The password goes through SHA-256 first, and that 32-byte digest is then the PBKDF2
        ' password with an eight-zero-byte salt and 1000 iterations.
        passphraseBytes = SHA256.Create().ComputeHash(passphraseBytes)

        Dim key As New Rfc2898DeriveBytes(passphraseBytes, saltBytes, 1000)
        ' Key and IV come from one PBKDF2 stream: 256 / 8 = 32 bytes for the key, then the next
        ' 128 / 8 = 16 bytes for the IV, so this order must match in AES_DecryptBIN2.
        AES.Key = key.GetBytes(CType(AES.KeySize / 8, Integer))
        AES.IV = key.GetBytes(CType(AES.BlockSize / 8, Integer))

        AES.Mode = CipherMode.CBC

        Dim cs As New CryptoStream(ms, AES.CreateEncryptor(), CryptoStreamMode.Write)
        cs.Write(input, 0, input.Length)
        ' Closing flushes the final padded block into ms; reading ms before this would miss it.
        ' There is no Try here, so errors reach the caller.
        cs.Close()
        encryptedBytes = ms.ToArray()

        Return encryptedBytes
    End Function


    Public Function AES_Decrypt(ByVal input As String, ByVal pass As String) As String
        Dim AES As New System.Security.Cryptography.RijndaelManaged
        Dim Hash_AES As New System.Security.Cryptography.MD5CryptoServiceProvider
        Dim decrypted As String = ""
        Try
            Dim hash(31) As Byte
            Dim temp As Byte() = Hash_AES.ComputeHash(System.Text.ASCIIEncoding.ASCII.GetBytes(pass))
            Array.Copy(temp, 0, hash, 0, 16)
            Array.Copy(temp, 0, hash, 15, 16)
            AES.Key = hash
            AES.Mode = Security.Cryptography.CipherMode.ECB
            Dim AESDecrypter As System.Security.Cryptography.ICryptoTransform = AES.CreateDecryptor
            ' Input that is not Base64 throws here and, through the Catch, comes back unchanged.
            Dim Buffer As Byte() = Convert.FromBase64String(input)
            decrypted = System.Text.UTF8Encoding.UTF8.GetString(AESDecrypter.TransformFinalBlock(Buffer, 0, Buffer.Length))
            Return decrypted
        Catch ex As Exception
            Return input
        End Try
    End Function

    Public Function AES_DecryptBIN(ByVal input As Byte(), ByVal pass As String) As Byte()
        Dim AES As New System.Security.Cryptography.RijndaelManaged
        Dim Hash_AES As New System.Security.Cryptography.MD5CryptoServiceProvider
        Dim decrypted As Byte()
        Try
            Dim hash(31) As Byte
            Dim temp As Byte() = Hash_AES.ComputeHash(System.Text.UTF8Encoding.UTF8.GetBytes(pass))
            Array.Copy(temp, 0, hash, 0, 16)
            Array.Copy(temp, 0, hash, 15, 16)
            AES.Key = hash
            AES.Mode = Security.Cryptography.CipherMode.ECB
            Dim AESDecrypter As System.Security.Cryptography.ICryptoTransform = AES.CreateDecryptor
            ' A wrong password or truncated input usually fails padding removal and gives Nothing.
            decrypted = AESDecrypter.TransformFinalBlock(input, 0, input.Length)
            Return decrypted
        Catch ex As Exception
            Return Nothing
        End Try
    End Function


    Public Function AES_DecryptBIN2(ByVal input() As Byte, ByVal pass As String) As Byte()
        Dim decryptedBytes() As Byte = Nothing

        Dim saltBytes As Byte() = New Byte(7) {0, 0, 0, 0, 0, 0, 0, 0}

        Dim ms As New MemoryStream()
        Dim AES As New RijndaelManaged()
        AES.KeySize = 256
        AES.BlockSize = 128

        Dim passphraseBytes = Encoding.UTF8.GetBytes(pass)
        passphraseBytes = SHA256.Create().ComputeHash(passphraseBytes)

        Dim key As New Rfc2898DeriveBytes(passphraseBytes, saltBytes, 1000)
        AES.Key = key.GetBytes(CType(AES.KeySize / 8, Integer))
        AES.IV = key.GetBytes(CType(AES.BlockSize / 8, Integer))

        AES.Mode = CipherMode.CBC

        ' Every setting mirrors AES_EncryptBIN2; any difference in hashing, salt, iteration count
        ' or key/IV order yields a different key.
        Dim cs As New CryptoStream(ms, AES.CreateDecryptor(), CryptoStreamMode.Write)
        cs.Write(input, 0, input.Length)
        ' Close processes the last block and strips padding; with a wrong password this typically
        ' throws CryptographicException, which is not caught here.
        cs.Close()
        decryptedBytes = ms.ToArray()

        Return decryptedBytes
    End Function


    Public Function HASH_SHA1(ByVal data As String) As String
        Dim sha As New System.Security.Cryptography.SHA1Managed
        Dim hashValue() As Byte
        Dim oText() As Byte
        Dim returnvalue As String

        oText = System.Text.UTF8Encoding.UTF8.GetBytes(data)
        hashValue = sha.ComputeHash(oText)
        ' BitConverter gives dash-separated uppercase pairs; removing the dashes leaves 40 hex
        ' characters for the 20-byte SHA-1 digest.
        returnvalue = BitConverter.ToString(hashValue).Replace("-", "")

        Return returnvalue
    End Function

End Module
