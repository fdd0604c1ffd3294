''' <summary>
''' A PictureBox that paints itself. It first fills the control with BackColor. It then draws the
''' image centred at its natural size when the image fits both ways, and otherwise stretches it over
''' the whole control. The constructor sets styles for user painting and double buffering so this
''' routine does all the drawing.
''' </summary>
Public Class MyListPictureBox
    Inherits Global.System.Windows.Forms.PictureBox

    Public Sub New ( )
        MyBase.New
        '
        '選択時の薄トーンが余分な描画にならないよう修正
        '
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserMouse, True)
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.SetStyle(ControlStyles.ResizeRedraw, True)
        Me.UpdateStyles()
    End Sub
    '
    'PictureBoxの背景色によらず透明にする（親コントロールの背景を変えればそれが透ける）
    '
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Using br As New SolidBrush(Me.BackColor)
            e.Graphics.FillRectangle(br,new Rectangle(0,0,Me.Width,Me.Height))
        End Using
        If Not Image Is Nothing Then
            Dim rect As Rectangle
            Dim x1,y1 As Integer
            If (Me.Width>=Image.Width) AndAlso (Me.Height>=Image.Height) then
                ' For example, a 60x40 image in a 100x80 control gives x1 = 20 and y1 = 20.
                x1 = CInt((Me.Width - Image.Width)/2)
                y1 = CInt((Me.Height - Image.Height)/2)
                rect = new Rectangle(x1,y1,Image.Width,Image.Height)
                e.Graphics.DrawImage(Image,rect)
            else
                ' If either side is too large, the whole image is scaled to the control bounds
                ' without keeping its aspect ratio. A 200x50 image in a 100x80 control is drawn as
                ' 100x80.
                rect = new Rectangle(0,0,Me.Width,Me.Height)
                e.Graphics.DrawImage(Image,rect,0,0,Image.Width,Image.Height,GraphicsUnit.Pixel)
            End If
        End If
        e.Dispose        

    End Sub

End Class
