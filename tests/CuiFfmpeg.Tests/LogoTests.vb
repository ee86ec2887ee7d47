Imports CuiFfmpeg

Public Class LogoTests

    Private Shared Function OpenLogoTool(station As String) As Form4
        Queue({Video("logo", True), station})
        Forms.Form1.Button3.PerformClick()
        Dim f4 = Forms.Form4
        WaitStill(f4.VlcControl1, f4.Timer1, f4.Timer2, f4.Timer4)
        Return f4
    End Function

    Private Shared Sub StepLogoTool(f4 As Form4, seconds As Integer)
        f4.NumericUpDown2.Value = seconds
        f4.Button5.PerformClick()
        WaitStill(f4.VlcControl1, f4.Timer2, f4.Timer4)
    End Sub

    ''' <summary>
    ''' Drags a selection around the logo over Form5, runs ロゴ抽出 on two frames that show the logo
    ''' and saves it. Returns the selection in screen coordinates and the logo box inside it.
    ''' </summary>
    Private Shared Function MakeLogo(f4 As Form4) As Rectangle()
        StepLogoTool(f4, 6)
        Dim video = f4.VlcControl1.RectangleToScreen(f4.VlcControl1.ClientRectangle)
        Dim scale = video.Width / 480
        Dim logo As New Rectangle(video.X + CInt(400 * scale), video.Y + CInt(20 * scale), CInt(50 * scale), CInt(30 * scale))
        Dim selection = Rectangle.Inflate(logo, 8, 8)
        f4.Button2.PerformClick()
        WaitFor(Function() Application.OpenForms.OfType(Of Form5)().Any(Function(f) f.Visible))
        Xdotool($"mousemove {selection.Left} {selection.Top} mousedown 1")
        Xdotool($"mousemove {selection.Right - 9} {selection.Bottom - 9}")
        Xdotool($"mousemove {selection.Right} {selection.Bottom}")
        Xdotool("mouseup 1")
        WaitFor(Function() Not Application.OpenForms.OfType(Of Form5)().Any())
        Pump(500)
        f4.Button3.PerformClick()
        StepLogoTool(f4, 2)
        f4.Button3.PerformClick()
        f4.Button1.PerformClick()
        Return {selection, New Rectangle(8, 8, logo.Width, logo.Height)}
    End Function

    <Fact>
    Public Sub LogoToolSavesTheEdgePointsOfTheSelectedLogo()
        OnUi(Sub()
                 Dim f4 = OpenLogoTool("TESTTV")
                 f4.Button1.PerformClick()
                 Assert.Equal({"ロゴを選択してください"}, Messages)

                 Dim made = MakeLogo(f4)
                 Dim selection = made(0), box = made(1)
                 Assert.Equal({"ロゴを選択してください", "保存しました"}, Messages)
                 Dim lines = File.ReadAllLines(Home & "/CuiFfmpeg_vlc/TESTTV.lgo")
                 Assert.Equal({CStr(selection.X - f4.Left), CStr(selection.Y - f4.Top), CStr(selection.Width), CStr(selection.Height)}, lines.Take(4))
                 Dim points = Enumerable.Range(0, (lines.Length - 4) \ 2).Select(Function(i) New Point(CInt(lines(4 + 2 * i)), CInt(lines(5 + 2 * i)))).ToList()
                 Assert.True(points.Count > 100, points.Count.ToString())
                 Dim outer = Rectangle.Inflate(box, 3, 3), inner = Rectangle.Inflate(box, -7, -7)
                 Assert.All(points, Sub(p) Assert.True(outer.Contains(p) AndAlso Not inner.Contains(p), p.ToString()))
             End Sub)
    End Sub

    <Fact>
    Public Sub CmCutAddsARowForTheStretchThatShowsTheLogo()
        OnUi(Sub()
                 Dim f4 = OpenLogoTool("TESTTV")
                 MakeLogo(f4)
                 f4.Close()
                 Dim f3 = OpenCutEditor()
                 f3.Button10.PerformClick()
                 WaitFor(Function() Messages.Contains("データの最後です"), 180)
                 Assert.Equal(1, f3.DataGridView1.RowCount)
                 Assert.InRange(TimeSpan.Parse(CStr(f3.DataGridView1(1, 0).Value)).TotalSeconds, 1, 5)
                 Assert.InRange(TimeSpan.Parse(CStr(f3.DataGridView1(2, 0).Value)).TotalSeconds, 11, 15)
             End Sub)
    End Sub

    <Fact>
    Public Sub CmCutEndsWhenTheLastStepWouldPlayPastTheEnd()
        OnUi(Sub()
                 Queue({Video("logo", True), "TESTTV"})
                 File.WriteAllLines(Home & "/CuiFfmpeg_vlc/TESTTV.lgo", {"0", "0", "20", "20", "10", "10"})
                 Dim f3 = OpenCutEditor()
                 f3.VlcControl1.VlcMediaPlayer.Time = f3.VlcControl1.VlcMediaPlayer.Length - 2050
                 f3.Button10.PerformClick()
                 WaitFor(Function() Messages.Contains("データの最後です"), 5)
             End Sub)
    End Sub

    <Fact>
    Public Sub ContinuousCmCutSavesEachFileAndGoesOn()
        OnUi(Sub()
                 Dim f4 = OpenLogoTool("TESTTV")
                 MakeLogo(f4)
                 f4.Close()
                 Dim f1 = Forms.Form1
                 f1.DataGridView1.Rows.Add(Video("logo2", True), "", "TESTTV", "")
                 Dim f3 = OpenCutEditor()
                 f3.CheckBox3.Checked = True
                 f3.Button10.PerformClick()
                 WaitFor(Function() Messages.Contains("これ以上データがありません"), 240)
                 For Each name In {"logo", "logo2"}
                     Dim cut = File.ReadAllLines(OutDir & "/" & name & ".txt").Single()
                     Assert.InRange(TimeSpan.Parse(cut.Substring(cut.IndexOf("-ss ") + 4, 8)).TotalSeconds, 1, 5)
                     Assert.InRange(TimeSpan.Parse(cut.Substring(cut.IndexOf("-to ") + 4, 8)).TotalSeconds, 11, 15)
                 Next
                 Assert.Equal({"設定完了", "設定完了"}, {f1.DataGridView1(1, 0).Value, f1.DataGridView1(1, 1).Value})
             End Sub)
    End Sub

    <Fact>
    Public Sub MissingLogoIsLoggedToForm6AndItsLogFile()
        OnUi(Sub()
                 Queue({Video("rec", False), "NOLOGO"})
                 File.Delete(Home & "/CuiFfmpeg/CuiFfmpegError.log")
                 OpenCutEditor().Button10.PerformClick()
                 Assert.Equal({"データの最後です"}, Messages)
                 Assert.Contains("rec  「ロゴデータがありません", Forms.Form6.TextBox1.Text)
                 Forms.Form6.Close()
                 Assert.Contains("ロゴデータがありません", File.ReadAllText(Home & "/CuiFfmpeg/CuiFfmpegError.log", Text.Encoding.GetEncoding("shift_jis")))
             End Sub)
    End Sub
End Class
