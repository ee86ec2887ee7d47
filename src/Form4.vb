''' <summary>
''' Lets the user step through the videos listed in Form1's grid, play each one muted in a VLC
''' control, and build a logo template from a rectangle of the screen laid over it. Each capture of
''' that rectangle is turned into grayscale and Canny edges, edge hits are added up per pixel in
''' Pixd, and pixels that were edges in more than the TrackBar1 share of captures are listed in
''' DoTT, drawn in red, and can be written to a .lgo file. The rectangle corners x, y, xd, yd are
''' rebuilt from the stored touch coordinates whenever the form moves. Timers drive playback: Timer1
''' waits for the media length, Timer2 pauses after a short burst, Timer3 tracks the position, and
''' Timer4 repeats Play until it takes, while kidouFlg blocks a new burst until the current one has
''' paused.
''' </summary>
Public Class Form4
    Public xa As Integer '暫定座標
    Public ya As Integer

    Public coxy As Integer = 0 '●位置
    Public xd As Integer    'ロゴ座標つまり四角
    Public yd As Integer
    ''' <summary>
    ''' x, y is the bottom-right screen corner of the capture rectangle and xd, yd the top-left;
    ''' Button3 needs x &gt; xd and y &gt; yd.
    ''' </summary>
    Public x As Integer '座標点 右下をロゴつまり四角とした場合は
    Public y As Integer
    Public xdj As Integer '画面タッチされたときの座標四角用
    Public ydj As Integer
    Public xj As Integer '座標点 右下をロゴつまり四角とした場合は
    Public yj As Integer
    Public flgg As Boolean = False
    ''' <summary>
    ''' Number of captures so far, counting the one in progress. Pixd divided by it gives the share
    ''' of captures in which a pixel was an edge.
    ''' </summary>
    Private KAISUU As Integer = 1
    ''' <summary>
    ''' Columns 1 and 2 hold x and y of each logo point inside the selection, and heicount is how
    ''' many rows are filled. Every pixel that Pixd counts fits.
    ''' </summary>
    Dim DoTT(1000 * 1000, 2) As Integer  '初期位置は横、高さ
    ''' <summary>
    ''' Edge-hit counter per bitmap position, kept across captures until shokisettei clears it.
    ''' Counts are matched by position only, so the rectangle has to stay the same size and place
    ''' between captures.
    ''' </summary>
    Dim Pixd(1000, 1000) As Integer
    ''' <summary>
    ''' Number of filled DoTT rows. Button1 writes exactly this many point pairs.
    ''' </summary>
    Dim heicount As Integer

    ''' <summary>
    ''' Form position subtracted in Form4_Move, so the touch coordinates keep matching the screen as
    ''' the form moves.
    ''' </summary>
    Public zahyouX As Integer
    Public zahyouY As Integer

    ''' <summary>
    ''' Index of the grid row being worked on. Button6 and Button7 keep it inside 0 to RowCount - 1.
    ''' </summary>
    Dim COUNTT As Integer = 0
    ''' <summary>
    ''' True from the start of a short playback burst until Timer2 pauses it. Wheel, Button4,
    ''' Button5 and the TrackBar2 seek refuse to start another burst while it is set.
    ''' </summary>
    Dim kidouFlg As Boolean = False

    Private Sub Form4_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '初期設定は

        Timer2.Interval = NumericUpDown4.Value * 10
        ' Timer2 runs NumericUpDown4 × 10 ms before pausing, so a value of 50 gives a 500 ms
        ' burst.
        shokisettei()
    End Sub

    ''' <summary>
    ''' Resets the selection, accumulated edge data and pictures, then loads grid row COUNTT if it
    ''' exists. It selects the row, copies column 2 into TextBox4 as the save name, starts muted
    ''' playback at the NumericUpDown3 rate, and starts Timer1 and Timer3.
    ''' </summary>
    Private Sub shokisettei()
        xa = 0 '暫定座標
        ya = 0

        coxy = 0 '●位置
        xd = 0    'ロゴ座標つまり四角
        yd = 0
        x = 0 '座標点 右下をロゴつまり四角とした場合は
        y = 0
        xdj = 0 '画面タッチされたときの座標四角用
        ydj = 0
        xj = 0 '座標点 右下をロゴつまり四角とした場合は
        yj = 0
        flgg = False
        KAISUU = 1
        ' Clearing Pixd and resetting KAISUU to 1 starts the edge vote from scratch for the new
        ' video.
        Array.Clear(DoTT, 0, DoTT.Length)
        Array.Clear(Pixd, 0, Pixd.Length)
        heicount = 0

        zahyouX = 0
        zahyouY = 0

        Label1.Text = "0"
        Label2.Text = "0"
        Label3.Text = "0"
        Label4.Text = "0"

        'クリア
        PictureBox1.Image = Nothing
        PictureBox2.Image = Nothing
        PictureBox3.Image = Nothing

        Dim sFilename As String
        Dim sFileName_body As String = ""
        Dim sFileName_ext As String
        Dim n As Integer
        Dim mm As Integer = -1

        If Form1.DataGridView1.RowCount > COUNTT Then
            Form1.DataGridView1.CurrentCell = Form1.DataGridView1.Rows.Item(COUNTT).Cells(0)
            TextBox4.Text = Form1.DataGridView1.Rows.Item(COUNTT).Cells(2).Value
            sFilename = Form1.DataGridView1.Rows.Item(COUNTT).Cells(0).Value

            Dim j As Integer
            n = sFilename.Length
            mm = 0


            ' Scans the path from the end. Characters after the last dot are skipped, and those
            ' between the dot and the previous backslash are prepended to the body. For
            ' "C:\v\abc.ts" the dot is found at j = 3, then 'c', 'b', 'a' are added and the
            ' backslash at j = 7 stops the loop, giving "abc".
            For j = 1 To n - 1
                If mm = 1 Then
                    If sFilename.Substring(n - j, 1) <> "\" Then
                        sFileName_body = sFilename.Substring(n - j, 1) & sFileName_body
                    Else
                        Exit For
                    End If
                End If


                ' The dot test comes after the append step, so the dot itself is never put into
                ' the body.
                If "." = sFilename.Substring(n - j, 1) Then
                    sFileName_ext = sFilename.Substring(n - j, j)
                    mm = 1

                End If
            Next

            ' When column 3 holds this status text, the file played is the .mp4 of the same base
            ' name in the Form1.TextBox16 folder; otherwise it is the path in column 0.
            If Form1.DataGridView1.Rows.Item(COUNTT).Cells(3).Value = "準備完了" Then
                VlcControl1.SetMedia(New System.IO.FileInfo(Form1.TextBox16.Text & "\" & sFileName_body & ".mp4"))
            Else
                VlcControl1.SetMedia(New System.IO.FileInfo(Form1.DataGridView1.Rows.Item(COUNTT).Cells(0).Value))
            End If
            VlcControl1.Play()
            VlcControl1.Audio.IsMute = True
            VlcControl1.Rate = NumericUpDown3.Value
            Timer1.Start()
            Timer3.Start()
            ' After an early exit, j points at the backslash, so the body becomes the folder part
            ' ("C:\v" in the example). If no backslash was met, the loop ends with j = n and the
            ' result is empty.
            sFileName_body = sFilename.Substring(0, n - j)
        End If

        '  sFileName_bodyにフォルダ名 sFileName_extに拡張子が入います。

    End Sub


    ''' <summary>
    ''' Polls until VLC reports a length. It then sizes TrackBar2 in whole seconds and shows the
    ''' duration; for example, 5,400,000 ms gives a maximum of 5400 and "01:30:00".
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        '長さを求める

        If VlcControl1.VlcMediaPlayer.Length > 0 Then
            TrackBar2.Maximum = VlcControl1.VlcMediaPlayer.Length / 1000
            TrackBar2.SmallChange = TrackBar2.Maximum / 10000
            Dim ts As New System.TimeSpan(0, 0, VlcControl1.VlcMediaPlayer.Length / 1000)
            Label17.Text = ts.ToString
            Timer1.Stop()
            ' Starting Timer2 lets the video run for one burst and then pause on a frame.
            Timer2.Start()

        End If
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'ロゴを保存


        If Label1.Text = "0" Then
            MsgBox("ロゴを選択してください")
            'エラーチェック
        ElseIf Label2.Text = "0" Then
            MsgBox("ロゴを選択してください")
            'エラーチェック
        ElseIf Label3.Text = "0" Then
            MsgBox("ロゴを選択してください")
            'エラーチェック
        ElseIf Label4.Text = "0" Then
            MsgBox("ロゴを選択してください")
            'エラーチェック
        ElseIf TextBox4.Text <> "" Then
            ' Writes to the CuiFfmpeg_vlc folder under My Documents, naming the file after
            ' TextBox4 and replacing any existing file of that name.
            Dim fn As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\CuiFfmpeg_vlc\" & TextBox4.Text & ".lgo"
            ' The file holds the four label values, then one x line and one y line for each DoTT
            ' point. Points are bitmap positions inside the capture, starting at 1.
            Dim sw As New System.IO.StreamWriter(fn, False, System.Text.Encoding.GetEncoding("shift_jis"))
            'StreamWriterオブジェクトを作成
            sw.WriteLine(Label1.Text)
            sw.WriteLine(Label2.Text)
            sw.WriteLine(Label3.Text)
            sw.WriteLine(Label4.Text)
            For m = 0 To heicount - 1
                sw.WriteLine(DoTT(m, 1))
                sw.WriteLine(DoTT(m, 2))
            Next

            sw.Close()
            MsgBox("保存しました")
            TextBox4.Text = ""
            'テキストボックス3を一度空にして、１つの0000.lgoを作成済みでないといけない
            'lgoの下にキャラクター抽出を追加することで自動抽出条件を付け加えることができる。
        Else
            MsgBox("放送局名がありません")
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Form5.Show()
    End Sub

    Public Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Width x - xd and height y - yd must both be positive before a bitmap can be made.
        If x - xd <= 0 Then
            MsgBox("ロゴが選択されていません")
        Else
            If y - yd <= 0 Then
                MsgBox("ロゴが選択されていません")
            Else
                'ロゴが選択されて、都合が良い。
                'ロゴを切り取って、PictureBox2に送る。
                'バックゴラウンドで上から下へ画面を回転する。
                'PictureBox1に画面を取り込む
                Dim sSampleBmp As New Bitmap(x - xd, y - yd)

                Dim g As Graphics = Graphics.FromImage(sSampleBmp)
                ' Copies the screen region whose top-left is at xd, yd into the bitmap, so
                ' whatever is on screen there, including the video, is captured.
                g.CopyFromScreen(New Point(xd, yd), New Point(0, 0), sSampleBmp.Size)
                g.Dispose()
                PictureBox1.Image?.Dispose()
                PictureBox1.Image = sSampleBmp
                PictureBox1.Update()

                ' These weights are the BT.709 luma coefficients used by AForge's grayscale
                ' filter.
                Dim Gray As New AForge.Imaging.Filters.Grayscale(0.2125, 0.7154, 0.0721)
                Dim grayImage As System.Drawing.Bitmap
                grayImage = Gray.Apply(sSampleBmp)
                PictureBox3.Image?.Dispose()
                PictureBox3.Image = grayImage
                Dim cannyParam1 As Integer = CInt(TextBox2.Text)
                Dim cannyParam2 As Integer = CInt(TextBox3.Text)
                ' Low and high Canny thresholds come from TextBox2 and TextBox3. CInt throws on
                ' non-numeric text and CByte throws above 255.
                Dim canny As New AForge.Imaging.Filters.CannyEdgeDetector(CByte(cannyParam1), CByte(cannyParam2))
                Dim cannyImage As System.Drawing.Bitmap
                cannyImage = canny.Apply(grayImage)

                PictureBox2.Image?.Dispose()
                PictureBox2.Image = cannyImage

                Dim i As Integer
                Dim j As Integer


                Dim bcolor As Color
                Dim dColor As Color
                Dim dOrg As Double
                Dim SaikoBK As Double = 0     '最高濃度
                Dim SaitekBK As Double = 100  '最低濃度
                Dim dVal As Double

                ' Scans rows 1 to height - 1 and columns 1 to width - 3. It adds an edge hit where
                ' the Canny output is brighter than 0.4, and tracks the grayscale brightness
                ' extremes shown in TextBox1 and TextBox5.
                For j = 1 To y - yd - 1
                    For i = 1 To x - xd - 3

                        dColor = cannyImage.GetPixel(i, j)
                        dOrg = dColor.GetBrightness()
                        If dOrg > 0.4 Then 'lgoアウトライン抽出
                            Pixd(i, j) = Pixd(i, j) + 1
                        End If

                        bcolor = grayImage.GetPixel(i, j)
                        dVal = bcolor.GetBrightness()
                        If SaikoBK < dVal Then
                            SaikoBK = dVal
                        End If
                        If SaitekBK > dVal Then
                            SaitekBK = dVal
                        End If
                    Next
                Next

                ' Rebuilds the point list from scratch on every capture, using all counts gathered
                ' so far.
                heicount = 0
                For j = 1 To y - yd - 1
                    For i = 1 To x - xd - 3
                        ' Keeps a pixel if it was an edge in more than TrackBar1/100 of the
                        ' captures. After 4 captures with 3 hits, 3/4 = 0.75 passes at a slider
                        ' value of 60 (0.6) but fails at 80.
                        If Pixd(i, j) / KAISUU > TrackBar1.Value / 100 Then
                            DoTT(heicount, 1) = i
                            DoTT(heicount, 2) = j
                            heicount = heicount + 1
                        End If
                    Next
                Next

                TextBox1.Text = SaikoBK
                TextBox5.Text = SaitekBK


                ' Points are drawn unscaled at their bitmap coordinates onto a blank bitmap the
                ' size of PictureBox3.
                Dim SampleBmp2 As New Bitmap(PictureBox3.Width, PictureBox3.Height)
                Dim g2 As Graphics = Graphics.FromImage(SampleBmp2)
                Dim pen As New Pen(Color.FromArgb(255, 255, 0, 0))
                For m = 0 To heicount - 1
                    i = DoTT(m, 1)
                    j = DoTT(m, 2)
                    g2.DrawEllipse(pen, i, j, 1, 1)
                Next
                PictureBox3.Image = SampleBmp2
                ' grayImage is disposed only after PictureBox3 has been given the new bitmap, so
                ' the box never holds a disposed image.
                grayImage.Dispose()
                pen.Dispose()
                g2.Dispose()
                ' The increment comes after the selection, so the next capture divides by the
                ' updated count.
                KAISUU = KAISUU + 1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Screen corner = stored touch coordinate + current form position − zahyou offset. With xdj =
    ''' 100, Left = 300 and zahyouX = 250, xd = 150, and moving the form 10 pixels right shifts
    ''' every corner by 10.
    ''' </summary>
    Private Sub Form4_Move(sender As Object, e As EventArgs) Handles MyBase.Move
        '座標のGPSでテストする。
        '対角線で左上座標xだと思っていたが、右下座標xだったので、xからxdそしてyからydに座標を計算しなおした
        'とはいえヘッダー分の20を小さくするのがよいのでは、なんてことを思ったりした。
        x = xj + Me.Left - zahyouX
        y = yj + Me.Top - zahyouY
        'GPS座標なのでトラブることはないのだが、ロゴサーチに入ると、xdには、
        xd = xdj + Me.Left - zahyouX
        yd = ydj + Me.Top - zahyouY
    End Sub

    Private Sub Form4_MouseWheel(sender As Object, e As MouseEventArgs) Handles MyBase.MouseWheel
        ' Wheel up steps back and wheel down steps forward by NumericUpDown2 seconds, then plays
        ' one burst. Nothing happens while playing or while a burst is still running.
        If e.Delta > 0 Then
            'タイマーが動いていたら中止
            'タイマー２０を減らす
            If VlcControl1.IsPlaying Then
                Exit Sub
            End If
            If kidouFlg = True Then Exit Sub
            ' Time is in milliseconds, so the step is the seconds value × 1000.
            VlcControl1.VlcMediaPlayer.Time -= NumericUpDown2.Value * 1000
            VlcControl1.Play()
            Timer2.Start()
            Timer4.Start()
            kidouFlg = True
        Else
            'タイマー２０を増やす｛
            If VlcControl1.IsPlaying Then
                Exit Sub
            End If
            If kidouFlg = True Then Exit Sub
            VlcControl1.VlcMediaPlayer.Time += NumericUpDown2.Value * 1000
            VlcControl1.Play()
            Timer2.Start()
            Timer4.Start()
            kidouFlg = True
        End If
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Moves to the next row, undoing the step if it would pass the last row, then reloads the
        ' video through shokisettei.
        COUNTT = COUNTT + 1
        If Form1.DataGridView1.RowCount <= COUNTT Then
            MsgBox("これ以上データがありません")
            COUNTT = COUNTT - 1
            Exit Sub
        End If
        shokisettei()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        COUNTT = COUNTT - 1
        If COUNTT < 0 Then
            MsgBox("これ以上データがありません")
            COUNTT = COUNTT + 1
            Exit Sub
        End If
        shokisettei()
    End Sub

    ''' <summary>
    ''' Timer2 keeps ticking until it sees the player running. It then pauses, stops itself and
    ''' clears kidouFlg, which ends the burst.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick

        'もしタイマー20ならポーズして終わり
        If VlcControl1.IsPlaying Then
            VlcControl1.Pause()
            Timer2.Stop()
            kidouFlg = False
        End If

    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick

        ' Updates the slider and position label only while the time in seconds lies strictly
        ' between 0 and TrackBar2.Maximum, keeping Value inside the slider range.
        If VlcControl1.VlcMediaPlayer.Time / 1000 > 0 And VlcControl1.VlcMediaPlayer.Time / 1000 < TrackBar2.Maximum Then
            TrackBar2.Value = VlcControl1.VlcMediaPlayer.Time / 1000
            TrackBar2.Update()
            Dim ts As New System.TimeSpan(0, 0, VlcControl1.VlcMediaPlayer.Time / 1000)
            Label16.Text = ts.ToString
            Label16.Update()
        End If

    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        VlcControl1.Play()
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        VlcControl1.Pause()
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        VlcControl1.Stop()
    End Sub

    Private Sub TrackBar2_MouseDown(sender As Object, e As MouseEventArgs) Handles TrackBar2.MouseDown
        ' Stopping Timer3 while the thumb is held keeps position updates from moving it during the
        ' drag.
        Timer3.Stop()
    End Sub

    Private Sub TrackBar2_MouseUp(sender As Object, e As MouseEventArgs) Handles TrackBar2.MouseUp
        ' The position updates start again whether or not the seek applies.
        Timer3.Start()
        ' Seeks to the slider position in seconds and plays one burst, but only when the player is
        ' stopped or paused and no burst is running.
        If VlcControl1.VlcMediaPlayer.IsPlaying() = False Then
            'タイマーが動いていたら中止
            'タイマー２０を増やす｛
            If kidouFlg = True Then Exit Sub
            VlcControl1.VlcMediaPlayer.Time = TrackBar2.Value * 1000
            VlcControl1.Play()
            Timer2.Start()
            Timer4.Start()
            kidouFlg = True

        End If

        Button3.Focus()

    End Sub

    Private Sub VlcControl1_VlcLibDirectoryNeeded(sender As Object, e As Vlc.DotNet.Forms.VlcLibDirectoryNeededEventArgs) Handles VlcControl1.VlcLibDirectoryNeeded
        '32bitか64ビットの違いです。
        e.VlcLibDirectory = New System.IO.DirectoryInfo(Form1.TextBox18.Text)
    End Sub

    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick

        ' Play may not take effect on the first call, so it is repeated each tick until the player
        ' reports playing, and then the timer stops itself.
        If VlcControl1.VlcMediaPlayer.IsPlaying() = False Then
            VlcControl1.Play()
        Else
            Timer4.Stop()
        End If
    End Sub

    Private Sub NumericUpDown4_MouseUp(sender As Object, e As MouseEventArgs) Handles NumericUpDown4.MouseUp
        ' Applies the new burst length, in units of 10 ms, to Timer2.
        Timer2.Interval = NumericUpDown4.Value * 10
        Button3.Focus()
    End Sub

    Private Sub NumericUpDown3_MouseUp(sender As Object, e As MouseEventArgs) Handles NumericUpDown3.MouseUp
        VlcControl1.Rate = NumericUpDown3.Value
        Button3.Focus()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If VlcControl1.IsPlaying Then
            Exit Sub
        End If
        If kidouFlg = True Then Exit Sub
        ' Same one-step-back burst as wheel up, guarded by IsPlaying and kidouFlg.
        VlcControl1.VlcMediaPlayer.Time -= NumericUpDown2.Value * 1000
        VlcControl1.Play()
        Timer2.Start()
        Timer4.Start()
        kidouFlg = True
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If VlcControl1.IsPlaying Then
            Exit Sub
        End If
        If kidouFlg = True Then Exit Sub
        ' Same one-step-forward burst as wheel down.
        VlcControl1.VlcMediaPlayer.Time += NumericUpDown2.Value * 1000
        VlcControl1.Play()
        Timer2.Start()
        Timer4.Start()
        kidouFlg = True
    End Sub
End Class
