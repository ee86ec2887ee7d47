' Stand-in for the AForge.Imaging filters, which NuGet does not serve here. It keeps only what
' CuiFfmpeg's forms call: a grayscale conversion and a Canny edge detector that does the real
' image work on System.Drawing bitmaps.

Public Interface IFilter
    Function Apply(image As Bitmap) As Bitmap
End Interface

''' <summary>A gray image whose value is the weighted sum of each pixel's red, green and blue.</summary>
Public Class Grayscale
    Implements IFilter

    Private ReadOnly redWeight As Double
    Private ReadOnly greenWeight As Double
    Private ReadOnly blueWeight As Double

    Public Sub New(cr As Double, cg As Double, cb As Double)
        redWeight = cr
        greenWeight = cg
        blueWeight = cb
    End Sub

    Public Function Apply(image As Bitmap) As Bitmap Implements IFilter.Apply
        Dim result As New Bitmap(image.Width, image.Height)
        For y = 0 To image.Height - 1
            For x = 0 To image.Width - 1
                Dim c As Color = image.GetPixel(x, y)
                Dim v As Integer = CInt(Math.Min(255.0, redWeight * c.R + greenWeight * c.G + blueWeight * c.B))
                result.SetPixel(x, y, Color.FromArgb(v, v, v))
            Next
        Next
        Return result
    End Function
End Class

''' <summary>
''' Canny edge detection: Gaussian smoothing, Sobel gradient, thinning to one-pixel edges by
''' non-maximum suppression, and hysteresis between the two thresholds, which are compared with
''' the Sobel gradient magnitude of the smoothed gray values. Edge pixels come out white, the rest
''' black.
''' </summary>
Public Class CannyEdgeDetector
    Implements IFilter

    Private ReadOnly low As Byte
    Private ReadOnly high As Byte

    Private Shared ReadOnly Gauss(,) As Integer = {
        {2, 4, 5, 4, 2}, {4, 9, 12, 9, 4}, {5, 12, 15, 12, 5}, {4, 9, 12, 9, 4}, {2, 4, 5, 4, 2}}

    Public Sub New(lowThreshold As Byte, highThreshold As Byte)
        low = lowThreshold
        high = highThreshold
    End Sub

    Public Function Apply(image As Bitmap) As Bitmap Implements IFilter.Apply
        Dim w As Integer = image.Width
        Dim h As Integer = image.Height
        Dim gray(w - 1, h - 1) As Double
        For y = 0 To h - 1
            For x = 0 To w - 1
                Dim c As Color = image.GetPixel(x, y)
                gray(x, y) = (CInt(c.R) + c.G + c.B) / 3.0
            Next
        Next

        ' Smoothing with a 5x5 Gaussian (sigma 1.4); the border pixels repeat outward.
        Dim smooth(w - 1, h - 1) As Double
        For y = 0 To h - 1
            For x = 0 To w - 1
                Dim sum As Double = 0
                For ky = -2 To 2
                    For kx = -2 To 2
                        sum += Gauss(ky + 2, kx + 2) * gray(Clamp(x + kx, w), Clamp(y + ky, h))
                    Next
                Next
                smooth(x, y) = sum / 159
            Next
        Next

        ' Sobel gradient, with its direction rounded to 0, 45, 90 or 135 degrees.
        Dim magnitude(w - 1, h - 1) As Double
        Dim direction(w - 1, h - 1) As Integer
        For y = 1 To h - 2
            For x = 1 To w - 2
                Dim gx As Double = smooth(x + 1, y - 1) + 2 * smooth(x + 1, y) + smooth(x + 1, y + 1) -
                    smooth(x - 1, y - 1) - 2 * smooth(x - 1, y) - smooth(x - 1, y + 1)
                Dim gy As Double = smooth(x - 1, y + 1) + 2 * smooth(x, y + 1) + smooth(x + 1, y + 1) -
                    smooth(x - 1, y - 1) - 2 * smooth(x, y - 1) - smooth(x + 1, y - 1)
                magnitude(x, y) = Math.Sqrt(gx * gx + gy * gy)
                Dim angle As Double = Math.Atan2(gy, gx) * 180 / Math.PI
                If angle < 0 Then angle += 180
                direction(x, y) = CInt(Math.Round(angle / 45)) Mod 4
            Next
        Next

        ' Non-maximum suppression keeps a pixel only where it peaks across the edge; the others,
        ' and the one-pixel border, stay 0 and never count as edges.
        Dim thin(w - 1, h - 1) As Double
        Dim stepX() As Integer = {1, 1, 0, -1}
        Dim stepY() As Integer = {0, 1, 1, 1}
        For y = 1 To h - 2
            For x = 1 To w - 2
                Dim d As Integer = direction(x, y)
                Dim m As Double = magnitude(x, y)
                If m >= magnitude(x + stepX(d), y + stepY(d)) AndAlso m > magnitude(x - stepX(d), y - stepY(d)) Then
                    thin(x, y) = m
                End If
            Next
        Next

        ' Hysteresis: edges start at pixels above the high threshold and spread through their
        ' neighbours that are above the low one.
        Dim result As New Bitmap(w, h)
        Using g As Graphics = Graphics.FromImage(result)
            g.Clear(Color.Black)
        End Using
        Dim isEdge(w - 1, h - 1) As Boolean
        Dim pending As New Stack(Of Point)
        For y = 1 To h - 2
            For x = 1 To w - 2
                If thin(x, y) > 0 AndAlso thin(x, y) >= high AndAlso Not isEdge(x, y) Then
                    isEdge(x, y) = True
                    pending.Push(New Point(x, y))
                    Do While pending.Count > 0
                        Dim p As Point = pending.Pop()
                        result.SetPixel(p.X, p.Y, Color.White)
                        For ny = p.Y - 1 To p.Y + 1
                            For nx = p.X - 1 To p.X + 1
                                If thin(nx, ny) > 0 AndAlso thin(nx, ny) >= low AndAlso Not isEdge(nx, ny) Then
                                    isEdge(nx, ny) = True
                                    pending.Push(New Point(nx, ny))
                                End If
                            Next
                        Next
                    Loop
                End If
            Next
        Next
        Return result
    End Function

    Private Shared Function Clamp(v As Integer, size As Integer) As Integer
        Return Math.Max(0, Math.Min(size - 1, v))
    End Function
End Class
