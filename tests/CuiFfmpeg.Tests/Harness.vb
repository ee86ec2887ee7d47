Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports Vlc.DotNet.Forms

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the tests the way the program joins its forms: on one UI thread, where My.Forms keeps the
''' default instances, with Form1 holding the queue. Message boxes are answered by a timer and
''' their texts kept in Messages.
''' </summary>
Friend Module Harness
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private ReadOnly uiThread As Thread = StartUiThread()
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Home As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
    Public ReadOnly OutDir As String = Home & "/out"

    Public ReadOnly Property Forms As Global.CuiFfmpeg.My.MyProject.MyForms
        Get
            Return Global.CuiFfmpeg.My.MyProject.Forms
        End Get
    End Property

    Private Function StartUiThread() As Thread
        Dim t As New Thread(Sub()
                                Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
                                Dim closer As New System.Windows.Forms.Timer With {.Interval = 100}
                                AddHandler closer.Tick, AddressOf AnswerMessageBoxes
                                closer.Start()
                                For Each a In work.GetConsumingEnumerable()
                                    a()
                                Next
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        Return t
    End Function

    Private Sub AnswerMessageBoxes(sender As Object, e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.Close()
            End If
        Next
    End Sub

    ''' <summary>Runs body on the UI thread, then closes every form it left open.</summary>
    Public Sub OnUi(body As Action)
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            work.Add(Sub()
                         Try
                             Messages.Clear()
                             body()
                         Catch ex As Exception
                             failure = ex
                         Finally
                             For Each f In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
                                 f.Close()
                             Next
                             Pump(300)
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Public Sub WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 60)
        Dim limit As Date = Date.Now.AddSeconds(seconds)
        Do Until condition()
            If Date.Now > limit Then Throw New TimeoutException()
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    Public Sub Pump(milliseconds As Integer)
        Dim limit As Date = Date.Now.AddMilliseconds(milliseconds)
        WaitFor(Function() Date.Now > limit)
    End Sub

    ''' <summary>Waits until the player has paused again and none of the given timers runs.</summary>
    Public Sub WaitStill(player As VlcControl, ParamArray timers As System.Windows.Forms.Timer())
        WaitFor(Function() player.VlcMediaPlayer.Length > 0 AndAlso Not player.IsPlaying AndAlso
                    Not timers.Any(Function(t) t.Enabled))
    End Sub

    ''' <summary>
    ''' A 20 second 480x270 video on a softly moving gray wave; with logo, a white box (the station
    ''' logo) shows at x 400, y 20, 50x30, from 4 s to 12 s. Returns its path with "\" separators.
    ''' </summary>
    Public Function Video(name As String, logo As Boolean) As String
        Dim file As String = Home & "/videos/" & name & ".mp4"
        If Not IO.File.Exists(file) Then
            Directory.CreateDirectory(Home & "/videos")
            Dim box As String = If(logo, ",drawbox=x=400:y=20:w=50:h=30:color=white:t=3:enable='between(t,4,12)'", "")
            Dim args As String = "-loglevel error -y -f lavfi -i color=c=gray:s=480x270:r=25:d=20 -vf " &
                """geq=lum='128+30*sin(2*PI*(X/60+T/3))':cb=128:cr=128" & box & """ -pix_fmt yuv420p " & file
            Using p As Process = Process.Start(New ProcessStartInfo("ffmpeg", args) With {.UseShellExecute = False})
                p.WaitForExit()
            End Using
        End If
        Return file.Replace("/", "\")
    End Function

    ''' <summary>
    ''' Shows a new Form1 whose queue holds the rows (path, station), with an empty OutDir and no
    ''' settings folder until Form1 makes it.
    ''' </summary>
    Public Function Queue(ParamArray rows As String()()) As Global.CuiFfmpeg.Form1
        If Directory.Exists(OutDir) Then Directory.Delete(OutDir, True)
        Directory.CreateDirectory(OutDir)
        If Directory.Exists(Home & "/CuiFfmpeg_vlc") Then Directory.Delete(Home & "/CuiFfmpeg_vlc", True)
        Dim f1 = Forms.Form1
        f1.Show()
        f1.TextBox16.Text = OutDir.Replace("/", "\")
        For Each r In rows
            f1.DataGridView1.Rows.Add(r(0), "", If(r.Length > 1, r(1), ""), "")
        Next
        Return f1
    End Function

    ''' <summary>Opens the cut editor from Form1 and waits until it has paused on the first file.</summary>
    Public Function OpenCutEditor() As Global.CuiFfmpeg.Form3
        Forms.Form1.Button2.PerformClick()
        Dim f3 = Forms.Form3
        WaitStill(f3.VlcControl1, f3.Timer1, f3.Timer3, f3.Timer5)
        Return f3
    End Function

    ''' <summary>Clicks one of Form3's step buttons and waits until the step has played.</summary>
    Public Sub Click(button As Button, f3 As Global.CuiFfmpeg.Form3)
        button.PerformClick()
        WaitStill(f3.VlcControl1, f3.Timer3, f3.Timer5)
    End Sub

    ''' <summary>Each grid row as its cell values joined by spaces.</summary>
    Public Function Cells(grid As DataGridView) As String()
        Return grid.Rows.Cast(Of DataGridViewRow)().Select(
            Function(r) String.Join(" ", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value))).ToArray()
    End Function

    Public Sub Xdotool(args As String)
        Using p As Process = Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False})
            WaitFor(Function() p.HasExited)
        End Using
        Pump(200)
    End Sub
End Module
