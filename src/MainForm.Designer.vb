<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.MyFlowLayoutPanel1 = New TKeeper_Plus.MyFlowLayoutPanel()
        Me.TeikeiPanel = New System.Windows.Forms.Panel()
        Me.TeikeiTextBox = New System.Windows.Forms.TextBox()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.TeikeiPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'MyFlowLayoutPanel1
        '
        Me.MyFlowLayoutPanel1.AutoScroll = True
        Me.MyFlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyFlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MyFlowLayoutPanel1.Name = "MyFlowLayoutPanel1"
        Me.MyFlowLayoutPanel1.Size = New System.Drawing.Size(464, 441)
        Me.MyFlowLayoutPanel1.TabIndex = 0
        '
        'TeikeiPanel
        '
        Me.TeikeiPanel.Controls.Add(Me.TeikeiTextBox)
        Me.TeikeiPanel.Controls.Add(Me.SaveButton)
        Me.TeikeiPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.TeikeiPanel.Location = New System.Drawing.Point(464, 0)
        Me.TeikeiPanel.Name = "TeikeiPanel"
        Me.TeikeiPanel.Size = New System.Drawing.Size(320, 441)
        Me.TeikeiPanel.TabIndex = 1
        '
        'TeikeiTextBox
        '
        Me.TeikeiTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TeikeiTextBox.Location = New System.Drawing.Point(0, 0)
        Me.TeikeiTextBox.Multiline = True
        Me.TeikeiTextBox.Name = "TeikeiTextBox"
        Me.TeikeiTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TeikeiTextBox.Size = New System.Drawing.Size(320, 411)
        Me.TeikeiTextBox.TabIndex = 0
        '
        'SaveButton
        '
        Me.SaveButton.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SaveButton.Location = New System.Drawing.Point(0, 411)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(320, 30)
        Me.SaveButton.TabIndex = 1
        Me.SaveButton.Text = "Save"
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 441)
        Me.Controls.Add(Me.MyFlowLayoutPanel1)
        Me.Controls.Add(Me.TeikeiPanel)
        Me.Name = "MainForm"
        Me.Text = "TKeeper Plus"
        Me.TeikeiPanel.ResumeLayout(False)
        Me.TeikeiPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MyFlowLayoutPanel1 As TKeeper_Plus.MyFlowLayoutPanel
    Friend WithEvents TeikeiPanel As System.Windows.Forms.Panel
    Friend WithEvents TeikeiTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SaveButton As System.Windows.Forms.Button

End Class
