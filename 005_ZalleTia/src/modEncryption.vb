Imports System.Security.Cryptography
Imports System.IO
Module modEncryption
    Friend Function EncryptString128Bit(vstrTextToBeEncrypted As String, vstrEncryptionKey As String) As String
        Dim bytValue() As Byte
        Dim bytKey() As Byte        'Byte array to hold our key
        Dim bytEncoded() As Byte = Nothing
        Dim bytIV() As Byte = {121, 241, 10, 1, 132, 74, 11, 39, 255, 91, 45, 78, 14, 211, 22, 62}
        Dim intLength As Integer
        Dim intRemaining As Integer
        Dim objMemoryStream As New MemoryStream
        Dim objCryptoStream As CryptoStream
        Dim objRijndaelManaged As RijndaelManaged

        'Remove null characters from the input; the key is made 32 characters long (256-bit) below
        vstrTextToBeEncrypted = StripNullCharacters(vstrTextToBeEncrypted)

        'Get bytes of input
        bytValue = System.Text.Encoding.ASCII.GetBytes(vstrTextToBeEncrypted.ToCharArray)

        intLength = Len(vstrEncryptionKey)

        If intLength >= 32 Then
            vstrEncryptionKey = Left(vstrEncryptionKey, 32)

        Else
            intLength = Len(vstrEncryptionKey)
            intRemaining = 32 - intLength
            vstrEncryptionKey = (vstrEncryptionKey & New String("X"c, intRemaining))
        End If

        bytKey = System.Text.Encoding.ASCII.GetBytes(vstrEncryptionKey.ToCharArray)
        objRijndaelManaged = New RijndaelManaged

        'Encrypt bytes into bytEncoded()
        Try
            objCryptoStream = New CryptoStream(objMemoryStream, _
               objRijndaelManaged.CreateEncryptor(bytKey, bytIV), _
               CryptoStreamMode.Write)
            objCryptoStream.Write(bytValue, 0, bytValue.Length)
            objCryptoStream.FlushFinalBlock()
            bytEncoded = objMemoryStream.ToArray
            objMemoryStream.Close()
            objCryptoStream.Close()
        Catch
        End Try

        Return Convert.ToBase64String(bytEncoded)
    End Function
    Friend Function DecryptString128Bit(vstrStringToBeDecrypted As String, vstrDecryptionKey As String) As String
        Dim bytDataToBeDecrypted() As Byte
        Dim bytTemp() As Byte
        Dim bytIV() As Byte = {121, 241, 10, 1, 132, 74, 11, 39, 255, 91, 45, 78, 14, 211, 22, 62}
        Dim objRijndaelManaged As New RijndaelManaged

        'Get the encrypted bytes from the Base64 input
        bytDataToBeDecrypted = Convert.FromBase64String(vstrStringToBeDecrypted)

        Dim objMemoryStream As MemoryStream
        Dim objCryptoStream As CryptoStream
        Dim bytDecryptionKey() As Byte
        Dim intLength As Integer
        Dim intRemaining As Integer

        'Make sure the key is 32 characters long (256-bit)
        intLength = Len(vstrDecryptionKey)
        If intLength >= 32 Then
            vstrDecryptionKey = Left(vstrDecryptionKey, 32)
        Else
            intLength = Len(vstrDecryptionKey)
            intRemaining = 32 - intLength
            vstrDecryptionKey = vstrDecryptionKey & New String("X"c, intRemaining)
        End If

        bytDecryptionKey = System.Text.Encoding.ASCII.GetBytes(vstrDecryptionKey.ToCharArray)
        ReDim bytTemp(bytDataToBeDecrypted.Length)
        objMemoryStream = New MemoryStream(bytDataToBeDecrypted)

        Try

            'Create the stream that will be used to read the encrypted data
            'It takes 3 arguments like this:
            'data stream, decryptor to perform the operation, stream mode identifying the stream is for reading (from other stream)
            'This is in contrast to the encrypting function that is writing (to other stream.)
            objCryptoStream = New CryptoStream(objMemoryStream, _
                objRijndaelManaged.CreateDecryptor(bytDecryptionKey, bytIV), _
                CryptoStreamMode.Read)
            'Read the CryptoStream (ie, decrypt the data) to the byte array, bytTemp
            objCryptoStream.Read(bytTemp, 0, bytTemp.Length)
            If objCryptoStream.CanWrite Then objCryptoStream.FlushFinalBlock()
            'Close the streams
            objMemoryStream.Close()
            objCryptoStream.Close()
        Catch
        End Try

        'Strip off the empty bytes
        Return StripNullCharacters(System.Text.Encoding.ASCII.GetString(bytTemp))

    End Function
    Public Function StripNullCharacters(ByVal vstrStringWithNulls As String) As String
        Dim intPosition As Integer
        Dim strStringWithoutNulls As String

        intPosition = 1
        strStringWithoutNulls = vstrStringWithNulls
        Do While intPosition > 0
            intPosition = InStr(intPosition, strStringWithoutNulls, vbNullChar)
            If intPosition > 0 Then
                strStringWithoutNulls = Left(strStringWithoutNulls, intPosition - 1) & _
                   Right(strStringWithoutNulls, Len(strStringWithoutNulls) - intPosition)
            End If
            If intPosition > strStringWithoutNulls.Length Then
                Exit Do
            End If
        Loop
        Return strStringWithoutNulls
    End Function
End Module
