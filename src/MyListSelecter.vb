' A PictureBox used as a selection marker. When Selected is true, it paints a 5-pixel frame in
' FrameColor along its inner edges. Otherwise it clears itself to BackColor. Setting Selected
' repaints immediately. Changing FrameColor does not trigger a repaint, so a new colour appears
' only at the next paint.
Imports System.Drawing.Drawing2D
Public Class MyListSelecter
    Inherits Global.System.Windows.Forms.PictureBox

    Private selected_ As Boolean = False
    Private framecolor_ As Color = Color.Blue
    Public Property Selected ( ) As Boolean
        Get
            Return Me.selected_
        End Get
        Set( ByVal Value As Boolean )
            Me.selected_ = Value
            Me.Invalidate()
            ' Update after Invalidate paints synchronously, so the frame is already shown or
            ' cleared when the setter returns.
            Me.Update()

        End Set
    End Property
    Public Property FrameColor ( ) As Color
        Get
            Return Me.framecolor_
        End Get
        Set( ByVal Value As Color )
            Me.framecolor_ = Value
        End Set
    End Property
    Public Sub New ( )
        MyBase.New

        'PictureBoxの背景色によらず透明にする（親コントロールの背景を変えればそれが透ける）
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
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        If Me.Selected Then
            Dim pn As New Pen(Me.FrameColor)
            pn.Width = 5
            ' Inset alignment keeps the full 5-pixel width inside the rectangle, so the frame sits
            ' within the control's edges instead of straddling them.
            pn.Alignment=PenAlignment.Inset
            e.Graphics.DrawRectangle(pn,new Rectangle(0,0,Me.Width,Me.Height))
            pn.Dispose()
        Else
            e.Graphics.Clear(Me.BackColor)
        End If
        e.Dispose()

    End Sub

End Class
