' Stand-in for the Vlc.DotNet.Forms player control, which NuGet does not serve here. It keeps
' only the members that CuiFfmpeg's forms call and hands the playback to LibVLCSharp and the
' system's libvlc, which draw the video into this control's own window.
Imports System.ComponentModel
Imports System.IO
Imports LibVLCSharp.Shared

Public Class VlcControl
    Inherits Control
    Implements ISupportInitialize

    Private libVlc As LibVLC
    Private player As MediaPlayer
    Private audioSettings As VlcAudio

    ''' <summary>Raised by EndInit when no libvlc folder was set.</summary>
    Public Event VlcLibDirectoryNeeded As EventHandler(Of VlcLibDirectoryNeededEventArgs)

    Public Property VlcLibDirectory As DirectoryInfo

    ''' <summary>Command-line options handed to libvlc when the player is made.</summary>
    Public Property VlcMediaplayerOptions As String()

    ''' <summary>Subtitle track to show; -1 shows none.</summary>
    Public Property Spu As Integer = -1

    ''' <summary>The player itself: Time and Length in milliseconds, IsPlaying.</summary>
    Public ReadOnly Property VlcMediaPlayer As MediaPlayer
        Get
            Return player
        End Get
    End Property

    Public ReadOnly Property Audio As VlcAudio
        Get
            Return audioSettings
        End Get
    End Property

    Public ReadOnly Property IsPlaying As Boolean
        Get
            Return player.IsPlaying
        End Get
    End Property

    Public Property Rate As Single
        Get
            Return player.Rate
        End Get
        Set(value As Single)
            player.SetRate(value)
        End Set
    End Property

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
        If VlcLibDirectory Is Nothing Then
            Dim e As New VlcLibDirectoryNeededEventArgs()
            RaiseEvent VlcLibDirectoryNeeded(Me, e)
            VlcLibDirectory = e.VlcLibDirectory
        End If
        ' LibVLCSharp takes a libvlc folder on Windows only; elsewhere it loads the system's libvlc.
        If OnWindows() AndAlso VlcLibDirectory IsNot Nothing Then
            Core.Initialize(VlcLibDirectory.FullName)
        Else
            Core.Initialize()
        End If
        Dim options As New List(Of String)
        If VlcMediaplayerOptions IsNot Nothing Then options.AddRange(VlcMediaplayerOptions)
        options.Add(If(Spu < 0, "--no-spu", "--sub-track=" & Spu))
        libVlc = New LibVLC(options.ToArray())
        player = New MediaPlayer(libVlc)
        audioSettings = New VlcAudio(player)
    End Sub

    Protected Overrides Sub OnHandleCreated(e As EventArgs)
        MyBase.OnHandleCreated(e)
        If OnWindows() Then
            player.Hwnd = Handle
        Else
            player.XWindow = CUInt(Handle.ToInt64())
        End If
    End Sub

    Public Sub SetMedia(file As FileInfo)
        Using media As New Media(libVlc, file.FullName, FromType.FromPath)
            player.Media = media
        End Using
    End Sub

    Public Sub Play()
        player.Play()
    End Sub

    ''' <summary>Pauses a playing player and resumes a paused one.</summary>
    Public Sub Pause()
        player.Pause()
    End Sub

    Public Sub [Stop]()
        player.Stop()
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing AndAlso player IsNot Nothing Then
            player.Stop()
            player.Dispose()
            libVlc.Dispose()
            player = Nothing
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Shared Function OnWindows() As Boolean
        Return Environment.OSVersion.Platform = PlatformID.Win32NT
    End Function
End Class

Public Class VlcAudio
    Private ReadOnly player As MediaPlayer

    Friend Sub New(player As MediaPlayer)
        Me.player = player
    End Sub

    Public Property IsMute As Boolean
        Get
            Return player.Mute
        End Get
        Set(value As Boolean)
            player.Mute = value
        End Set
    End Property
End Class

Public Class VlcLibDirectoryNeededEventArgs
    Inherits EventArgs

    Public Property VlcLibDirectory As DirectoryInfo
End Class
