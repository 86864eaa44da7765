Imports System
Imports System.Security
Imports System.Security.Cryptography
Imports System.Text

Public Class encrypt
  ''' <summary>
  ''' Both methods must share this 8-byte IV, which is one TripleDES block.
  ''' </summary>
  Private Shared lbtVector() As Byte = {&HF0, &H3, &H2D, &H1D, 0, &H4C, &HAD, &H3B}
  ''' <summary>
  ''' This string is hashed with MD5 into a 16-byte TripleDES key on every call, so encryption and
  ''' decryption derive the same key.
  ''' </summary>
  Private Shared lscryptoKey As String = "ChangeThisToWhatAMesa?!"

  ''' <summary>
  ''' Reverses psEncrypt by Base64-decoding the input, decrypting it with the same MD5-derived key
  ''' and IV, and reading the result as ASCII; any failure, including bad Base64 or bad padding, is
  ''' rethrown as a CryptographicException.
  ''' </summary>
  Public Shared Function psDecrypt(ByVal sQueryString As String) As String
    Dim dcryptbytes() As Byte
    Dim lodesCryptor As New TripleDESCryptoServiceProvider()
    Dim loMD5 As New MD5CryptoServiceProvider

    Try
      dcryptbytes = Convert.FromBase64String(sQueryString)

      lodesCryptor.Key = loMD5.ComputeHash(ASCIIEncoding.ASCII.GetBytes(lscryptoKey))
      lodesCryptor.IV = lbtVector

      Return ASCIIEncoding.ASCII.GetString(lodesCryptor.CreateDecryptor().TransformFinalBlock(dcryptbytes, 0, dcryptbytes.Length))
    Catch ex As Exception
      Throw New CryptographicException("Cant decrypt plain text", ex)
    Finally
      ' Clear releases the provider resources whether or not decryption succeeded.
      lodesCryptor.Clear()
      loMD5.Clear()

      lodesCryptor = Nothing
      loMD5 = Nothing
    End Try

  End Function

  Public Shared Function psEncrypt(ByVal sInputVal As String) As String
    Dim bytesToEncrypt() As Byte
    Dim lodesCryptor As New TripleDESCryptoServiceProvider()
    Dim loMD5 As New MD5CryptoServiceProvider
    Try
      ' ASCII encoding turns any non-ASCII character into '?', so such text does not survive a
      ' round trip.
      bytesToEncrypt = ASCIIEncoding.ASCII.GetBytes(sInputVal)

      lodesCryptor.Key = loMD5.ComputeHash(ASCIIEncoding.ASCII.GetBytes(lscryptoKey))
      lodesCryptor.IV = lbtVector

      sInputVal = Convert.ToBase64String(lodesCryptor.CreateEncryptor().TransformFinalBlock(bytesToEncrypt, 0, bytesToEncrypt.Length))
      Return sInputVal
    Catch ex As CryptographicException
      Throw ex
    Catch ex As FormatException
      Throw ex
    Catch ex As Exception
      Throw ex
    Finally
      lodesCryptor.Clear()
      loMD5.Clear()

      lodesCryptor = Nothing
      loMD5 = Nothing
    End Try
  End Function
End Class
