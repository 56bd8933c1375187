Imports System.Security.Cryptography
Imports System.IO
''' <summary>
''' Shared state and file encryption helpers. Public fields carry license details, the local MAC
''' address and the requested email between forms. EncryptFile and DecryptFile apply DES to whole
''' files, using the ASCII bytes of one key string as both key and IV.
''' </summary>
Module Module1

    Private Const sSecretKey As String = "CHANGEME"

    Public CMD As String
    Public BeldeTec_FileSupervisor_Version As String

    Public Sub EncryptFile(ByVal sInputFilename As String, ByVal sOutputFilename As String, ByVal sKey As String)
        Dim fsInput As New System.IO.FileStream(sInputFilename, FileMode.Open, FileAccess.Read)
        Dim fsOutput As New System.IO.FileStream(sOutputFilename, FileMode.Create, FileAccess.Write)
        Dim DES As New System.Security.Cryptography.DESCryptoServiceProvider()
        Dim cryptoStream As CryptoStream
        ' DES accepts only an 8-byte key and IV, so sKey must be exactly eight ASCII characters or
        ' this assignment throws.
        DES.Key = System.Text.ASCIIEncoding.ASCII.GetBytes(sKey)
        DES.IV = System.Text.ASCIIEncoding.ASCII.GetBytes(sKey)
        Dim desencrypt As ICryptoTransform = DES.CreateEncryptor()
        cryptoStream = New CryptoStream(fsOutput, desencrypt, CryptoStreamMode.Write)
        ' The whole input is read into memory; an empty file gives a zero-length array and the
        ' output holds only one padding block.
        Dim bytearrayinput(fsInput.Length - 1) As Byte
        fsInput.Read(bytearrayinput, 0, bytearrayinput.Length)
        fsInput.Close()
        cryptoStream.Write(bytearrayinput, 0, bytearrayinput.Length)
        ' Closing the crypto stream writes the final padded block and also closes fsOutput.
        cryptoStream.Close()
    End Sub

    Public Sub DecryptFile(ByVal sInputFilename As String, ByVal sOutputFilename As String, ByVal sKey As String)

        Dim DES As New System.Security.Cryptography.DESCryptoServiceProvider()

        DES.Key = System.Text.ASCIIEncoding.ASCII.GetBytes(sKey)
        DES.IV = System.Text.ASCIIEncoding.ASCII.GetBytes(sKey)

        Dim fsread As New System.IO.FileStream(sInputFilename, FileMode.Open, FileAccess.Read)

        Dim desdecrypt As ICryptoTransform = DES.CreateDecryptor()
        Dim cryptostreamDecr As New CryptoStream(fsread, desdecrypt, CryptoStreamMode.Read)

        ' The decrypted bytes pass through StreamReader and StreamWriter, so the output is written
        ' as re-encoded text.
        Dim fsDecrypted As New StreamWriter(sOutputFilename)
        fsDecrypted.Write(New StreamReader(cryptostreamDecr).ReadToEnd)
        fsDecrypted.Flush()
        fsDecrypted.Close()
    End Sub

    ''' <summary>
    ''' Form3 compares this against its two known product strings to choose its layout.
    ''' </summary>
    Public LICENSE_Product_ID As String
    Public LICENSE_Serial_Number As String
    Public LICENSE_Company_Name As String
    Public LICENSE_Email_Address As String
    Public LICENSE_MAC_Address As String
    Public LOCAL_MAC_Address As String
    Public REQUEST_Email_Address As String

End Module
