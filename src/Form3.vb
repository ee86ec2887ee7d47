''' <summary>
''' Steps through the video files listed in Form1.DataGridView1 one row at a time (COUNTT), plays
''' the current one in VlcControl1, and collects start and end times into DataGridView1. Times are
''' marked either by hand with the mark buttons or by shougou, which compares a screen capture of
''' the player with the points of a .lgo logo file. Button5 then writes two files for each group
''' value in column 0: one of ffmpeg-style cut commands and one listing the part names. It then
''' moves on to the next file. Every brief seek follows one pattern: set the time and call Play,
''' then Timer5 repeats Play until VLC reports playing, and Timer3 pauses and clears kidouFlg, which
''' blocks new steps meanwhile. Rcount must index the last grid row, so every handler that adds or
''' removes rows adjusts it.
''' </summary>
Public Class Form3

    ''' <summary>
    ''' Index of the Form1.DataGridView1 row being worked on. Button5, Button6 and the automatic run
    ''' move it forward and Button7 moves it back. Button6 and Button7 undo a move that would leave
    ''' the list; Button5 closes the form instead.
    ''' </summary>
    Dim COUNTT As Integer = 0
    ''' <summary>
    ''' Index of the last row of DataGridView1, -1 when the grid is empty. Loading, marking,
    ''' detection, paste, delete and cut all change it in step with the rows, and end times are
    ''' written into Rows(Rcount).
    ''' </summary>
    Dim Rcount As Integer = -1
    ''' <summary>
    ''' Start of the latest marked segment in whole seconds, set by Button3 and by detection;
    ''' Button4 refuses an end that is not later. Rows loaded from disk do not change it.
    ''' </summary>
    Dim ichi As Integer = 0
    ''' <summary>
    ''' Base name of the current file, without folder or extension; it is copied into TextBox1,
    ''' whose text names every cut and index file.
    ''' </summary>
    Dim InpFileNam As String
    Dim InpDir As String
    ''' <summary>
    ''' Extension of the current file including its dot, such as ".ts"; copy-mode cut commands reuse
    ''' it for both input and output.
    ''' </summary>
    Dim InpKaku As String
    ''' <summary>
    ''' Encoder options made by Mp4Encode, WmvEncode or ComEncode before each cutfile call. All
    ''' three begin and end the string with a space, because cutfile joins it directly between the
    ''' quoted input and output paths.
    ''' </summary>
    Private EncodePar As String

    '画像辨別用
    Private xx As Integer
    ''' <summary>
    ''' xx and yy are the screen position of the logo region: the form's Left and Top plus ZahyouX
    ''' and ZahyouY. Button10 recomputes them, and so does every move of the form.
    ''' </summary>
    Private yy As Integer
    ''' <summary>
    ''' Size in pixels of the captured region; logo points must lie inside it, as chousacount stops
    ''' at the first one that does not.
    ''' </summary>
    Private SizeX As Integer
    Private SizeY As Integer
    Private ZahyouX As Integer
    Private ZahyouY As Integer
    ''' <summary>
    ''' Logo points read from the .lgo file: column 1 holds x and column 2 holds y, relative to the
    ''' region's corner. count1 says how many rows are filled.
    ''' </summary>
    Private rogo(1000 * 1000, 2) As Integer
    Private count1 As Integer = 0
    ''' <summary>
    ''' True while detection has written a start into the last row but not yet its end.
    ''' </summary>
    Private StFlgg As Boolean = False
    ''' <summary>
    ''' True while detection runs; shougou re-arms Timer2 only while it is set. Button11 clears it,
    ''' and so does reaching the end of the video.
    ''' </summary>
    Private kaishi As Boolean = False
    ''' <summary>
    ''' Number of consecutive checks without the logo while a segment is open; every hit resets it
    ''' to 0.
    ''' </summary>
    Private HanCount As Integer
    ''' <summary>
    ''' Tentative end time in hh:mm:ss, taken at the first miss after a hit. It is written as the
    ''' end when the gap proves long enough or the video ends during it.
    ''' </summary>
    Private syujikan As String
    ''' <summary>
    ''' Last conclusive verdict; a frame judged inconclusive takes this value instead of its own.
    ''' </summary>
    Private zenkekka As String
    ''' <summary>
    ''' Set by every step that plays briefly, and cleared by Timer3 once playback has paused again.
    ''' While it is set, further steps are refused and Timer2 does not run the check.
    ''' </summary>
    Private kidouFlg As Boolean = False
    ''' <summary>
    ''' Count of "□" verdicts since the last hit; it is compared with HanCount to decide whether a
    ''' gap ends the segment.
    ''' </summary>
    Private skekkacount As Integer

    Private Sub Form3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MinimizeBox = False
        '--------------------------------------------
        '------------------------------------------------
        Dim chk As String
        ' The same file Form3_Closing writes, so the step settings survive between runs.
        Dim myPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\CuiFfmpeg_vlc" & "\CuiFfmpeg1.ini"

        ' A missing file leaves the designer values in place.
        If System.IO.File.Exists(myPath) Then
            chk = ConfLoad(myPath)
            If chk <> "" Then
                MsgBox("エラーが発生しました")
                MsgBox(chk)
            End If
        End If
        ' Set after ConfLoad, so a saved PTime takes effect.
        Me.Timer3.Interval = NumericUpDown4.Value * 10


        ' COUNTT starts at 0, so the first row of Form1's list is loaded.
        shokisettei()
    End Sub

    ' 初期設定
    Private Sub shokisettei()
        ' Cleared here because the name is rebuilt character by character below.
        InpFileNam = ""
        ' The grid is cleared further down, so the row index starts over; jikayomi counts the
        ' loaded rows back up.
        Rcount = -1

        ' When COUNTT is past the last row, nothing is loaded and the player keeps its current
        ' media.
        If Form1.DataGridView1.RowCount > COUNTT Then

            ' Moves Form1's selection to the file being loaded.
            Form1.DataGridView1.CurrentCell = Form1.DataGridView1.Rows(COUNTT).Cells(0)
            Dim sFilename As String
            sFilename = Form1.DataGridView1.Rows(COUNTT).Cells(0).Value
            'ファイル名とディレクトリの編集-----------------------------------------------------
            Dim ii As Integer
            Dim nagasa As Integer = sFilename.Length
            Dim mekt As Integer = 0
            ' Scans the path from its end. The first "." met sets InpKaku to the rest of the
            ' string; after that, characters are prepended to InpFileNam until a "\" is reached.
            ' ii then holds that backslash's distance from the end. For "C:\v\abc.ts" (length 11):
            ' ii=3 gives ".ts", ii=4 to 6 build "abc", and ii=7 hits the backslash at index 4, so
            ' InpDir below becomes Substring(0, 4) = "C:\v".
            For ii = 1 To nagasa - 1
                If mekt = 1 Then
                    If sFilename.Substring(nagasa - ii, 1) <> "\" Then
                        InpFileNam = sFilename.Substring(nagasa - ii, 1) & InpFileNam
                    Else
                        Exit For
                    End If
                End If
                If sFilename.Substring(nagasa - ii, 1) = "." Then
                    InpKaku = sFilename.Substring(nagasa - ii, ii)
                    mekt = 1
                End If
            Next
            '"準備完了"がある場合
            If Form1.DataGridView1.Rows(COUNTT).Cells(3).Value = "準備完了" Then
                ' A row marked 準備完了 is played from the .mp4 of the same base name in the output
                ' folder (Form1.TextBox16), not from its source path. cutfile still names the
                ' source folder and extension as input.
                VlcControl1.SetMedia(New IO.FileInfo(Form1.TextBox16.Text & "\" & InpFileNam & ".mp4"))
            Else
                VlcControl1.SetMedia(New IO.FileInfo(Form1.DataGridView1.Rows(COUNTT).Cells(0).Value))
            End If

            ' Playback starts so VLC learns the length. Timer1 then starts Timer3, which pauses
            ' it.
            VlcControl1.Play()
            VlcControl1.Audio.IsMute = CheckBox4.Checked
            '---------再生速度-------------
            VlcControl1.Rate = NumericUpDown3.Value

            '--------------------------------
            InpDir = sFilename.Substring(0, nagasa - ii)
            ' TextBox1 carries the base name into jikayomi, cutfile and every new grid row.
            TextBox1.Text = InpFileNam
            ' Timer1 waits for the media length before setting up the trackbar; Timer4 follows
            ' playback.
            Timer1.Start()
            Timer4.Start()
            DataGridView1.Rows.Clear()
            ' Reloads the segments a previous Button5 saved for this file.
            jikayomi()

        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the grid from the command files cutfile wrote. For group "" and groups "1" to "5"
    ''' it reads &lt;output&gt;\&lt;base&gt;&lt;group&gt;.txt. From each line it takes the eight
    ''' characters after "-ss " as the start and the eight after "-to " as the end, and adds one row
    ''' with the group in column 0. Rcount follows the rows added.
    ''' </summary>
    Private Sub jikayomi()

        Dim FileKK As String
        Dim jidata As String
        Dim tstart As String
        Dim tstop As String
        Dim shir As String = ""

        Dim Myy As Integer = 0

        Do
            ' The "#" format turns 0 into an empty string, so the first pass reads the file of
            ' ungrouped rows, then the files of groups 1 to 5.
            shir = Myy.ToString("#")
            FileKK = Form1.TextBox16.Text & "\" & TextBox1.Text & shir & ".txt"

            If System.IO.File.Exists(FileKK) Then
                ' Shift_JIS, the encoding cutfile writes with.
                Dim sr As New System.IO.StreamReader(FileKK, System.Text.Encoding.GetEncoding("shift_jis"))
                While sr.Peek() > -1
                    jidata = sr.ReadLine()
                    ' Eight characters fit hh:mm:ss as TimeSpan.ToString writes it for times under
                    ' one day.
                    tstart = jidata.Substring(jidata.IndexOf("-ss ") + 4, 8)
                    tstop = jidata.Substring(jidata.IndexOf("-to ") + 4, 8)
                    DataGridView1.Rows.Add(shir, tstart, tstop, TextBox1.Text)
                    Rcount = Rcount + 1
                End While
                sr.Close()
            End If
            Myy = Myy + 1

        Loop Until Myy > 5


    End Sub

    ''' <summary>
    ''' Steps back NumericUpDown1 seconds, clamped at 0, then plays briefly so the new frame shows.
    ''' It is refused while the player is playing or while an earlier step has not yet been paused
    ''' by Timer3.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If Me.VlcControl1.IsPlaying Then
            Exit Sub

        ElseIf kidouFlg Then
            Exit Sub

        Else
            ' Time is in milliseconds; for example, 65000 with a step of 10 becomes 55000.
            Me.VlcControl1.VlcMediaPlayer.Time = Me.VlcControl1.VlcMediaPlayer.Time - (Me.NumericUpDown1.Value * 1000)

            If Me.VlcControl1.VlcMediaPlayer.Time < 0 Then
                Me.VlcControl1.VlcMediaPlayer.Time = 0
            End If
            ' Play starts the brief playback: Timer5 repeats Play until VLC reports playing, then
            ' Timer3 pauses. kidouFlg blocks new steps until that pause.
            Me.VlcControl1.Play()
            Timer3.Start()
            Timer5.Start()
            kidouFlg = True

        End If
    End Sub

    ''' <summary>
    ''' Same as Button2 but forward, clamped at the media length.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Me.VlcControl1.IsPlaying Then
            Exit Sub
        ElseIf kidouFlg Then
            Exit Sub
        Else
            ' Length in milliseconds, read before the seek for the clamp below.
            Dim mediaLength As Long = Me.VlcControl1.VlcMediaPlayer.Length

            Me.VlcControl1.VlcMediaPlayer.Time = Me.VlcControl1.VlcMediaPlayer.Time + (Me.NumericUpDown1.Value * 1000)
            If VlcControl1.VlcMediaPlayer.Time > mediaLength Then
                VlcControl1.VlcMediaPlayer.Time = mediaLength
            End If
            Me.VlcControl1.Play()
            Timer3.Start()
            Timer5.Start()
            kidouFlg = True
        End If

    End Sub

    ''' <summary>
    ''' Polls until VLC knows the length. It then sizes the trackbar in whole seconds, shows the
    ''' duration, and starts Timer3, which pauses the playback shokisettei started.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If Me.VlcControl1.VlcMediaPlayer.Length > 0 Then
            TrackBar1.Maximum = Me.VlcControl1.VlcMediaPlayer.Length / 1000
            ' The Double quotient is rounded into the Integer property; a 3600-second video gives
            ' 0.36, which rounds to 0.
            TrackBar1.SmallChange = TrackBar1.Maximum / 10000
            ' TimeSpan(0, 0, s) takes whole seconds, so the millisecond quotient is rounded to the
            ' nearest second; 5400400 ms gives 01:30:00.
            Dim ts As TimeSpan = New TimeSpan(0, 0, Me.VlcControl1.VlcMediaPlayer.Length / 1000)

            Label5.Text = ts.ToString
            Timer1.Stop()
            Timer3.Start()
        End If
    End Sub

    ''' <summary>
    ''' With CheckBox1 on, the wheel steps by NumericUpDown2 seconds. A positive Delta steps back
    ''' and any other steps forward, with the same guards and clamps as Button8 and Button9.
    ''' </summary>
    Private Sub Form3_MouseWheel(sender As Object, e As MouseEventArgs) Handles MyBase.MouseWheel
        If CheckBox1.Checked = True Then
            If e.Delta > 0 Then
                If Me.VlcControl1.IsPlaying Then
                    Exit Sub
                ElseIf kidouFlg Then
                    Exit Sub
                Else
                    Me.VlcControl1.VlcMediaPlayer.Time = Me.VlcControl1.VlcMediaPlayer.Time - (Me.NumericUpDown2.Value * 1000)
                    If Me.VlcControl1.VlcMediaPlayer.Time < 0 Then
                        Me.VlcControl1.VlcMediaPlayer.Time = 0
                    End If
                    Me.VlcControl1.Play()
                    Timer3.Start()
                    Timer5.Start()
                    kidouFlg = True
                End If

            Else
                If Me.VlcControl1.IsPlaying Then
                    Exit Sub
                ElseIf kidouFlg Then
                    Exit Sub
                Else
                    Dim mediaLength As Long = Me.VlcControl1.VlcMediaPlayer.Length
                    Me.VlcControl1.VlcMediaPlayer.Time = Me.VlcControl1.VlcMediaPlayer.Time + (Me.NumericUpDown2.Value * 1000)
                    If VlcControl1.VlcMediaPlayer.Time > mediaLength Then
                        VlcControl1.VlcMediaPlayer.Time = mediaLength
                    End If
                    Me.VlcControl1.Play()
                    Timer3.Start()
                    Timer5.Start()
                    kidouFlg = True
                End If

            End If
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' A new start is refused while the last row has no end. This is checked once there is a
        ' row.
        If Rcount >= 0 Then
            If DataGridView1.Rows(Rcount).Cells(2).Value <> "" Then

            Else
                MsgBox("終了時間が、入っていません")
                Exit Sub
            End If
        End If

        ' The start is the current time rounded to whole seconds. The new row has an empty group,
        ' so Button5 puts it in the ungrouped file unless a group menu sets one.
        Dim ts As TimeSpan = New TimeSpan(0, 0, Me.VlcControl1.VlcMediaPlayer.Time / 1000)
        DataGridView1.Rows.Add("", ts.ToString, "", TextBox1.Text)
        ' Remembered for Button4's order check.
        ichi = Me.VlcControl1.VlcMediaPlayer.Time / 1000
        ' Rcount now indexes the new row, which Button4 fills with its end.
        Rcount = Rcount + 1
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' With no row there is nothing to end. The end is written only into the last row and never
        ' overwrites one.
        If Rcount < 0 Then Exit Sub
        If DataGridView1.Rows(Rcount).Cells(2).Value <> "" Then
            MsgBox("すでにデータがあります追記できません")
            Exit Sub
        End If
        ' Both sides are in seconds; an end in the same second as the start is refused too.
        If Me.VlcControl1.VlcMediaPlayer.Time / 1000 > ichi Then
            Dim ts As TimeSpan = New TimeSpan(0, 0, Me.VlcControl1.VlcMediaPlayer.Time / 1000)
            DataGridView1.Rows(Rcount).Cells(2).Value = ts.ToString
        Else
            MsgBox("時間が逆転しています")
        End If
    End Sub

    ''' <summary>
    ''' Steps back by the second step size, NumericUpDown2, with the same guards and the clamp at 0.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        If Me.VlcControl1.IsPlaying Then
            Exit Sub
        ElseIf kidouFlg Then
            Exit Sub
        Else

            Me.VlcControl1.VlcMediaPlayer.Time = Me.VlcControl1.VlcMediaPlayer.Time - (Me.NumericUpDown2.Value * 1000)
            If Me.VlcControl1.VlcMediaPlayer.Time < 0 Then
                Me.VlcControl1.VlcMediaPlayer.Time = 0
            End If
            Me.VlcControl1.Play()
            Timer3.Start()
            Timer5.Start()
            kidouFlg = True
        End If
    End Sub

    ''' <summary>
    ''' Steps forward by NumericUpDown2 seconds, clamped at the media length.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        If Me.VlcControl1.IsPlaying Then
            Exit Sub
        ElseIf kidouFlg Then
            Exit Sub
        Else
            Dim mediaLength As Long = Me.VlcControl1.VlcMediaPlayer.Length
            Me.VlcControl1.VlcMediaPlayer.Time = Me.VlcControl1.VlcMediaPlayer.Time + (Me.NumericUpDown2.Value * 1000)
            If VlcControl1.VlcMediaPlayer.Time > mediaLength Then
                VlcControl1.VlcMediaPlayer.Time = mediaLength
            End If
            Me.VlcControl1.Play()
            Timer3.Start()
            Timer5.Start()
            kidouFlg = True
        End If
    End Sub


    ''' <summary>
    ''' Writes the cut and index files of the current file, one pair per group. It marks the Form1
    ''' row 設定完了 when no group failed, then moves to the next file or closes the form after the last
    ''' one.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        ' Row indices of the group being written; there is room for 51.
        Dim datnn(50) As Integer
        Dim y As Integer = 0
        Dim hen As String = ""
        Dim Myy As Integer = 0
        Dim errFlg As Boolean = False
        Do
            hen = Myy.ToString("#")

            ' Collects, in grid order, the rows whose column 0 equals the group.
            y = 0
            For i2 = 0 To DataGridView1.RowCount - 1
                If DataGridView1.Rows(i2).Cells(0).Value = hen Then
                    datnn(y) = i2
                    y = y + 1
                End If
            Next

            ' cutfile returns a non-empty string only when the grid has no rows. It then does so
            ' on the first group, so an empty grid leaves the Form1 row unmarked.
            If cutfile(hen, datnn, y) <> "" Then
                errFlg = True
                Exit Do
            End If
            Myy = Myy + 1
        Loop Until Myy > 5
        If Not errFlg Then
            Form1.DataGridView1.Rows(COUNTT).Cells(1).Value = "設定完了"
        End If


        ' COUNTT advances even after a failure.
        COUNTT = COUNTT + 1
        If Form1.DataGridView1.RowCount <= COUNTT Then
            ' Closing does not end this handler. shokisettei then finds COUNTT past the last row
            ' and loads nothing.
            Me.Close()
        End If
        shokisettei()
    End Sub

    ''' <summary>
    ''' Writes the cut commands for one group: gnam is the group, and the first gyousuu entries of
    ''' rconnam are grid row indices. It returns "" on success, including for an empty group, and a
    ''' non-empty string only when the grid has no rows at all.
    ''' </summary>
    Private Function cutfile(gnam As String, rconnam() As Integer, gyousuu As Integer) As String
        Dim kakutyousi As String = ".mp4"
        Dim run As Integer


        ' The selected tab of Form1 picks the encoder settings and the extension of re-encoded
        ' parts. With another index, EncodePar keeps its previous value and the extension stays
        ' ".mp4".
        run = Form1.TabControl1.SelectedIndex
        If run = 0 Then
            Mp4Encode()
            kakutyousi = ".mp4"
        End If
        If run = 1 Then
            WmvEncode()
            kakutyousi = ".wmv"
        End If
        If run = 2 Then
            ComEncode()
            kakutyousi = "." & Form1.TextBox14.Text
        End If


        ' This checks the whole grid, not the group. The message goes to Form6's log, which is
        ' placed under this form when it is not yet visible.
        If DataGridView1.RowCount = 0 Then
            If Not Form6.Visible Then
                Form6.Left = Me.Left
                Form6.Top = Me.Top + Me.Height
                Form6.StartPosition = FormStartPosition.Manual
                Form6.Show()
            End If
            Form6.TextBox1.Text = Form6.TextBox1.Text & vbCrLf & DateTime.Now.ToString & " " & TextBox1.Text & "  「時間が設定されていません　続行します」"
            '時間設定がない場合はエラーにする。
            Return "EROOR"
        End If
        ' An empty group deletes the files an earlier run wrote for it, so jikayomi does not bring
        ' back its old rows.
        If gyousuu = 0 Then
            Dim fnam1 As String = Form1.TextBox16.Text & "\" & TextBox1.Text & gnam & ".txt"
            Dim fnam2 As String = Form1.TextBox16.Text & "\" & TextBox1.Text & gnam & "Index.txt"
            If System.IO.File.Exists(fnam1) Then

                System.IO.File.Delete(fnam1)
            End If

            If System.IO.File.Exists(fnam2) Then

                System.IO.File.Delete(fnam2)
            End If
            Return ""
        End If


        Dim FileKK As String
        Dim FileKK2 As String

        FileKK = Form1.TextBox16.Text & "\" & TextBox1.Text & gnam & ".txt"
        FileKK2 = Form1.TextBox16.Text & "\" & TextBox1.Text & gnam & "Index.txt"

        Dim i As Integer = 0


        Dim tstart As String
        Dim tstop As String
        Dim InpNam As String
        Dim OupNam As String
        Dim OupIndex As String


        ' Both files are overwritten, not appended, in the Shift_JIS that jikayomi reads.
        Dim sw As New System.IO.StreamWriter(FileKK, False, System.Text.Encoding.GetEncoding("shift_jis"))
        Dim sw2 As New System.IO.StreamWriter(FileKK2, False, System.Text.Encoding.GetEncoding("shift_jis"))
        For i = 0 To gyousuu - 1

            ' Times are the hh:mm:ss strings from the grid, passed into the command unchanged.
            tstart = DataGridView1.Rows(rconnam(i)).Cells(1).Value
            tstop = DataGridView1.Rows(rconnam(i)).Cells(2).Value
            ' The input is the source folder, the row's base name from column 3 and the source
            ' extension, quoted so paths with spaces stay one argument.
            InpNam = """" & InpDir & "\" & DataGridView1.Rows(rconnam(i)).Cells(3).Value & InpKaku & """"

            ' Parts are numbered from 1 within the group. With output folder D:\out, base abc and
            ' group "2", the third row (i=2) gives "D:\out\abc23.ts" in copy mode.
            OupNam = """" & Form1.TextBox16.Text & "\" & TextBox1.Text & gnam & (i + 1).ToString & InpKaku & """"
            ' Same name with the extension of the re-encode target.
            OupIndex = """" & Form1.TextBox16.Text & "\" & TextBox1.Text & gnam & (i + 1).ToString & kakutyousi & """"


            ' With CheckBox5 off, the streams are copied and the source extension is kept. With it
            ' on, the part is re-encoded with EncodePar into the target extension.
            If Form1.CheckBox5.Checked = False Then
                '普通処理　キーフレームの関係で時間がずれる
                sw.WriteLine(Form1.TextBox2.Text & " -y -ss " & tstart & " -to " & tstop & " -i " & InpNam & " -c:v copy -c:a copy -async 1 " & OupNam)

            Else
                ' 再エンコードする
                sw.WriteLine(Form1.TextBox2.Text & " -y -ss " & tstart & " -to " & tstop & " -i " & InpNam & EncodePar & OupIndex)

            End If

            ' Each index line has the form file '<path>' and names the part with the extension it
            ' was written with.
            sw2.WriteLine("file '" & Form1.TextBox16.Text & "\" & TextBox1.Text & gnam & (i + 1).ToString & If(Form1.CheckBox5.Checked, kakutyousi, InpKaku) & "'")


        Next
        ' Closing the writers flushes the buffered lines to disk.
        sw.Close()
        sw2.Close()

        Return ""

    End Function


    ''' <summary>
    ''' Builds EncodePar for the WMV tab: wmv2 video at TextBox7 kbit/s, wmav2 audio at the
    ''' ComboBox11 bitrate and ComboBox10 sample rate, and an optional size. With TextBox7 "2000",
    ''' ComboBox10 "44100", ComboBox11 "128k" and RadioButton10 checked, the result is " -vcodec
    ''' wmv2 -b:v 2000k -ar 44100  -acodec wmav2  -b:a 128k ".
    ''' </summary>
    Private Sub WmvEncode()

        Dim sbit As String = "-b:v " & Form1.TextBox7.Text & "k"
        Dim vco As String = " -vcodec wmv2 "
        Dim scale As String = ""
        ' RadioButton10 keeps the source size, RadioButton8 takes a size string from ComboBox8,
        ' and RadioButton9 builds width x height from TextBox11 and TextBox10. With none checked,
        ' no -s is added.
        If Form1.RadioButton10.Checked Then

            scale = " "
        End If

        If Form1.RadioButton8.Checked Then scale = " -s " & Form1.ComboBox8.Text
        If Form1.RadioButton9.Checked Then scale = " -s " & Form1.TextBox11.Text & "x" & Form1.TextBox10.Text

        Dim aco As String = " -acodec wmav2 "
        Dim abit As String = " -b:a " & Form1.ComboBox11.Text
        Dim arat As String = " -ar " & Form1.ComboBox10.Text

        EncodePar = vco & sbit & arat & scale & aco & abit & " "
    End Sub

    ''' <summary>
    ''' Builds EncodePar for the MP4 tab. Video uses CRF from NumericUpDown1 when RadioButton1 is
    ''' checked, otherwise a bitrate from TextBox3. ComboBox2 "H264" chooses libx264 and anything
    ''' else chooses hevc. Audio is MP3 or AAC, as ComboBox4 says, in quality mode (RadioButton6:
    ''' -q:a and no -ar) or bitrate mode (RadioButton7: -b:a and -ar).
    ''' </summary>
    Private Sub Mp4Encode()
        Dim sbit As String
        'vbrの場合--------------------
        If Form1.RadioButton1.Checked Then
            sbit = "-crf " & Form1.NumericUpDown1.Value
        Else
            sbit = "-b:v " & Form1.TextBox3.Text & "k"
        End If

        ''----------------------------

        Dim vco As String
        If Form1.ComboBox2.Text = "H264" Then
            vco = " -vcodec libx264 "

        Else
            vco = " -vcodec hevc "
        End If

        ' The size choice works as in WmvEncode, from RadioButton3, 4 and 5.
        Dim scale As String = ""
        If Form1.RadioButton3.Checked Then scale = " "
        If Form1.RadioButton4.Checked Then scale = " -s " & Form1.ComboBox3.Text
        If Form1.RadioButton5.Checked Then scale = " -s " & Form1.TextBox4.Text & "x" & Form1.TextBox5.Text


        ' These defaults stay when ComboBox4 is neither MP3 nor AAC, or when neither audio radio
        ' button is checked.
        Dim aco As String = " -acodec libmp3lame "
        Dim abit As String = " -b:a " & Form1.ComboBox5.Text
        Dim arat As String = "-ar " & Form1.ComboBox6.Text

        If Form1.ComboBox4.Text = "MP3" Then
            aco = " -acodec libmp3lame "

            If Form1.RadioButton6.Checked Then
                ' The MP3 quality comes from NumericUpDown2; the AAC quality below comes from
                ' NumericUpDown3.
                abit = " -q:a " & Form1.NumericUpDown2.Value
                arat = ""
            End If

            If Form1.RadioButton7.Checked Then
                abit = " -b:a " & Form1.ComboBox5.Text
                arat = " -ar " & Form1.ComboBox6.Text
            End If

        End If

        If Form1.ComboBox4.Text = "AAC" Then
            aco = " -acodec aac -strict experimental "

            If Form1.RadioButton6.Checked Then
                abit = " -q:a " & Form1.NumericUpDown3.Value
                arat = ""
            End If

            If Form1.RadioButton7.Checked Then
                abit = " -b:a " & Form1.ComboBox5.Text
                arat = " -ar " & Form1.ComboBox6.Text
            End If

        End If
        ' +faststart moves the MP4 index to the front of the file.
        EncodePar = vco & sbit & arat & scale & aco & abit & " -movflags +faststart "
    End Sub

    Private Sub ComEncode()
        ' The option text in TextBox13 is used verbatim, padded with spaces for cutfile.
        EncodePar = " " & Form1.TextBox13.Text & " "

    End Sub

    ''' <summary>
    ''' Saves the step settings every time the form closes, including when Button5 closes it after
    ''' the last file.
    ''' </summary>
    Private Sub Form3_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Dim chk As String
        Dim myDoc = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        Dim myPath = myDoc & "\CuiFfmpeg_vlc"
        ' File.Exists is false for a folder, so this branch always calls CreateDirectory, which
        ' leaves an existing folder as it is.
        If System.IO.File.Exists(myPath) Then
        Else
            System.IO.Directory.CreateDirectory(myPath)
        End If
        chk = ConfSave(myPath & "\CuiFfmpeg1.ini")

        If chk <> "" Then
            MsgBox("エラーが発生しました")
            MsgBox(chk)
        End If
    End Sub

    ''' <summary>
    ''' Reads the lines ConfSave writes: CheckBox1 as "1" or not, then NumericUpDown1 and
    ''' NumericUpDown2, then NumericUpDown3 and NumericUpDown4. Any exception stops loading at that
    ''' point and is dropped, so it is not passed back to the caller.
    ''' </summary>
    Function ConfLoad(FileNamae As String) As String


        Dim onedat As String = ""
        Dim sr As System.IO.StreamReader
        Try
            sr = New System.IO.StreamReader(FileNamae, System.Text.Encoding.GetEncoding("shift_jis"))

            If sr.ReadLine() = "1" Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False

            End If
            ' Each line converts implicitly to Decimal; a value outside a control's Minimum to
            ' Maximum throws and ends loading.
            NumericUpDown1.Value = sr.ReadLine()
            NumericUpDown2.Value = sr.ReadLine()
            Dim line3 As String = sr.ReadLine()
            ' ReadLine returns Nothing at end of file, which compares equal to "" here; a file
            ' that ends after two numbers leaves the last two controls unchanged.
            If line3 = "" Then
            Else
                NumericUpDown3.Value = line3
                NumericUpDown4.Value = sr.ReadLine()
            End If

            sr.Close()
        Catch ex As Exception
            '例外が発生した時の処理
        End Try

        Return onedat
    End Function


    ''' <summary>
    ''' Writes the five lines in the order ConfLoad reads them, replacing the file. It returns the
    ''' exception message on failure.
    ''' </summary>
    Function ConfSave(FileNamae As String) As String

        Dim onedat As String = ""
        Dim sw As System.IO.StreamWriter

        Try

            sw = New System.IO.StreamWriter(FileNamae, False, System.Text.Encoding.GetEncoding("shift_jis"))

            If CheckBox1.Checked Then
                sw.WriteLine("1")
            Else
                sw.WriteLine("0")

            End If
            sw.WriteLine(NumericUpDown1.Value)
            sw.WriteLine(NumericUpDown2.Value)
            sw.WriteLine(NumericUpDown3.Value)
            sw.WriteLine(NumericUpDown4.Value)


            sw.Close()
        Catch ex As Exception
            '例外が発生した時の処理
            onedat = ex.Message
        End Try
        Return onedat
    End Function

    ''' <summary>
    ''' Moves to the next file. Unsaved grid rows are lost, since shokisettei clears the grid and
    ''' reloads only what Button5 wrote.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        COUNTT = COUNTT + 1
        If Form1.DataGridView1.RowCount <= COUNTT Then
            MsgBox("これ以上データがありません")
            COUNTT = COUNTT - 1
            Exit Sub
        End If
        shokisettei()
    End Sub

    ''' <summary>
    ''' Moves to the previous file, with the same rollback at the start of the list.
    ''' </summary>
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
    ''' Starts automatic detection for the current file. It loads the logo definition named by
    ''' column 2 of Form1's row and starts Timer2, which runs shougou whenever playback is paused.
    ''' Without a logo file, the file is logged in Form6; if CheckBox3 is checked, this handler then
    ''' moves to the next file and calls itself again, until a file has a logo or the list ends.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        ' The check copies pixels from the screen, so the form is kept above other windows while
        ' it runs.
        Me.TopMost = True
        ' Detection replaces any rows jikayomi loaded.
        DataGridView1.Rows.Clear()
        ' Rcount indexes the last row here too, so the start and end buttons work on the rows found.
        Rcount = -1
        StFlgg = False
        ' "0" matches neither verdict until a conclusive frame sets zenkekka.
        zenkekka = "0"
        kaishi = True
        Dim fnam As String = Form1.DataGridView1.Rows(COUNTT).Cells(2).Value & ".lgo"
        Dim myPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\CuiFfmpeg_vlc" & "\" & fnam

        count1 = 0

        If System.IO.File.Exists(myPath) Then


            ' File layout is X and Y offset from the window corner, then width, then height, then
            ' one x line and one y line per logo point. rogo holds as many points as the logo tool
            ' makes; column 0 is unused.
            Dim sr As New System.IO.StreamReader(myPath, System.Text.Encoding.GetEncoding("shift_jis"))
            'ロゴの位置とサイズを読み込む
            ZahyouX = sr.ReadLine()
            ZahyouY = sr.ReadLine()
            ' Screen position of the region; Form3_Move keeps it current if the form moves.
            xx = Me.Left + ZahyouX
            yy = Me.Top + ZahyouY
            SizeX = sr.ReadLine()
            SizeY = sr.ReadLine()
            While sr.Peek() > -1
                rogo(count1, 1) = sr.ReadLine()
                rogo(count1, 2) = sr.ReadLine()
                count1 = count1 + 1
            End While
            sr.Close()
            ' Timer2 runs the first check as soon as playback is paused and no step is pending.
            Timer2.Start()
        Else
            If Not Form6.Visible Then
                Form6.Left = Me.Left
                Form6.Top = Me.Top + Me.Height
                Form6.StartPosition = FormStartPosition.Manual
                Form6.Show()
            End If
            Form6.TextBox1.Text = Form6.TextBox1.Text & vbCrLf & DateTime.Now.ToString & " " & TextBox1.Text & "  「ロゴデータがありません　続行します」"
            ' CheckBox3 chains files without user action.
            If CheckBox3.Checked Then
                COUNTT = COUNTT + 1
                If Form1.DataGridView1.RowCount <= COUNTT Then
                    MsgBox("これ以上データがありません")
                    COUNTT = COUNTT - 1
                    Exit Sub
                Else
                    shokisettei()
                    Button10_Click(Me, System.EventArgs.Empty)
                End If
            Else
                MsgBox("データの最後です")
            End If

        End If

    End Sub

    ' CMの判定---------------------
    Private Sub shougou()


        ' ロゴのサイズに合わせたBitmapを作成
        Dim bmp As Bitmap = New Bitmap(SizeX, SizeY)
        ' Bitmapへの描画用オブジェクト
        Dim gr As Graphics = Graphics.FromImage(bmp)
        ' 画面のキャプチャー　ロゴの位置で切り取る
        gr.CopyFromScreen(New Point(xx, yy), New Point(0, 0), bmp.Size)
        ' オブジェクトの開放
        gr.Dispose()

        ' The previous capture is disposed before it is replaced, so repeated checks do not pile
        ' up bitmaps.
        PictureBox1.Image?.Dispose()
        PictureBox1.Image = bmp
        PictureBox1.Update()

        'グレースケール化
        Dim filter As AForge.Imaging.Filters.IFilter = New AForge.Imaging.Filters.Grayscale(0.2125, 0.7154, 0.0721)

        ' grayImage and cannyImage are new bitmaps; bmp stays as PictureBox1's image.
        Dim grayImage As Bitmap = filter.Apply(bmp)

        ' Canny edge detection with low and high thresholds of 40 and 50; its pixels are counted
        ' below by brightness.
        Dim cannyFilter As AForge.Imaging.Filters.IFilter = New AForge.Imaging.Filters.CannyEdgeDetector(40, 50)

        Dim cannyImage As Bitmap = cannyFilter.Apply(grayImage)

        PictureBox2.Image?.Dispose()
        PictureBox2.Image = cannyImage

        PictureBox2.Update()


        Dim c As Color
        Dim cx As Integer
        Dim d As Double
        Dim b As Boolean = True

        Dim cc As Color
        Dim dd As Double
        Dim ddMax As Double = 0
        Dim ddMin As Double = 1
        Dim Ysyu1 As Integer 'グレースケールで検出されたピクセルのカウント
        Dim YYhan As Integer
        Dim dTahan As Double '検出されたピクセルの有効比率

        ' One pass over the region counts edge pixels brighter than NumericUpDown8 percent (cx)
        ' and tracks the darkest and brightest grayscale pixels.
        For y = 0 To SizeY - 1

            For x = 0 To SizeX - 1
                '白黒判定個数
                c = cannyImage.GetPixel(x, y)
                d = c.GetBrightness()
                '輝度の設定必要
                If d > Form1.NumericUpDown8.Value / 100 Then

                    cx = cx + 1
                End If

                '枠線部分の判定--------------------------------------
                cc = grayImage.GetPixel(x, y) 'グレースケール
                dd = cc.GetBrightness()
                If ddMax < dd Then
                    ddMax = dd
                End If
                If ddMin > dd Then
                    ddMin = dd
                End If

            Next x
        Next y

        ' A frame is inconclusive (b False) when edges cover more than NumericUpDown11 percent of
        ' the region, or when its grayscale brightness spans less than 0.1. For a 100 x 40 region
        ' and 20 percent, more than 800 edge pixels make it inconclusive.
        If cx / (SizeX * SizeY) > Form1.NumericUpDown11.Value / 100 Then
            b = False
        End If
        If ddMax - ddMin < 0.1 Then
            b = False
        End If

        '--------------------------------------------------------------------------
        'Cannyフィルタの黒数

        Ysyu1 = chousacount(grayImage, 0, 0)
        ' Not needed after this count.
        grayImage.Dispose()
        ' Edge pixels lying exactly on the logo points.
        YYhan = chousacount(cannyImage, 0, 0)
        Dim hanned1 As String = "×"


        ' A shifted count must be below YYhan / innn to count as a drop. NumericUpDown7 = 20 gives
        ' innn = 1.2, so with YYhan = 120 a shift must score under 100.
        Dim innn As Double = 1 + Form1.NumericUpDown7.Value / 100
        Dim WhCount As Integer = 0
        ' Shifts of 1 to 4 pixels in six directions give 24 comparisons. A high WhCount means the
        ' edges match the logo points only at their own position.
        For i = 1 To 4

            If YYhan / innn > chousacount(cannyImage, i, 0) Then WhCount = WhCount + 1
            If YYhan / innn > chousacount(cannyImage, -i, 0) Then WhCount = WhCount + 1
            If YYhan / innn > chousacount(cannyImage, 0, i) Then WhCount = WhCount + 1
            If YYhan / innn > chousacount(cannyImage, 0, -i) Then WhCount = WhCount + 1
            If YYhan / innn > chousacount(cannyImage, i, i) Then WhCount = WhCount + 1
            If YYhan / innn > chousacount(cannyImage, -i, -i) Then WhCount = WhCount + 1

        Next

        'Cannyフィルタの黒数が枠線と判定された場合顕著に表れる判定　３０％均衡

        If YYhan / count1 > 0.3 Then
            ' When over 30 percent of logo points lie on edges, more than 15 of the 24 shifts must
            ' drop. For example, count1 = 400 and YYhan = 150 give 0.375 and need at least 16
            ' drops.
            If WhCount > 15 Then
                hanned1 = "〇"

            End If
        Else

            ' Between 15 and 30 percent, all 24 shifts must drop; at 15 percent or below, the
            ' verdict stays ×.
            If YYhan / count1 > 0.15 Then
                If WhCount > 23 Then
                    hanned1 = "〇"

                End If
            End If
        End If

        ' Share of logo points that are bright in grayscale; this second test feeds skekkacount
        ' rather than the verdict.
        dTahan = Ysyu1 / count1
        Dim hanned2 As String
        If dTahan > Form1.NumericUpDown10.Value / 100 Then
            hanned2 = "□"
            skekkacount = skekkacount + 1
        Else
            hanned2 = "×"
        End If

        ' Debug log, newest line first; it is visible only while CheckBox2 is on.
        If CheckBox2.Checked Then
            Dim ts As TimeSpan = New TimeSpan(0, 0, Me.VlcControl1.VlcMediaPlayer.Time / 1000)
            TextBox2.Text = ts.ToString & "  判定=" & hanned1 & " " & hanned2 & "  検出エッジ数" & YYhan & "   WhCount" & skekkacount & "   HanCount" & HanCount & "  総数" & cx & " " & b.ToString & vbCrLf & TextBox2.Text

        End If
        '------------------------------------------------------------
        If b = False Then
            ' An inconclusive frame repeats the last conclusive verdict, so a blank or busy frame
            ' does not by itself open or close a segment.
            hanned1 = zenkekka
        Else
            zenkekka = hanned1
        End If

        ' A hit opens a segment if none is open, and always clears the gap counters.
        If hanned1 = "〇" Then
            '状態スタート
            If StFlgg = False Then
                'スタートの時間を設定する
                Dim ts As TimeSpan = New TimeSpan(0, 0, Math.Max(0, Me.VlcControl1.VlcMediaPlayer.Time / 1000 - Form1.NumericUpDown6.Value))
                ' The segment start is pulled back NumericUpDown6 seconds from the first frame
                ' that shows the logo, but not before the start of the video.
                DataGridView1.Rows.Add("", ts.ToString, "", TextBox1.Text)
                ' ichi and Rcount follow the new row as Button3 would set them.
                ichi = Me.VlcControl1.VlcMediaPlayer.Time / 1000
                Rcount = Rcount + 1
                StFlgg = True
            End If
            HanCount = 0
            skekkacount = 0
        Else
            '状態スタート中にCMが来た場合---------------------
            If StFlgg = True Then
                ' The first miss after a hit fixes the tentative end: now plus NumericUpDown6
                ' minus one step of NumericUpDown4. At 600 s with margin 3 and step 2, this gives
                ' 601 s, 00:10:01.
                If HanCount = 0 Then
                    Dim ts As TimeSpan = New TimeSpan(0, 0, Me.VlcControl1.VlcMediaPlayer.Time / 1000 + Form1.NumericUpDown6.Value - Form1.NumericUpDown4.Value)
                    syujikan = ts.ToString
                End If
                'グレーゾーン計測
                HanCount = HanCount + 1

                ' The gap must span more than NumericUpDown5 seconds of steps; NumericUpDown5 = 30
                ' with a step of 2 needs at least 16 misses.
                If HanCount > Form1.NumericUpDown5.Value / Form1.NumericUpDown4.Value Then

                    ' The segment closes only if fewer than NumericUpDown9 percent of those misses
                    ' were "□". With 16 misses and 50 percent, skekkacount must be 7 or less.
                    ' Otherwise the segment stays open and the test repeats on every further miss.
                    If skekkacount < (HanCount * Form1.NumericUpDown9.Value / 100) Then
                        ' Rcount indexes the open row.
                        DataGridView1.Rows(Rcount).Cells(2).Value = syujikan
                        StFlgg = False
                    End If
                End If

            End If
        End If
        '動画が連続して無い場合----------------------------------------
        Dim nowvv As Double = Me.VlcControl1.VlcMediaPlayer.Time / 1000
        Dim nowlen As Double = Me.VlcControl1.VlcMediaPlayer.Length / 1000
        ' Each step seeks NumericUpDown4 seconds ahead and pauses. Timer5 then plays until VLC
        ' reports playing, and Timer3 pauses again. This way a fresh frame is on screen before
        ' Timer2 runs the next check. A step is taken only while it and that playback fit before
        ' the end; Timer3 skips a tick while Timer5 waits, so the pause may take two intervals.
        If nowvv + Form1.NumericUpDown4.Value + 2 * Timer3.Interval / 1000 < nowlen Then
            ' Leaving here also skips re-arming Timer2 at the end, so no further check runs.
            If Me.VlcControl1.IsPlaying Then
                Exit Sub
            Else
                ' Each check advances by Form1.NumericUpDown4 seconds.
                Me.VlcControl1.VlcMediaPlayer.Time = (nowvv + Form1.NumericUpDown4.Value) * 1000
                Me.VlcControl1.Pause()
                Timer3.Start()
                Timer5.Start()
                kidouFlg = True
            End If
        Else
            ' Near the end, detection stops and any open segment is closed.
            kaishi = False
            Me.TopMost = False
            If StFlgg = True Then
                ' The end is now plus the margin minus one step, replaced by syujikan when the
                ' video ended during a gap.
                Dim ts As TimeSpan = New TimeSpan(0, 0, Me.VlcControl1.VlcMediaPlayer.Time / 1000 + Form1.NumericUpDown6.Value - Form1.NumericUpDown4.Value)
                DataGridView1.Rows(Rcount).Cells(2).Value = ts.ToString
                If HanCount > 0 Then
                    'グレーゾーンにあった場合は、グレーゾーン開始時の終了時間を入れる
                    DataGridView1.Rows(Rcount).Cells(2).Value = syujikan
                Else
                    DataGridView1.Rows(Rcount).Cells(2).Value = ts.ToString
                End If

            End If
            Me.VlcControl1.Stop()
            If CheckBox3.Checked Then
                ' Button5 writes the files and loads the next file. If it went past the last file,
                ' the form has already closed and COUNTT is put back; otherwise detection restarts
                ' on the new file.
                Button5_Click(Me, System.EventArgs.Empty)
                If Form1.DataGridView1.RowCount <= COUNTT Then
                    MsgBox("これ以上データがありません")
                    COUNTT = COUNTT - 1
                    Exit Sub
                Else
                    Button10_Click(Me, System.EventArgs.Empty)
                    Exit Sub
                End If
            Else
                MsgBox("データの最後です")
            End If


        End If

        ' Timer2 is re-armed for the next check only while detection is on.
        If kaishi Then Timer2.Start()


    End Sub

    ''' <summary>
    ''' Counts logo points whose pixel, moved by (hx, hy), is brighter than NumericUpDown8 percent.
    ''' The first point at or past the right or bottom edge ends the count, so the result covers
    ''' only the points before it in file order. For example, with SizeX 100, a point at x 98 and hx
    ''' 3 stops the count there.
    ''' </summary>
    Private Function chousacount(picimg As Bitmap, hx As Integer, hy As Integer) As Integer
        Dim csum As Integer = 0
        Dim cx As Integer
        Dim cy As Integer
        Dim cc As Color
        Dim dd As Double

        'カウント数はrogoと一致　増分 hx hy
        For i = 0 To count1 - 1
            cx = rogo(i, 1)
            cy = rogo(i, 2)
            If cx + hx >= SizeX Then Return csum
            If cy + hy >= SizeY Then Return csum
            ' A point pushed past the left or top edge is skipped.
            If cx + hx < 0 Or cy + hy < 0 Then Continue For

            cc = picimg.GetPixel(cx + hx, cy + hy)
            dd = cc.GetBrightness()
            If dd > Form1.NumericUpDown8.Value / 100 Then csum = csum + 1

        Next
        Return csum
    End Function

    ''' <summary>
    ''' Waits until VLC is paused and no step is pending, then stops itself so shougou runs once;
    ''' shougou starts it again.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        If Me.VlcControl1.IsPlaying Then

        Else
            If kidouFlg Then
                Exit Sub
            End If
            Timer2.Stop()
            shougou()

        End If

    End Sub


    ''' <summary>
    ''' Stops detection: shougou no longer re-arms Timer2, though a step already under way still
    ''' finishes.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Me.TopMost = False
        kaishi = False
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked Then

            TextBox2.Visible = True
        Else
            TextBox2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Clicking a start or end cell seeks there and plays briefly, then Timer3 pauses again.
    ''' kidouFlg is not set on this path.
    ''' </summary>
    Private Sub DataGridView1_Click(sender As Object, e As EventArgs) Handles DataGridView1.Click
        If Me.DataGridView1.CurrentCell Is Nothing Then Exit Sub
        If (Me.DataGridView1.CurrentCell.ColumnIndex > 0) And (Me.DataGridView1.CurrentCell.ColumnIndex < 3) Then
            If Me.VlcControl1.IsPlaying Then
                Exit Sub
            End If
            ' Empty time cells are ignored, since SecConv needs hh:mm:ss.
            If DataGridView1.CurrentCell.Value = "" Then Exit Sub
            Me.VlcControl1.VlcMediaPlayer.Time = SecConv(DataGridView1.CurrentCell.Value) * 1000
            Me.VlcControl1.Play()
            Timer5.Start()
            Timer3.Start()
        End If
    End Sub

    ''' <summary>
    ''' Writes the current time into the selected start or end cell. It warns when the end would not
    ''' be after the start, but writes the time anyway.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        If Me.DataGridView1.CurrentCell Is Nothing Then Exit Sub
        Dim col As Integer = DataGridView1.CurrentCellAddress.X
        Dim row As Integer = DataGridView1.CurrentCellAddress.Y

        If col = 1 Then
            ' For a start cell, the check compares with the row's end, if it has one.
            If DataGridView1.Rows(row).Cells(2).Value <> "" Then
                Dim chkkp As Integer = SecConv(DataGridView1.Rows(row).Cells(2).Value)
                Dim chkst As Double = Me.VlcControl1.VlcMediaPlayer.Time / 1000
                If chkkp <= chkst Then
                    MsgBox("時間が逆転しています留意")
                End If
            End If
        End If
        ' For an end cell, the check compares with the row's start.
        If col = 2 Then
            Dim chkkp As Integer = SecConv(DataGridView1.Rows(row).Cells(1).Value)
            Dim chkst As Double = Me.VlcControl1.VlcMediaPlayer.Time / 1000
            If chkst <= chkkp Then
                MsgBox("時間が逆転しています留意")
            End If
        End If
        Dim ts As TimeSpan = New TimeSpan(0, 0, Me.VlcControl1.VlcMediaPlayer.Time / 1000)
        If (Me.DataGridView1.CurrentCell.ColumnIndex > 0) And (Me.DataGridView1.CurrentCell.ColumnIndex < 3) Then
            DataGridView1.CurrentCell.Value = ts.ToString
        End If
    End Sub

    ''' <summary>
    ''' Turns "hh:mm:ss" into seconds: characters 0-1 are hours, 3-4 minutes and 6-7 seconds, so
    ''' "01:02:03" gives 3600 + 120 + 3 = 3723. Shorter or non-numeric text throws.
    ''' </summary>
    Private Function SecConv(Sjikan As String) As Integer

        Dim cncvMiri As Integer
        Dim cncvSec As Integer
        Dim cncvMin As Integer

        cncvMiri = CInt(Sjikan.Substring(6, 2))
        cncvSec = CInt(Sjikan.Substring(3, 2)) * 60
        cncvMin = CInt(Sjikan.Substring(0, 2)) * 3600

        Return cncvMiri + cncvSec + cncvMin

    End Function

    ''' <summary>
    ''' Keeps the capture region over the same part of the player when the form is dragged.
    ''' </summary>
    Private Sub Form3_Move(sender As Object, e As EventArgs) Handles MyBase.Move
        xx = Me.Left + ZahyouX
        yy = Me.Top + ZahyouY
    End Sub

    Private Sub 行削除ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 行削除ToolStripMenuItem.Click
        ' Removes each row of the selected cells once; a cell is skipped only when its row equals
        ' the row handled just before it. Each removal lowers Rcount and clears StFlgg, so
        ' detection opens a fresh segment rather than ending a deleted one.
        Dim prevrow As Integer = 1000
        For Each ce As DataGridViewCell In DataGridView1.SelectedCells
            If ce.RowIndex <> prevrow Then
                DataGridView1.Rows.RemoveAt(ce.RowIndex)
                Rcount = Rcount - 1
                StFlgg = False
                prevrow = ce.RowIndex
            End If
        Next
    End Sub


    ''' <summary>
    ''' Selects the full rows of the selected cells and puts the grid's clipboard text on the
    ''' clipboard: tab-separated cells, one line per row, the layout both paste handlers split.
    ''' StFlgg is cleared as well.
    ''' </summary>
    Private Sub 行コピーToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 行コピーToolStripMenuItem.Click

        Dim prevrow As Integer = 1000
        For Each ce As DataGridViewCell In DataGridView1.SelectedCells
            If ce.RowIndex <> prevrow Then
                DataGridView1.Rows.Item(ce.RowIndex).Selected = True
                StFlgg = False
                prevrow = ce.RowIndex
            End If
        Next
        Clipboard.SetDataObject(Me.DataGridView1.GetClipboardContent)
    End Sub

    ''' <summary>
    ''' クリップボードデータを現在選択されているセルの次の行に挿入します。
    ''' </summary>
    Private Sub 行貼付挿入ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 行貼付挿入ToolStripMenuItem.Click
        '挿入する位置
        Dim insRow As Integer
        ' With no current cell, rows are inserted after row 0.
        If DataGridView1.CurrentCell Is Nothing Then
            insRow = 0
        Else
            insRow = DataGridView1.CurrentCell.RowIndex
        End If

        Dim copyString As String
        copyString = Clipboard.GetText
        'クリップボードにデータが無ければ中断
        If String.IsNullOrEmpty(copyString) Then Exit Sub
        '改行コードを統一
        copyString = copyString.Replace(vbCrLf, vbLf)
        copyString = copyString.Replace(vbCr, vbLf)
        'データの編集
        '末尾の改行を除去
        copyString = copyString.TrimEnd(CType(vbLf, Char()))
        '行に分割
        Dim rows As String() = copyString.Split(CType(vbLf, Char()))
        For Each r As String In rows
            ' Each line must have exactly one field per grid column. Pasting stops at the first
            ' line that does not, and rows already inserted stay.
            Dim cells As String() = r.Split(CType(vbTab, Char()))
            '行毎の列数が揃っているか確認する
            If Not cells.Length = DataGridView1.ColumnCount Then
                MsgBox("列数が違います。全てのセルを選択してください")
                Exit Sub
            End If
            'セルを追加
            DataGridView1.Rows.Insert(insRow + 1)
            Dim addedRow As DataGridViewRow = DataGridView1.Rows(insRow + 1)
            For i As Integer = 0 To addedRow.Cells.Count - 1
                addedRow.Cells(i).Value = cells(i)
            Next
            ' Advancing insRow keeps the pasted rows in clipboard order.
            insRow += 1
            ' Rcount grows with each inserted row so it keeps indexing the last row.
            Rcount = Rcount + 1
        Next

    End Sub

    ''' <summary>
    ''' クリップボードデータを現在選択されているセルの上の行に追加します。
    ''' </summary>
    Private Sub 行直上に貼付挿入ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 行直上に貼付挿入ToolStripMenuItem.Click
        ' A current cell is needed; rows are inserted at its index, pushing it down.
        If DataGridView1.CurrentCell Is Nothing Then Exit Sub
        '挿入する位置
        Dim insRow As Integer = DataGridView1.CurrentCell.RowIndex
        Dim copyString As String
        copyString = Clipboard.GetText
        'クリップボードにデータが無ければ中断
        If String.IsNullOrEmpty(copyString) Then Exit Sub
        '改行コードを統一
        copyString = copyString.Replace(vbCrLf, vbLf)
        copyString = copyString.Replace(vbCr, vbLf)
        'データの編集
        '末尾の改行を除去
        copyString = copyString.TrimEnd(CType(vbLf, Char()))
        '行に分割
        Dim rows As String() = copyString.Split(CType(vbLf, Char()))
        For Each r As String In rows
            Dim cells As String() = r.Split(CType(vbTab, Char()))
            '行毎の列数が揃っているか確認する
            If Not cells.Length = DataGridView1.ColumnCount Then
                MsgBox("列数が違います。全てのセルを選択してください")
                Exit Sub
            End If
            'セルを追加
            DataGridView1.Rows.Insert(insRow)
            Dim addedRow As DataGridViewRow = DataGridView1.Rows(insRow)
            For i As Integer = 0 To addedRow.Cells.Count - 1
                addedRow.Cells(i).Value = cells(i)
            Next
            ' Each next row goes below the one just inserted, so clipboard order is kept.
            insRow += 1
            Rcount = Rcount + 1
        Next
    End Sub

    ''' <summary>
    ''' Copies the rows as the copy command does, then removes them as the delete command does.
    ''' </summary>
    Private Sub 行切取ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 行切取ToolStripMenuItem.Click
        Dim prevrow As Integer = 1000
        For Each ce As DataGridViewCell In DataGridView1.SelectedCells
            If ce.RowIndex <> prevrow Then
                DataGridView1.Rows.Item(ce.RowIndex).Selected = True
                StFlgg = False
                prevrow = ce.RowIndex
            End If
        Next
        Clipboard.SetDataObject(Me.DataGridView1.GetClipboardContent)
        prevrow = 1000
        For Each ce As DataGridViewCell In DataGridView1.SelectedCells
            If ce.RowIndex <> prevrow Then
                DataGridView1.Rows.RemoveAt(ce.RowIndex)
                Rcount = Rcount - 1
                StFlgg = False
                prevrow = ce.RowIndex
            End If
        Next
    End Sub


    ''' <summary>
    ''' Column 0 is the group whose command file Button5 writes; groups 1 to 5 and the empty group
    ''' match its six passes.
    ''' </summary>
    Private Sub グループ１ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles グループ１ToolStripMenuItem.Click
        Dim prevrow As Integer = 1000
        For Each ce As DataGridViewCell In DataGridView1.SelectedCells
            If ce.RowIndex <> prevrow Then
                DataGridView1.Rows(ce.RowIndex).Cells.Item(0).Value = "1" 'Tpye(文字数値日付）が入る　文字ならVBコード内で変換する必要有り
                prevrow = ce.RowIndex
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same as group 1, with "2".
    ''' </summary>
    Private Sub グループ２ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles グループ２ToolStripMenuItem.Click
        Dim prevrow As Integer = 1000
        For Each ce As DataGridViewCell In DataGridView1.SelectedCells
            If ce.RowIndex <> prevrow Then
                DataGridView1.Rows(ce.RowIndex).Cells.Item(0).Value = "2" 'Tpye(文字数値日付）が入る　文字ならVBコード内で変換する必要有り
                prevrow = ce.RowIndex
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same as group 1, with "3".
    ''' </summary>
    Private Sub グループ３ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles グループ３ToolStripMenuItem.Click
        Dim prevrow As Integer = 1000
        For Each ce As DataGridViewCell In DataGridView1.SelectedCells
            If ce.RowIndex <> prevrow Then
                DataGridView1.Rows(ce.RowIndex).Cells.Item(0).Value = "3" 'Tpye(文字数値日付）が入る　文字ならVBコード内で変換する必要有り
                prevrow = ce.RowIndex
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same as group 1, with "4".
    ''' </summary>
    Private Sub グループ４ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles グループ４ToolStripMenuItem.Click
        Dim prevrow As Integer = 1000
        For Each ce As DataGridViewCell In DataGridView1.SelectedCells
            If ce.RowIndex <> prevrow Then
                DataGridView1.Rows(ce.RowIndex).Cells.Item(0).Value = "4" 'Tpye(文字数値日付）が入る　文字ならVBコード内で変換する必要有り
                prevrow = ce.RowIndex
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same as group 1, with "5".
    ''' </summary>
    Private Sub グループ５ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles グループ５ToolStripMenuItem.Click
        Dim prevrow As Integer = 1000
        For Each ce As DataGridViewCell In DataGridView1.SelectedCells
            If ce.RowIndex <> prevrow Then
                DataGridView1.Rows(ce.RowIndex).Cells.Item(0).Value = "5" 'Tpye(文字数値日付）が入る　文字ならVBコード内で変換する必要有り
                prevrow = ce.RowIndex
            End If
        Next
    End Sub

    ''' <summary>
    ''' Clears the group, returning the rows to the ungrouped file.
    ''' </summary>
    Private Sub 指定解除ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 指定解除ToolStripMenuItem.Click
        Dim prevrow As Integer = 1000
        For Each ce As DataGridViewCell In DataGridView1.SelectedCells
            If ce.RowIndex <> prevrow Then
                DataGridView1.Rows(ce.RowIndex).Cells.Item(0).Value = "" 'Tpye(文字数値日付）が入る　文字ならVBコード内で変換する必要有り
                prevrow = ce.RowIndex
            End If
        Next
    End Sub

    Private Sub VlcControl1_VlcLibDirectoryNeeded(sender As Object, e As Vlc.DotNet.Forms.VlcLibDirectoryNeededEventArgs) Handles VlcControl1.VlcLibDirectoryNeeded
        ' libVLC is loaded from the folder in Form1.TextBox18.
        e.VlcLibDirectory = New IO.DirectoryInfo(Form1.TextBox18.Text)

    End Sub

    ''' <summary>
    ''' Second half of every step: it waits while Timer5 is still starting playback, then pauses at
    ''' the first tick on which VLC reports playing, stops itself and clears kidouFlg. Its interval
    ''' is NumericUpDown4 x 10 ms, so 2 gives 20 ms.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        If Timer5.Enabled Then Exit Sub
        If Me.VlcControl1.IsPlaying Then
            Me.VlcControl1.Pause()
            Timer3.Stop()
            kidouFlg = False
        End If

    End Sub

    ''' <summary>
    ''' Moves the trackbar and the time label with playback; positions at 0 or beyond the trackbar's
    ''' range are skipped so Value stays valid.
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        If (Me.VlcControl1.VlcMediaPlayer.Time / 1000 > 0) And (Me.VlcControl1.VlcMediaPlayer.Time / 1000 < TrackBar1.Maximum) Then
            TrackBar1.Value = Me.VlcControl1.VlcMediaPlayer.Time / 1000

            TrackBar1.Update()
            Dim ts As TimeSpan = New TimeSpan(0, 0, Me.VlcControl1.VlcMediaPlayer.Time / 1000)

            Label7.Text = ts.ToString
            Label7.Update()
        End If
    End Sub

    ''' <summary>
    ''' Stops Timer4 during the drag so it does not move the thumb back.
    ''' </summary>
    Private Sub TrackBar1_MouseDown(sender As Object, e As MouseEventArgs) Handles TrackBar1.MouseDown
        Timer4.Stop()
    End Sub

    Private Sub TrackBar1_MouseUp(sender As Object, e As MouseEventArgs) Handles TrackBar1.MouseUp
        ' The seek applies only when paused. Timer4 restarts either way.
        If Not Me.VlcControl1.VlcMediaPlayer.IsPlaying Then
            ' Play comes before setting the time; Timer5 and Timer3 then pause at the new place.
            Me.VlcControl1.Play()
            Me.VlcControl1.VlcMediaPlayer.Time = TrackBar1.Value * 1000
            Timer3.Start()
            Timer5.Start()

        End If
        Timer4.Start()
        Button9.Focus()
    End Sub

    ''' <summary>
    ''' Plain player controls: no timers are started and kidouFlg is left alone.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        VlcControl1.Play()
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        VlcControl1.Pause()
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        VlcControl1.Stop()
    End Sub


    ''' <summary>
    ''' Speed is applied on mouse release only.
    ''' </summary>
    Private Sub NumericUpDown3_MouseUp(sender As Object, e As MouseEventArgs) Handles NumericUpDown3.MouseUp
        VlcControl1.Rate = NumericUpDown3.Value
        Button1.Focus()
    End Sub

    Private Sub NumericUpDown1_MouseUp(sender As Object, e As MouseEventArgs) Handles NumericUpDown1.MouseUp
        Button1.Focus()
    End Sub

    Private Sub NumericUpDown2_MouseUp(sender As Object, e As MouseEventArgs) Handles NumericUpDown2.MouseUp
        Button1.Focus()
    End Sub

    ''' <summary>
    ''' shokisettei applies the mute again for each new file.
    ''' </summary>
    Private Sub CheckBox4_Click(sender As Object, e As EventArgs) Handles CheckBox4.Click

        VlcControl1.Audio.IsMute = CheckBox4.Checked

    End Sub

    ''' <summary>
    ''' This is Form3's NumericUpDown4, which sets the length of each brief playback; the detection
    ''' step size comes from Form1.NumericUpDown4.
    ''' </summary>
    Private Sub NumericUpDown4_MouseUp(sender As Object, e As MouseEventArgs) Handles NumericUpDown4.MouseUp
        Me.Timer3.Interval = NumericUpDown4.Value * 10
        Button1.Focus()
    End Sub

    ''' <summary>
    ''' Calls Play on each tick until VLC reports playing, then stops; Timer3 waits for that before
    ''' pausing.
    ''' </summary>
    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        If Not Me.VlcControl1.VlcMediaPlayer.IsPlaying = True Then
            VlcControl1.Play()
        Else
            Timer5.Stop()
        End If

    End Sub
End Class
