''' <summary>
''' Drives Form1 by filling TextBox1, clicking a button and reading TextBox2. File tests round-trip
''' a temporary file in both formats, and the helpers' decrypt error results are checked by calling
''' them directly.
''' </summary>
Public Class Form1Tests

    ''' <summary>
    ''' PerformClick raises Click only when the button can be selected, so callers must show the
    ''' form first.
    ''' </summary>
    Private Function Click(f As Form1, button As System.Windows.Forms.Button, input As String) As String
        f.TextBox1.Text = input
        button.PerformClick()
        Return f.TextBox2.Text
    End Function

    Private Function FileRoundTrip(oldFormat As Boolean) As Byte()
        Dim source As String = Path.GetTempFileName()
        Dim plain As Byte() = {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17}
        File.WriteAllBytes(source, plain)
        Using f As New Form1
            f.Show()
            ' The same checkbox state governs both clicks, so decryption reads the format that
            ' encryption wrote.
            f.CheckBox1.Checked = oldFormat
            ' TextBox2 is the handler's output path, so it is reset before each click.
            f.TextBox2.Text = source & ".enc"
            Click(f, f.Button1, source)
            f.TextBox2.Text = source & ".dec"
            Click(f, f.Button2, source & ".enc")
        End Using
        Dim encrypted As Byte() = File.ReadAllBytes(source & ".enc")
        Assert.NotEqual(plain, encrypted)
        Assert.Equal(plain, File.ReadAllBytes(source & ".dec"))
        Return encrypted
    End Function

    <Fact>
    Public Sub StartOpensMyApplication()
        Assert.Equal("MusicFileComposer.My.MyApplication", GetType(Form1).Assembly.EntryPoint.DeclaringType.FullName)
    End Sub

    <Fact>
    Public Sub FileButtonsRoundTripInBothFormats()
        ' Both formats must round-trip, and the same plaintext must yield different bytes in each
        ' format.
        Assert.NotEqual(FileRoundTrip(False), FileRoundTrip(True))
    End Sub

    <Fact>
    Public Sub TextButtons()
        Using f As New Form1
            f.Show()
            Dim encrypted As String = Click(f, f.Button3, "Hello, music")
            Assert.NotEqual("Hello, music", encrypted)
            Assert.Equal("Hello, music", Click(f, f.Button4, encrypted))
            ' Non-ASCII text must survive the round trip.
            Assert.Equal("音楽ファイル", Click(f, f.Button4, Click(f, f.Button3, "音楽ファイル")))
            ' This is the standard SHA-1 test vector for "abc", expected as uppercase hex.
            Assert.Equal("A9993E364706816ABA3E25717850C26C9CD0D89D", Click(f, f.Button5, "abc"))
            ' Only the token's prefix is fixed: Year*365 + Month*30 + Day for today.
            Assert.StartsWith(CStr(Today.Year * 365 + Today.Month * 30 + Today.Day), Click(f, f.Button6, ""))
        End Using
    End Sub

    <Fact>
    Public Sub DecryptErrorPaths()
        ' Input that is not base64 comes back unchanged instead of throwing.
        Assert.Equal("not base64!", AES_Decrypt("not base64!", mdlGetPassword()))
        Assert.Null(AES_DecryptBIN(New Byte() {1, 2, 3}, mdlGetPassword()))
        Dim encrypted As Byte() = AES_EncryptBIN2(New Byte() {1, 2, 3}, "another")
        ' A wrong password in the second format throws rather than returning Nothing.
        Assert.Throws(Of CryptographicException)(Function() AES_DecryptBIN2(encrypted, mdlGetPassword()))
    End Sub
End Class
