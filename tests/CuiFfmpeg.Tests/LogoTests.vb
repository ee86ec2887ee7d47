Imports CuiFfmpeg

''' <summary>
''' Tests Form4's logo capture and Form3's Button10 run, which adds rows for the stretch where the
''' saved logo shows; selections are made by moving the real pointer over Form5 with xdotool.
''' </summary>
Public Class LogoTests

    Private Shared Function OpenLogoTool(station As String) As Form4
        Queue({Video("logo", True), station})
        Forms.Form1.Button3.PerformClick()
        Dim f4 = Forms.Form4
        WaitStill(f4.VlcControl1, f4.Timer1, f4.Timer2, f4.Timer4)
        Return f4
    End Function

    Private Shared Sub StepLogoTool(f4 As Form4, seconds As Integer)
        ' NumericUpDown2 sets the step in seconds, so the player ends up that many seconds further
        ' on.
        f4.NumericUpDown2.Value = seconds
        f4.Button5.PerformClick()
        WaitStill(f4.VlcControl1, f4.Timer2, f4.Timer4)
    End Sub

    ''' <summary>
    ''' Presses ロゴ選択 and drags over Form5 from pressAt to releaseAt, by way of a point 9 pixels
    ''' short of it; a click where both are the same.
    ''' </summary>
    Private Shared Sub Drag(f4 As Form4, pressAt As Point, releaseAt As Point)
        f4.Button2.PerformClick()
        WaitFor(Function() Application.OpenForms.OfType(Of Form5)().Any(Function(f) f.Visible))
        Xdotool($"mousemove {pressAt.X} {pressAt.Y} mousedown 1")
        If pressAt <> releaseAt Then
            ' The pointer reaches the release point through a second move 9 pixels short of it, so
            ' two motions happen while the button is down.
            Xdotool($"mousemove {releaseAt.X - 9} {releaseAt.Y - 9}")
            Xdotool($"mousemove {releaseAt.X} {releaseAt.Y}")
        End If
        Xdotool("mouseup 1")
        WaitFor(Function() Not Application.OpenForms.OfType(Of Form5)().Any())
    End Sub

    ''' <summary>
    ''' Drags a selection around the logo over Form5, runs ロゴ抽出 on two frames that show the logo
    ''' and saves it. Returns the selection in screen coordinates and the logo box inside it.
    ''' </summary>
    Private Shared Function MakeLogo(f4 As Form4) As Rectangle()
        ' 6 s lies inside the 4-12 s window in which the white box shows.
        StepLogoTool(f4, 6)
        Dim video = f4.VlcControl1.RectangleToScreen(f4.VlcControl1.ClientRectangle)
        ' Maps video pixels to screen pixels, taking the video as filling the control's width;
        ' with a 960 pixel wide control the scale is 2, and the box starts 800 pixels in and is
        ' 100 wide.
        Dim scale = video.Width / 480
        Dim logo As New Rectangle(video.X + CInt(400 * scale), video.Y + CInt(20 * scale), CInt(50 * scale), CInt(30 * scale))
        ' An 8 pixel margin on every side puts the box at 8, 8 inside the selection, which the
        ' returned second rectangle records.
        Dim selection = Rectangle.Inflate(logo, 8, 8)
        Drag(f4, selection.Location, New Point(selection.Right, selection.Bottom))
        ' No frame drawn during the drag is left in the capture of the plain overlay.
        Dim shot = CType(f4.PictureBox1.Image, Bitmap), plain = shot.GetPixel(shot.Width \ 2, shot.Height \ 2)
        Assert.True(Enumerable.Range(0, shot.Width * shot.Height).All(Function(k) shot.GetPixel(k Mod shot.Width, k \ shot.Width) = plain))
        Pump(500)
        ' ロゴ抽出 runs on the frame at 6 s and, after a 2 s step, on the one at 8 s; both show the
        ' box, and Button1 then saves.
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
                 ' Saving before any selection is refused with the quoted message.
                 f4.Button1.PerformClick()
                 Assert.Equal({"ロゴを選択してください"}, Messages)

                 Dim made = MakeLogo(f4)
                 Dim selection = made(0), box = made(1)
                 Assert.Equal({"ロゴを選択してください", "保存しました"}, Messages)
                 Dim lines = File.ReadAllLines(Home & "/CuiFfmpeg_vlc/TESTTV.lgo")
                 ' The .lgo file starts with the selection's X and Y relative to the form's top
                 ' left corner, then its width and height; the edge points follow as x, y pairs,
                 ' one value per line.
                 Assert.Equal({CStr(selection.X - f4.Left), CStr(selection.Y - f4.Top), CStr(selection.Width), CStr(selection.Height)}, lines.Take(4))
                 Dim points = Enumerable.Range(0, (lines.Length - 4) \ 2).Select(Function(i) New Point(CInt(lines(4 + 2 * i)), CInt(lines(5 + 2 * i)))).ToList()
                 Assert.True(points.Count > 100, points.Count.ToString())
                 ' The points must lie on the box's outline: at most 3 pixels outside it and no
                 ' more than 7 pixels inside, which leaves room for the drawn border's width after
                 ' scaling.
                 Dim outer = Rectangle.Inflate(box, 3, 3), inner = Rectangle.Inflate(box, -7, -7)
                 Assert.All(points, Sub(p) Assert.True(outer.Contains(p) AndAlso Not inner.Contains(p), p.ToString()))
             End Sub)
    End Sub

    <Fact>
    Public Sub LogoSelectionIgnoresClicksAndBackwardDragsAndTakesLargeAreas()
        OnUi(Sub()
                 Dim f4 = OpenLogoTool("BUSYTV")
                 Dim corner = New Point(f4.Left + 300, f4.Top + 200)
                 ' A click and a drag up and to the left both leave no selection, so extraction is
                 ' refused and Label3 still shows 0.
                 Drag(f4, corner, corner)
                 Drag(f4, corner, New Point(corner.X - 100, corner.Y - 80))
                 f4.Button3.PerformClick()
                 Assert.Equal({"ロゴが選択されていません"}, Messages)
                 Assert.Equal("0", f4.Label3.Text)

                 ' A checkerboard gives far more edge points than a logo.
                 Dim board As New Bitmap(400, 300)
                 For k = 0 To 400 * 300 - 1
                     board.SetPixel(k Mod 400, k \ 400, If(((k Mod 400) \ 8 + k \ 400 \ 8) Mod 2 = 0, Color.Black, Color.White))
                 Next
                 ' A borderless form showing the board is laid over Form4, so the selection covers
                 ' it.
                 Using busy As New Form With {.FormBorderStyle = FormBorderStyle.None, .StartPosition = FormStartPosition.Manual,
                     .Bounds = New Rectangle(f4.Left + 20, f4.Top + 20, 400, 300), .BackgroundImage = board}
                     busy.Show()
                     Pump(300)
                     Drag(f4, New Point(busy.Left + 10, busy.Top + 10), New Point(busy.Right - 10, busy.Bottom - 10))
                     Pump(300)
                     f4.Button3.PerformClick()
                 End Using
                 f4.Button1.PerformClick()
                 Assert.True(File.ReadAllLines(Home & "/CuiFfmpeg_vlc/BUSYTV.lgo").Length > 4 + 2 * 10001)
                 Drag(f4, corner, corner)
                 ' Label3 matches the last selection's width: the board drag ran from 10 pixels
                 ' inside the left edge to 10 pixels inside the right, 400 - 20 = 380, and the
                 ' final click leaves it unchanged.
                 Assert.Equal("380", f4.Label3.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub CmCutAddsARowForTheStretchThatShowsTheLogo()
        OnUi(Sub()
                 Dim f4 = OpenLogoTool("TESTTV")
                 MakeLogo(f4)
                 f4.Close()
                 Dim f3 = OpenCutEditor()
                 ' A margin longer than the time before the logo shows pulls the start to 0.
                 Forms.Form1.NumericUpDown6.Value = 6
                 f3.Button10.PerformClick()
                 ' The run ends with the quoted message; the long timeout covers playing through
                 ' the whole video.
                 WaitFor(Function() Messages.Contains("データの最後です"), 180)
                 Assert.Equal(1, f3.DataGridView1.RowCount)
                 ' The box shows from 4 s, so a 6 s margin would start before 0 and is held at
                 ' 00:00:00; the end falls a few seconds after the box goes at 12 s.
                 Assert.Equal("00:00:00", f3.DataGridView1(1, 0).Value)
                 Assert.InRange(TimeSpan.Parse(CStr(f3.DataGridView1(2, 0).Value)).TotalSeconds, 15, 19)
                 ' The rows found can be added to by hand.
                 f3.Button3.PerformClick()
                 Assert.Equal(2, f3.DataGridView1.RowCount)
             End Sub)
    End Sub

    <Fact>
    Public Sub CmCutEndsWhenTheLastStepWouldPlayPastTheEnd()
        OnUi(Sub()
                 Queue({Video("logo", True), "TESTTV"})
                 ' More than 5001 points, one of them next to the box's top left corner.
                 File.WriteAllLines(Home & "/CuiFfmpeg_vlc/TESTTV.lgo", {"0", "0", "20", "20"}.Concat(Enumerable.Repeat({"10", "10"}, 5001).SelectMany(Function(p) p)).Concat({"1", "1"}))
                 Dim f3 = OpenCutEditor()
                 ' Starts 2050 ms before the end, so the next step would pass the end and the run
                 ' must stop within 5 s.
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
                 ' CheckBox3 makes the run go on to the next queued file after saving each one.
                 f3.CheckBox3.Checked = True
                 f3.Button10.PerformClick()
                 WaitFor(Function() Messages.Contains("これ以上データがありません"), 240)
                 For Each name In {"logo", "logo2"}
                     Dim cut = File.ReadAllLines(OutDir & "/" & name & ".txt").Single()
                     ' Reads the 8 character times after -ss and -to; around the box's 4-12 s
                     ' window, the start must fall between 1 and 5 s and the end between 11 and 15
                     ' s.
                     Assert.InRange(TimeSpan.Parse(cut.Substring(cut.IndexOf("-ss ") + 4, 8)).TotalSeconds, 1, 5)
                     Assert.InRange(TimeSpan.Parse(cut.Substring(cut.IndexOf("-to ") + 4, 8)).TotalSeconds, 11, 15)
                 Next
                 Assert.Equal({"設定完了", "設定完了"}, {f1.DataGridView1(1, 0).Value, f1.DataGridView1(1, 1).Value})
             End Sub)
    End Sub

    <Fact>
    Public Sub MissingLogoIsLoggedToForm6AndItsLogFile()
        OnUi(Sub()
                 Queue({Video("rec", False), "NOLOGO"}, {Video("rec2", False), "NOLOGO"})
                 File.Delete(Home & "/CuiFfmpeg/CuiFfmpegError.log")
                 Dim f3 = OpenCutEditor()
                 f3.Button10.PerformClick()
                 Assert.Equal({"データの最後です"}, Messages)
                 Assert.Contains("rec  「ロゴデータがありません", Forms.Form6.TextBox1.Text)

                 ' Continuous mode skips to the next file and stops after the last; the timer only
                 ' ends a run that would not stop.
                 f3.CheckBox3.Checked = True
                 Using guard As New Timer With {.Interval = 5000}
                     AddHandler guard.Tick, Sub() f3.CheckBox3.Checked = False
                     guard.Start()
                     f3.Button10.PerformClick()
                 End Using
                 ' Neither file has a logo, so the continuous run moves to rec2 and ends there
                 ' with the second quoted message.
                 Assert.Equal({"データの最後です", "これ以上データがありません"}, Messages)
                 Assert.Equal("rec2", f3.TextBox1.Text)
                 Assert.Contains("rec2  「ロゴデータがありません", Forms.Form6.TextBox1.Text)
                 Forms.Form6.Close()
                 ' The error log lives under CuiFfmpeg, not CuiFfmpeg_vlc, and is read as Shift
                 ' JIS.
                 Assert.Contains("ロゴデータがありません", File.ReadAllText(Home & "/CuiFfmpeg/CuiFfmpegError.log", Text.Encoding.GetEncoding("shift_jis")))
             End Sub)
    End Sub
End Class
