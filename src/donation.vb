''' <summary>
''' Shared helpers read a whole text file into a string and write an integer's text to a file,
''' reporting failure through the return value instead of throwing.
''' </summary>
Public Class donation
  'Read a File into a string 
  'Similar to VB6's NOT OBSOLETE FileSystemObject.GetFile(FilePath).ReadAll 

  Public Shared Function GetFileContents(ByVal FullPath As String,
         Optional ByRef ErrInfo As String = "") As String

    Dim strContents As String
    Dim objReader As System.IO.StreamReader

    Try

      objReader = New System.IO.StreamReader(FullPath)
      strContents = objReader.ReadToEnd()
      objReader.Close()

      Return strContents
    Catch Ex As Exception
      ErrInfo = Ex.Message
      ' The error message is both stored in ErrInfo and returned in place of the file contents.
      Return ErrInfo
    End Try
  End Function
  Public Shared Function SaveTextToFile(
  ByVal strData As Integer,
  ByVal FullPath As String) As Object
    Dim bAns As Boolean = False
    Dim objReader As System.IO.StreamWriter

    Try
      objReader = New System.IO.StreamWriter(FullPath)

      ' Write(Integer) writes the number's decimal text, not its binary bytes.
      objReader.Write(strData)
      objReader.Close()
      bAns = True
    Catch Ex As Exception
      Return Ex
    End Try

    Return bAns
  End Function
End Class
