Imports System.IO
Public Class Loadfromfile


    ''' <summary>
    ''' The Function GetFileContents(sFullPath As String, ByRef ErrInfo As String) As String
    ''' Returns the Text of a file at a location specified by the parameter:
    ''' sFullPath. Pass a string, containing the file's path and name.  eg.-
    ''' s = GetFileContents( "c:\aoeu.txt", tmp ) returns the Text contained within the 
    ''' file named aoeu.txt
    ''' <remarks>
    ''' ErrInfo is not passed by value because ErrInfo will contain an error message if 
    ''' one occured in the file retreival process. ErrInfo should be empty upon entering the function
    ''' </remarks>
    ''' </summary>
    Public Shared Function GetFileContents(ByVal FullPath As String, _
    Optional ByRef ErrInfo As String = "") As String


        Dim strContents As String
        Dim objReader As StreamReader


        ' On failure the message is stored in ErrInfo and also returned as the contents, so a
        ' caller checks ErrInfo to tell the two apart.
        Try
            ' StreamReader uses a byte order mark if one is present, and otherwise reads the file
            ' as UTF-8.
            objReader = New StreamReader(FullPath)
            strContents = objReader.ReadToEnd()
            objReader.Close()
            Return strContents
        Catch Ex As Exception
            ErrInfo = Ex.Message
            Return ErrInfo
        End Try


    End Function

    ''' <summary>
    ''' Function SaveTextToFile(ByVal strData As String, ByVal FullPath As String, ByRef ErrInfo As String) As Boolean
    ''' 
    ''' Parameters:
    ''' ByVal strData As String   - The Text you want to save.  For example, the Text in a Textbox.
    ''' ByVal FullPath As String - The full path of the file to save the text to ( example: "c:\test.txt" )
    ''' ByRef ErrInfo As String     - Optional parameter - will contain information about an error if an error occurs
    ''' 
    ''' Returns: True on success, else False on error.
    ''' 
    ''' Purpose: Saves the text passed in the string variable strData to the file specified in strPath
    ''' </summary>
    Public Shared Function SaveTextToFile(ByVal strData As String, _
                                          ByVal FullPath As String, _
                                          Optional ByRef ErrInfo As String = "") _
                                           As Boolean
        Dim bAns As Boolean = False
        Dim objWriter As StreamWriter
        Try
            ' Creates the file or overwrites an existing one, writing UTF-8 without a byte order
            ' mark. A missing folder makes this throw, and the function returns False.
            objWriter = New StreamWriter(FullPath)
            objWriter.Write(strData)
            objWriter.Close()
            bAns = True
            Return bAns
        Catch Ex As Exception
            ErrInfo = Ex.Message
            Return False
        End Try


    End Function

End Class
