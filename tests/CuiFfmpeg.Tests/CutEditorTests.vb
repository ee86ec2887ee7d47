''' <summary>
''' Drives the cut editor, Form3, through Form1's default instance on the harness's UI thread. Each
''' test fills the queue with Queue, which also empties OutDir, then opens the editor with
''' OpenCutEditor so the player has paused on the first file. It then presses buttons and menu items
''' and checks the grid rows, the message texts the harness collected, and the command lists the
''' editor writes to OutDir. Step buttons go through Click so each step has finished playing before
''' the next check reads the player.
''' </summary>
Public Class CutEditorTests

    ''' <summary>
    ''' Builds one list line in the form the editor saves for a copied cut; the dummy input and
    ''' output names are never read back, because the rows loaded from such a list carry the queued
    ''' file's name.
    ''' </summary>
    Private Shared Function Line(start As String, [stop] As String) As String
        Return $"ffmpeg -y -ss {start} -to {[stop]} -i ""x"" -c:v copy -c:a copy -async 1 ""y"""
    End Function

    ''' <summary>
    ''' Reads a time cell such as 00:00:05 as 5 seconds; an empty cell makes TimeSpan.Parse throw,
    ''' so it is used only on rows that have both times.
    ''' </summary>
    Private Shared Function Seconds(cell As DataGridViewCell) As Double
        Return TimeSpan.Parse(CStr(cell.Value)).TotalSeconds
    End Function

    <Fact>
    Public Sub QueuedVideoOpensInCutEditorAndLogoTool()
        OnUi(Sub()
                 Queue({Video("rec", False), "TV1"})
                 Dim f3 = OpenCutEditor()
                 Assert.Equal("rec", f3.TextBox1.Text)
                 Assert.Equal("00:00:20", f3.Label5.Text)
                 f3.Close()
                 Forms.Form1.Button3.PerformClick()
                 Dim f4 = Forms.Form4
                 ' Label17 is filled some time after Form4 opens, so the test polls until it no
                 ' longer shows its designer text.
                 WaitFor(Function() f4.Label17.Text <> "Label17")
                 Assert.Equal("TV1", f4.TextBox4.Text)
                 Assert.Equal("00:00:20", f4.Label17.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub MarksAreSavedAsFfmpegLinesWithAnIndex()
        OnUi(Sub()
                 Dim path = Video("rec", False)
                 Dim f1 = Queue({path})
                 Dim f3 = OpenCutEditor()
                 f3.NumericUpDown1.Value = 5
                 Click(f3.Button1, f3)
                 f3.Button3.PerformClick()
                 ' After Button2 the end mark is expected to come before the start; the editor
                 ' must refuse it with the quoted message and keep the end cell empty.
                 Click(f3.Button2, f3)
                 f3.Button4.PerformClick()
                 Assert.Equal({"時間が逆転しています"}, Messages)
                 Assert.Equal("", f3.DataGridView1(2, 0).Value)

                 Click(f3.Button1, f3)
                 Click(f3.Button1, f3)
                 f3.Button4.PerformClick()
                 ' With NumericUpDown1 at 5, each Button1 step moves about 5 s, so the start lands
                 ' near 5 s and the end, two steps later, near 10 s; the ranges allow for the
                 ' player stopping near, not on, the stepped time.
                 Assert.InRange(Seconds(f3.DataGridView1(1, 0)), 4, 7)
                 Assert.InRange(Seconds(f3.DataGridView1(2, 0)), 9, 14)
                 Dim start = f3.DataGridView1(1, 0).Value, [stop] = f3.DataGridView1(2, 0).Value
                 f3.Button5.PerformClick()
                 Dim o = OutDir.Replace("/", "\")
                 ' A saved row becomes one stream-copy ffmpeg command in rec.txt, the list named
                 ' after the video, with its part written to rec1.mp4.
                 Assert.Equal({$"ffmpeg -y -ss {start} -to {[stop]} -i ""{path}"" -c:v copy -c:a copy -async 1 ""{o}\rec1.mp4"""},
                              File.ReadAllLines(OutDir & "/rec.txt"))
                 Assert.Equal({$"file '{o}\rec1.mp4'"}, File.ReadAllLines(OutDir & "/recIndex.txt"))
                 Assert.Equal("設定完了", f1.DataGridView1(1, 0).Value)
             End Sub)
    End Sub

    <Fact>
    Public Sub MarksKeepEachRowClosedBeforeTheNext()
        OnUi(Sub()
                 Queue({Video("rec", False)}, {Video("rec", False)})
                 Dim f3 = OpenCutEditor()
                 f3.Button4.PerformClick()
                 f3.Button12.PerformClick()
                 ' The first start adds a row; a second start while that row has no end is refused
                 ' with the quoted message, the only message so far.
                 f3.Button3.PerformClick()
                 f3.Button3.PerformClick()
                 Assert.Equal({"終了時間が、入っていません"}, Messages)
                 Messages.Clear()

                 File.WriteAllLines(OutDir & "/rec.txt", {Line("00:00:01", "00:00:02")})
                 f3.Button6.PerformClick()
                 WaitStill(f3.VlcControl1, f3.Timer1, f3.Timer3, f3.Timer5)
                 ' A row read from a list already has its end, so the end mark is refused with the
                 ' first quoted message; the start then adds a row at 00:00:00, and the second
                 ' start is refused as before.
                 f3.Button4.PerformClick()
                 f3.Button3.PerformClick()
                 f3.Button3.PerformClick()
                 Assert.Equal({"すでにデータがあります追記できません", "終了時間が、入っていません"}, Messages)
                 ' Cells joins group, start, end and name, so the leading space is an empty group
                 ' and the double space an end not yet set.
                 Assert.Equal({" 00:00:01 00:00:02 rec", " 00:00:00  rec"}, Cells(f3.DataGridView1))
             End Sub)
    End Sub

    <Fact>
    Public Sub SaveDeletesEmptiedGroupsAndLogsAFileWithoutTimes()
        OnUi(Sub()
                 Dim f1 = Queue({Video("rec", False)}, {Video("rec2", False)})
                 File.WriteAllLines(OutDir & "/rec.txt", {Line("00:00:01", "00:00:02")})
                 File.WriteAllLines(OutDir & "/rec1.txt", {Line("00:00:03", "00:00:04")})
                 ' rec.txt holds the rows without a group, while rec1.txt and rec1Index.txt hold
                 ' group 1; the suffix is the group number.
                 File.WriteAllLines(OutDir & "/rec1Index.txt", {"file 'x'"})
                 Dim f3 = OpenCutEditor()
                 f3.DataGridView1.CurrentCell = f3.DataGridView1(1, 1)
                 ' The menu item 指定解除 takes row 1 out of group 1, so group 1 is left empty.
                 f3.指定解除ToolStripMenuItem.PerformClick()
                 f3.Button5.PerformClick()
                 ' Both rows now land in rec.txt, and the emptied group's list and index are
                 ' deleted.
                 Assert.Equal(2, File.ReadAllLines(OutDir & "/rec.txt").Length)
                 Assert.False(File.Exists(OutDir & "/rec1.txt") OrElse File.Exists(OutDir & "/rec1Index.txt"))

                 Assert.Equal("rec2", f3.TextBox1.Text)
                 ' rec2 has no rows, so saving logs its name with the quoted text to Form6's box
                 ' and leaves its queue status empty.
                 f3.Button5.PerformClick()
                 Assert.Contains("rec2  「時間が設定されていません", Forms.Form6.TextBox1.Text)
                 Assert.Equal({"設定完了", ""}, {f1.DataGridView1(1, 0).Value, f1.DataGridView1(1, 1).Value})
             End Sub)
    End Sub

    <Fact>
    Public Sub SavedListsAreReadBackWithTheirGroups()
        OnUi(Sub()
                 Queue({Video("rec", False)})
                 File.WriteAllLines(OutDir & "/rec.txt", {Line("00:00:01", "00:00:03")})
                 File.WriteAllLines(OutDir & "/rec2.txt", {Line("00:00:05", "00:00:07")})
                 Dim f3 = OpenCutEditor()
                 Assert.Equal({" 00:00:01 00:00:03 rec", "2 00:00:05 00:00:07 rec"}, Cells(f3.DataGridView1))
             End Sub)
    End Sub

    <Fact>
    Public Sub ContextMenuEditsRowsAndGroups()
        OnUi(Sub()
                 Queue({Video("rec", False)})
                 File.WriteAllLines(OutDir & "/rec.txt", {Line("00:00:01", "00:00:02"), Line("00:00:03", "00:00:04"), Line("00:00:05", "00:00:06")})
                 Dim f3 = OpenCutEditor()
                 Dim g = f3.DataGridView1
                 Dim pick = Sub(row As Integer)
                                g.ClearSelection()
                                g.CurrentCell = g(1, row)
                                g(1, row).Selected = True
                            End Sub
                 ' Starting from rows 1-2, 3-4 and 5-6: copy and paste duplicate the 1-2 row, the
                 ' row then at index 2 is the 3-4 row, which is cut and pasted above the top, and
                 ' deleting row 1 drops one copy of the 1-2 row.
                 pick(0)
                 f3.行コピーToolStripMenuItem.PerformClick()
                 f3.行貼付挿入ToolStripMenuItem.PerformClick()
                 pick(2)
                 f3.行切取ToolStripMenuItem.PerformClick()
                 pick(0)
                 f3.行直上に貼付挿入ToolStripMenuItem.PerformClick()
                 pick(1)
                 f3.行削除ToolStripMenuItem.PerformClick()
                 pick(2)
                 f3.グループ１ToolStripMenuItem.PerformClick()
                 Assert.Equal({" 00:00:03 00:00:04 rec", " 00:00:01 00:00:02 rec", "1 00:00:05 00:00:06 rec"}, Cells(g))
                 ' After these edits the start and end buttons still work on the last row.
                 f3.Button3.PerformClick()
                 ' A start, one step and an end on a new fourth row must raise no message and fill
                 ' its end cell.
                 Click(f3.Button1, f3)
                 f3.Button4.PerformClick()
                 Assert.Empty(Messages)
                 Assert.NotEqual("", g(2, 3).Value)

                 f3.Button5.PerformClick()
                 ' Saving splits the rows by group: the three ungrouped rows go to rec.txt, and
                 ' the group 1 row goes to rec1.txt.
                 Assert.Equal(3, File.ReadAllLines(OutDir & "/rec.txt").Length)
                 Assert.Contains("-ss 00:00:05 -to 00:00:06", File.ReadAllText(OutDir & "/rec1.txt"))
             End Sub)
    End Sub

    <Fact>
    Public Sub ReencodedLinesCarryTheSelectedTabsOptions()
        OnUi(Sub()
                 Dim path = Video("rec", False)
                 Dim f1 = Queue({path})
                 Dim o = OutDir.Replace("/", "\")
                 ' Each call rewrites rec.txt with one row, opens the editor so it reads that row,
                 ' and saves, so the saved line reflects Form1's options at that moment.
                 Dim save = Function() As String
                                File.WriteAllLines(OutDir & "/rec.txt", {Line("00:00:01", "00:00:02")})
                                OpenCutEditor().Button5.PerformClick()
                                Dim cut = File.ReadAllLines(OutDir & "/rec.txt").Single()
                                Assert.StartsWith($"ffmpeg -y -ss 00:00:01 -to 00:00:02 -i ""{path}"" ", cut)
                                Return cut
                            End Function
                 ' CheckBox5 makes the saved line re-encode with the selected tab's options; tab 0
                 ' here gives libx264 at CRF 20, size 640x360 and AAC audio at 128k.
                 f1.CheckBox5.Checked = True
                 f1.NumericUpDown1.Value = 20
                 f1.RadioButton5.Checked = True
                 f1.TextBox4.Text = "640"
                 f1.TextBox5.Text = "360"
                 f1.ComboBox5.Text = "128k"
                 Dim mp4 = save()
                 Assert.Contains(" -vcodec libx264 -crf 20", mp4)
                 Assert.Contains(" -s 640x360", mp4)
                 Assert.Contains(" -acodec aac -strict experimental  -b:a 128k", mp4)
                 Assert.EndsWith($"""{o}\rec1.mp4""", mp4)

                 f1.TabControl1.SelectedIndex = 1
                 f1.RadioButton3.Checked = True
                 f1.RadioButton9.Checked = True
                 f1.TextBox11.Text = "320"
                 f1.TextBox10.Text = "180"
                 Dim wmv = save()
                 Assert.Contains(" -vcodec wmv2 -b:v 2000k", wmv)
                 Assert.Contains(" -s 320x180", wmv)
                 Assert.EndsWith($"""{o}\rec1.wmv""", wmv)
                 Assert.Equal({$"file '{o}\rec1.wmv'"}, File.ReadAllLines(OutDir & "/recIndex.txt"))

                 f1.TabControl1.SelectedIndex = 2
                 f1.TextBox13.Text = "-c:v libvpx -b:v 1M"
                 f1.TextBox14.Text = "webm"
                 Assert.EndsWith($"""{path}"" -c:v libvpx -b:v 1M ""{o}\rec1.webm""", save())

                 ' Copied parts keep the input's extension, and so does the index.
                 f1.CheckBox5.Checked = False
                 Assert.EndsWith($"""{o}\rec1.mp4""", save())
                 Assert.Equal({$"file '{o}\rec1.mp4'"}, File.ReadAllLines(OutDir & "/recIndex.txt"))
             End Sub)
    End Sub

    <Fact>
    Public Sub StepButtonsMoveByTheSetAmountAndFileButtonsStopAtTheEnds()
        OnUi(Sub()
                 Queue({Video("rec", False)}, {Video("rec2", False)})
                 Dim f3 = OpenCutEditor()
                 Dim player = f3.VlcControl1.VlcMediaPlayer
                 ' Player time is in milliseconds; the default step is expected to move about 10
                 ' s, with up to 2.5 s of overshoot.
                 Dim t0 = player.Time
                 Click(f3.Button1, f3)
                 Assert.InRange(player.Time - t0, 10000, 12500)
                 Dim t1 = player.Time
                 Click(f3.Button8, f3)
                 Assert.InRange(player.Time - t1, -2000, -1)

                 ' Button7 on the first file and Button6 on the last are each refused with the
                 ' quoted message; between them, Button6 moves to rec2.
                 f3.Button7.PerformClick()
                 f3.Button6.PerformClick()
                 Assert.Equal("rec2", f3.TextBox1.Text)
                 f3.Button6.PerformClick()
                 Assert.Equal("rec2", f3.TextBox1.Text)
                 Assert.Equal({"これ以上データがありません", "これ以上データがありません"}, Messages)
             End Sub)
    End Sub

    <Fact>
    Public Sub TrackBarsClickedWhilePlayingKeepShowingThePosition()
        OnUi(Sub()
                 ' TrackBar has no PerformClick, so while the video plays the click is made with
                 ' the real pointer through xdotool, at the bar's centre in screen coordinates.
                 Dim clickWhilePlaying = Sub(player As Vlc.DotNet.Forms.VlcControl, play As Button, bar As TrackBar)
                                             play.PerformClick()
                                             WaitFor(Function() player.IsPlaying)
                                             Dim r = bar.RectangleToScreen(bar.ClientRectangle)
                                             Xdotool($"mousemove {r.X + r.Width \ 2} {r.Y + r.Height \ 2} click 1")
                                         End Sub
                 Queue({Video("rec", False)})
                 Dim f3 = OpenCutEditor()
                 clickWhilePlaying(f3.VlcControl1, f3.Button13, f3.TrackBar1)
                 Assert.True(f3.Timer4.Enabled)
                 f3.Close()
                 Forms.Form1.Button3.PerformClick()
                 Dim f4 = Forms.Form4
                 WaitStill(f4.VlcControl1, f4.Timer1, f4.Timer2, f4.Timer4)
                 clickWhilePlaying(f4.VlcControl1, f4.Button13, f4.TrackBar2)
                 Assert.True(f4.Timer3.Enabled)
             End Sub)
    End Sub

    <Fact>
    Public Sub PlayerSettingsSurviveClosingAndOpening()
        OnUi(Sub()
                 Queue({Video("rec", False)})
                 Dim f3 = OpenCutEditor()
                 f3.CheckBox1.Checked = False
                 f3.NumericUpDown1.Value = 7
                 f3.NumericUpDown2.Value = 3
                 f3.NumericUpDown3.Value = 2
                 f3.NumericUpDown4.Value = 20
                 f3.Close()
                 f3 = OpenCutEditor()
                 ' NumericUpDown values are Decimal, hence 7D; these settings and Timer3's 200 ms
                 ' interval must come back after the editor is closed and reopened.
                 Assert.Equal(New Object() {False, 7D, 3D, 2D, 20D, 200},
                              {f3.CheckBox1.Checked, f3.NumericUpDown1.Value, f3.NumericUpDown2.Value, f3.NumericUpDown3.Value, f3.NumericUpDown4.Value, f3.Timer3.Interval})
             End Sub)
    End Sub
End Class
