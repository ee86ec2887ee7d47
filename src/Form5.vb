Public Class Form5
    ''' <summary>
    ''' Set between mouse down and mouse up; MouseMove draws the frame only while it is True.
    ''' </summary>
    Dim dragging As Boolean = False

    Private Sub Form5_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Cover Form4's bounds so a drag over Form4 is caught by this overlay.
        Me.Width = Form4.Width
        Me.Height = Form4.Height
        Me.Top = Form4.Top
        Me.Left = Form4.Left
    End Sub

    Private Sub Form5_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        dragging = True
        Dim desktopPt As Point = Cursor.Position
        ' The press point is kept in screen coordinates, as are all later points.
        Form4.xd = desktopPt.X
        Form4.yd = desktopPt.Y
        Form4.xdj = desktopPt.X
        Form4.ydj = desktopPt.Y
        ' Until the pointer moves, the end point is the press point, so a click selects nothing.
        Form4.x = desktopPt.X
        Form4.y = desktopPt.Y

    End Sub

    Private Sub Form5_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        ' The last frame is erased, so it neither stays on screen nor shows in the capture.
        If Form4.xa <> 0 Then
            ControlPaint.DrawReversibleFrame(
                    New Rectangle(Form4.xd, Form4.yd,
                                  Form4.xa - Form4.xd, Form4.ya - Form4.yd),
                    Color.White, FrameStyle.Thick)
        End If
        Form4.zahyouX = Me.Left
        Form4.zahyouY = Me.Top
        dragging = False
        ' Zero means no frame is drawn yet, so the next drag starts without erasing.
        Form4.xa = 0
        ' A drag up or left, or a click, selects nothing and leaves the labels as they were.
        If Form4.x <= Form4.xd Or Form4.y <= Form4.yd Then
            Me.Close()
            Exit Sub
        End If
        ' Offset from Form4 and size; a press at (300,200) released at (700,500) with Form4 at
        ' (100,50) gives 200,150 and 400x300.
        Form4.Label1.Text = Form4.xd - Form4.Left
        Form4.Label2.Text = Form4.yd - Form4.Top
        Form4.Label3.Text = Form4.x - Form4.xd
        Form4.Label4.Text = Form4.y - Form4.yd
        ' Bitmap の作成
        Dim canvas2 As Bitmap = New Bitmap((Form4.x - Form4.xd), (Form4.y - Form4.yd))

        ' Graphics の作成
        Dim g2 As Graphics = Graphics.FromImage(canvas2)

        ' 画面をキャプチャする
        g2.CopyFromScreen(New Point(Form4.xd, Form4.yd), New Point(0, 0), canvas2.Size)
        ' Only the Graphics is released; the bitmap stays in the PictureBox.
        g2.Dispose()

        Form4.PictureBox1.Image?.Dispose()
        Form4.PictureBox1.Image = canvas2

        Form4.PictureBox1.Update()
        Me.Close()
    End Sub

    Private Sub Form5_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If dragging = True Then
            Dim desktopPt As Point = Cursor.Position

            Form4.x = desktopPt.X
            Form4.y = desktopPt.Y
            Form4.xj = desktopPt.X
            Form4.yj = desktopPt.Y

            ' An unmoved pointer would erase and redraw the same frame.
            If Form4.xa = Form4.x Then
                If Form4.ya = Form4.y Then
                    Return
                End If
            End If
            ' Reversible frames invert the screen, so redrawing the previous rectangle erases it
            ' before the new one is drawn.
            If Form4.xa = 0 Then
                Form4.xa = Form4.x
                Form4.ya = Form4.y
                ' The first frame is drawn too, so the next move erases what is on screen.
                ControlPaint.DrawReversibleFrame(
                        New Rectangle(Form4.xd, Form4.yd,
                                      Form4.xa - Form4.xd, Form4.ya - Form4.yd),
                        Color.White, FrameStyle.Thick)

            Else
                '消去
                ControlPaint.DrawReversibleFrame(
                        New Rectangle(Form4.xd, Form4.yd,
                                      Form4.xa - Form4.xd, Form4.ya - Form4.yd),
                        Color.White, FrameStyle.Thick)
                '描画
                ControlPaint.DrawReversibleFrame(
                        New Rectangle(Form4.xd, Form4.yd,
                                      Form4.x - Form4.xd, Form4.y - Form4.yd),
                        Color.White, FrameStyle.Thick)
                '現在の座標を保持
                Form4.xa = Form4.x
                Form4.ya = Form4.y


            End If

        End If
    End Sub

End Class
