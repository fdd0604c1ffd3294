Public Class MainForm

    Dim TeikeiBun As New TeikeiBunClass1

    ''' <summary>
    ''' Shows one item per picture file in the current folder, keyed by the file's name, and the
    ''' template text of TeikeiBun.txt there.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        For Each fname As String In System.IO.Directory.GetFiles(System.IO.Directory.GetCurrentDirectory())
            Select Case System.IO.Path.GetExtension(fname).ToLower()
                Case ".bmp", ".gif", ".jpg", ".png"
                    Dim item As New MyListItem(Me.MyFlowLayoutPanel1)
                    item.ListKeyname = System.IO.Path.GetFileName(fname)
                    ' Read from memory, so the file is not kept locked.
                    Using bmp As New Bitmap(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(fname)))
                        item.ListPicture = bmp
                    End Using
                    Me.MyFlowLayoutPanel1.Controls.Add(item)
            End Select
        Next
        TeikeiBun.Init(System.IO.Path.GetFullPath("TeikeiBun.txt"))
        Me.TeikeiTextBox.Text = TeikeiBun.Text
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        TeikeiBun.Save(Me.TeikeiTextBox.Text)
    End Sub

End Class
