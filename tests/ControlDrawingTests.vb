''' <summary>
''' Renders the list controls into bitmaps with DrawToBitmap and checks pixel colours. A picture box
''' must centre a picture that fits and shrink a larger one to the box. A selecter must paint its
''' frame only while selected. Draw and Filled build the bitmaps that each test compares, and the
''' callers dispose them.
''' </summary>
Public Class ControlDrawingTests

    ''' <summary>
    ''' Returns a bitmap the size of the control, so pixels in the shot line up with the control's
    ''' own coordinates.
    ''' </summary>
    Private Shared Function Draw(ByVal ctl As Control) As Bitmap
        Dim bmp As New Bitmap(ctl.Width, ctl.Height)
        ctl.DrawToBitmap(bmp, New Rectangle(0, 0, ctl.Width, ctl.Height))
        Return bmp
    End Function

    Private Shared Function Filled(ByVal w As Integer, ByVal h As Integer, ByVal c As Color) As Bitmap
        Dim bmp As New Bitmap(w, h)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(c)
        End Using
        Return bmp
    End Function

    <Fact>
    Public Sub PictureThatFitsIsCentredAndLargerOneFillsTheBox()
        Using box As New MyListPictureBox()
            box.BackColor = Color.White
            box.Size = New Size(150, 150)
            box.Image = Filled(100, 60, Color.Red)
            Using shot As Bitmap = Draw(box)
                ' A 100x60 picture in a 150x150 box starts at ((150-100)/2, (150-60)/2) = (25, 45)
                ' and ends at (124, 104). These corners must be red and the pixels just outside
                ' them white.
                Assert.Equal(Color.Red.ToArgb, shot.GetPixel(25, 45).ToArgb)
                Assert.Equal(Color.Red.ToArgb, shot.GetPixel(124, 104).ToArgb)
                Assert.Equal(Color.White.ToArgb, shot.GetPixel(24, 44).ToArgb)
                Assert.Equal(Color.White.ToArgb, shot.GetPixel(125, 105).ToArgb)
            End Using
            ' A 300x300 picture, red in its top-left quarter and blue elsewhere, is shrunk to the box.
            box.Image = Filled(300, 300, Color.Blue)
            Using g As Graphics = Graphics.FromImage(box.Image)
                g.FillRectangle(Brushes.Red, 0, 0, 150, 150)
            End Using
            Using shot As Bitmap = Draw(box)
                ' Halved to 150x150, the red quarter covers about 0 to 74, so (3, 3) is red and
                ' (146, 146) is blue, both well away from that boundary.
                Assert.Equal(Color.Red.ToArgb, shot.GetPixel(3, 3).ToArgb)
                Assert.Equal(Color.Blue.ToArgb, shot.GetPixel(146, 146).ToArgb)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub SelecterDrawsTheFrameOnlyWhenSelected()
        Using selecter As New MyListSelecter()
            selecter.BackColor = Color.White
            selecter.FrameColor = Color.Green
            selecter.Size = New Size(40, 40)
            selecter.Selected = True
            Using shot As Bitmap = Draw(selecter)
                ' Pixels near two opposite edges of the 40x40 control take the frame colour while
                ' the centre does not, so only a border is drawn.
                Assert.Equal(Color.Green.ToArgb, shot.GetPixel(1, 1).ToArgb)
                Assert.Equal(Color.Green.ToArgb, shot.GetPixel(38, 38).ToArgb)
                Assert.NotEqual(Color.Green.ToArgb, shot.GetPixel(20, 20).ToArgb)
            End Using
            selecter.Selected = False
            Using shot As Bitmap = Draw(selecter)
                Assert.Equal(Color.White.ToArgb, shot.GetPixel(1, 1).ToArgb)
            End Using
        End Using
    End Sub

End Class
