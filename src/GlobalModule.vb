''' <summary>
''' Returns a fixed literal turned into uppercase hex of its UTF-8 bytes, and builds a token from a
''' date number followed by the current time formatted in the current culture.
''' </summary>
Module GlobalModule
    ''' <summary>
    ''' パスワードを取得する。
    ''' </summary>
    Public Function mdlGetPassword() As String
        Dim PASS As String = "PASSWORD_PLACEHOLDER"
        PASS = System.BitConverter.ToString(System.Text.UTF8Encoding.UTF8.GetBytes(PASS)).Replace("-", "")
        Return PASS
    End Function


    ''' <summary>
    ''' 送信内容を作成する為のトークンを発行する。
    ''' </summary>
    Public Function getToken(ByVal issueDate As Date) As String
        ' Year*365 + Month*30 + Day, so year 1, month 1, day 1 gives 396.
        Dim token As String = CStr(issueDate.Year * 365 + issueDate.Month * 30 + issueDate.Day)
        token += DateTime.Now.ToString
        Return token
    End Function
End Module
