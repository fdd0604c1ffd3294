<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MyListItem
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MyListPictureBox1 = New TKeeper_Plus.MyListPictureBox()
        Me.MyListSelecter1 = New TKeeper_Plus.MyListSelecter()
        CType(Me.MyListPictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MyListSelecter1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MyListPictureBox1
        '
        Me.MyListPictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.MyListPictureBox1.Location = New System.Drawing.Point(5, 5)
        Me.MyListPictureBox1.Name = "MyListPictureBox1"
        Me.MyListPictureBox1.Size = New System.Drawing.Size(150, 150)
        Me.MyListPictureBox1.TabIndex = 4
        Me.MyListPictureBox1.TabStop = False
        '
        'MyListSelecter1
        '
        Me.MyListSelecter1.BackColor = System.Drawing.SystemColors.Control
        Me.MyListSelecter1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyListSelecter1.FrameColor = System.Drawing.Color.Blue
        Me.MyListSelecter1.Location = New System.Drawing.Point(0, 0)
        Me.MyListSelecter1.Name = "MyListSelecter1"
        Me.MyListSelecter1.Selected = False
        Me.MyListSelecter1.Size = New System.Drawing.Size(162, 162)
        Me.MyListSelecter1.TabIndex = 3
        Me.MyListSelecter1.TabStop = False
        '
        'MyListItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.MyListPictureBox1)
        Me.Controls.Add(Me.MyListSelecter1)
        Me.Name = "MyListItem"
        Me.Size = New System.Drawing.Size(162, 162)
        CType(Me.MyListPictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MyListSelecter1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MyListSelecter1 As TKeeper_Plus.MyListSelecter
    Friend WithEvents MyListPictureBox1 As TKeeper_Plus.MyListPictureBox

End Class
