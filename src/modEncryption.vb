Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Encrypts and decrypts ASCII strings with Triple DES in ECB mode, carrying cipher text as Base64.
''' The key is the MD5 hash of the password text written backwards.
''' </summary>
Module modEncryption

    Public Function EncryptTripleDES(ByVal sIn As String, ByVal sKey As String) As String
        On Error Resume Next
        Dim des As New TripleDESCryptoServiceProvider
        Dim hashMD5 As New MD5CryptoServiceProvider
        Dim desdencrypt As ICryptoTransform
        Dim inputbuffer As Byte()

        ' Both directions reverse the password the same way, so a string encrypted here decrypts
        ' only with the same password.
        sKey = ScrambleKey(sKey)

        ' MD5 yields 16 bytes, which is a valid two-key Triple DES key size.
        des.Key = hashMD5.ComputeHash( _
            ASCIIEncoding.ASCII.GetBytes(sKey))
        des.Mode = CipherMode.ECB

        desdencrypt = des.CreateEncryptor()
        inputbuffer = ASCIIEncoding.ASCII.GetBytes(sIn)

        Return Convert.ToBase64String( _
            desdencrypt.TransformFinalBlock( _
                inputbuffer, _
                0, _
                inputbuffer.Length))
    End Function
    Public Function DecryptTripleDES(ByVal sOut As String, ByVal sKey As String) As String
        ' With On Error Resume Next, a failure such as non-Base64 input skips ahead, and the
        ' function returns Nothing because sOutput is never set.
        On Error Resume Next
        Dim des As New TripleDESCryptoServiceProvider
        Dim hashMD5 As New MD5CryptoServiceProvider
        Dim desdencrypt As ICryptoTransform
        Dim inputbuff As Byte()
        Dim sOutput As String
        sKey = ScrambleKey(sKey)

        des.Key = hashMD5.ComputeHash( _
            ASCIIEncoding.ASCII.GetBytes(sKey))
        des.Mode = CipherMode.ECB
        desdencrypt = des.CreateDecryptor()
        inputbuff = Convert.FromBase64String(sOut)

        sOutput = ASCIIEncoding.ASCII.GetString( _
            desdencrypt.TransformFinalBlock( _
                inputbuff, 0, inputbuff.Length))

        Return sOutput
    End Function

    Private Function ScrambleKey(ByVal v_strKey As String) As String
        On Error Resume Next
        Dim strBuilder As New StringBuilder()

        Dim intLen As Integer
        Dim srtClueN As String
        ' Walks the key from its last character to its first, so "abc" becomes "cba".
        For counter As Integer = 1 To v_strKey.Length
            intLen = v_strKey.Length - counter + 1
            srtClueN = Mid$(v_strKey, intLen, 1)
            strBuilder.Append((srtClueN))
        Next
        ScrambleKey = strBuilder.ToString()

        Return strBuilder.ToString()
    End Function
End Module
