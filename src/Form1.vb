''' <summary>
''' Routes each button to a helper, using TextBox1 as the input and TextBox2 as the output. For the
''' file buttons both boxes hold paths. The text, hash and token buttons replace TextBox2's text
''' with the helper's result.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' The sender picks encrypt or decrypt, and CheckBox1 picks one of two binary formats. Any
    ''' failure, including a decrypt result of Nothing reaching WriteAllBytes, ends in a message box
    ''' titled with the form's caption.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click, Button2.Click
        Try
            Dim data As Byte() = File.ReadAllBytes(TextBox1.Text)
            Dim pass As String = mdlGetPassword()
            If sender Is Button1 Then
                data = If(CheckBox1.Checked, AES_EncryptBIN(data, pass), AES_EncryptBIN2(data, pass))
            Else
                data = If(CheckBox1.Checked, AES_DecryptBIN(data, pass), AES_DecryptBIN2(data, pass))
            End If
            File.WriteAllBytes(TextBox2.Text, data)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text)
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        TextBox2.Text = AES_Encrypt(TextBox1.Text, mdlGetPassword())
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        TextBox2.Text = AES_Decrypt(TextBox1.Text, mdlGetPassword())
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        TextBox2.Text = HASH_SHA1(TextBox1.Text)
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        TextBox2.Text = getToken(Today)
    End Sub
End Class
