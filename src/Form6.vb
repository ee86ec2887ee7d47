''' <summary>
''' When the form closes, the text in TextBox1 is written to CuiFfmpegError.log in a CuiFfmpeg
''' folder under the user's Documents folder, which is created if needed; earlier log contents are
''' overwritten and the text is encoded as Shift_JIS.
''' </summary>
Public Class Form6


    Private Sub Form6_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim personalFolder As String =
            Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        Dim CuiFfmpegFolder As String = personalFolder & "\CuiFfmpeg"


        If File.Exists(CuiFfmpegFolder) Then
        Else
            IO.Directory.CreateDirectory(CuiFfmpegFolder)
        End If
        Dim filename As String
        filename = CuiFfmpegFolder & "\CuiFfmpegError.log"


        Dim writer As StreamWriter = New StreamWriter(filename, False, System.Text.Encoding.GetEncoding("shift_jis"))

        writer.WriteLine(TextBox1.Text)

        '閉じる
        writer.Close()
    End Sub

End Class
