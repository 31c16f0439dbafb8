''' <summary>
''' Helpers for the upload service: the password hashes it checks, the random number that salts
''' them, and whether its address answers.
''' </summary>
Module DefaultMod
    Private ReadOnly Generator As New Random

    ''' <summary>
    ''' MD5 of the text's UTF-8 bytes as 32 lowercase hexadecimal digits.
    ''' </summary>
    Public Function GetMD5Hash(ByVal Value As String) As String
        Using Hasher As Security.Cryptography.MD5 = Security.Cryptography.MD5.Create()
            Return String.Concat(Hasher.ComputeHash(Text.Encoding.UTF8.GetBytes(Value)).Select(Function(B) B.ToString("x2")))
        End Using
    End Function

    ''' <summary>
    ''' A whole number from MinNumber up to, but not including, MaxNumber.
    ''' </summary>
    Public Function RandomNumber(ByVal MinNumber As Integer, ByVal MaxNumber As Integer) As Integer
        Return Generator.Next(MinNumber, MaxNumber)
    End Function

    ''' <summary>
    ''' True when the upload service's address answers within five seconds, whatever the answer.
    ''' </summary>
    Public Function GotInternet() As Boolean
        Try
            Dim Request As Net.WebRequest = Net.WebRequest.Create(My.Settings.ReturnForm52A_FileUpload_UploadXMLFile_Form52)
            Request.Timeout = 5000
            Request.GetResponse().Close()
            Return True
        Catch ex As Net.WebException When ex.Response IsNot Nothing
            ex.Response.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Module
