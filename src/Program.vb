Module Program
    ' Form1's default instance is the main window, so Form3 and Form4 read the same queue.
    <STAThread>
    Sub Main()
        Application.Run(Form1)
    End Sub
End Module
