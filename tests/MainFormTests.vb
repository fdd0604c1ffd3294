Imports System.IO

''' <summary>
''' The form reads the current folder, so every test that sets it stays in this class, which xunit
''' runs one test at a time.
''' </summary>
Public Class MainFormTests

    ''' <summary>
    ''' Sets the current folder before the form is built, because Show runs the Load handler, which
    ''' lists that folder and reads its TeikeiBun.txt.
    ''' </summary>
    Private Shared Function ShowIn(ByVal folder As String) As MainForm
        Directory.SetCurrentDirectory(folder)
        Dim form As New MainForm()
        form.Show()
        Return form
    End Function

    Private Shared Function NewFolder() As String
        ' A random name under the temp folder keeps each test's files apart.
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    <Fact>
    Public Sub ClickingAPictureSelectsOnlyThatItem()
        Dim folder As String = NewFolder()
        Using bmp As New Bitmap(20, 10)
            bmp.Save(Path.Combine(folder, "a.png"), Imaging.ImageFormat.Png)
            bmp.Save(Path.Combine(folder, "b.bmp"), Imaging.ImageFormat.Bmp)
        End Using
        ' This file has another extension, so it must not become an item and only two items are
        ' expected.
        File.WriteAllText(Path.Combine(folder, "notes.txt"), "not a picture")
        Dim oldFolder As String = Directory.GetCurrentDirectory()
        Using form As MainForm = ShowIn(folder)
            ' Sorted by key because the folder listing order is not fixed. Cast fails if the panel
            ' holds any control that is not an item.
            Dim items = form.MyFlowLayoutPanel1.Controls.Cast(Of MyListItem)().OrderBy(Function(i) i.ListKeyname).ToList()
            Assert.Equal({"a.png", "b.bmp"}, items.Select(Function(i) i.ListKeyname))
            Assert.Equal(New Size(20, 10), items(1).ListPicture.Size)

            For Each clicked As MyListItem In {items(0), items(1)}
                ' OnClick is protected, so it is called through reflection on the item's picture
                ' box in place of a user click.
                GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                    .Invoke(clicked.MyListPictureBox1, {EventArgs.Empty})
                Assert.True(clicked.Selected)
                ' Exactly one item is selected after each click, so clicking the second item
                ' unselects the first.
                Assert.Equal(1, items.Where(Function(i) i.Selected).Count())
            Next

            ' With no template file the box is empty, and Save creates the file.
            Assert.Equal("", form.TeikeiTextBox.Text)
            form.SaveButton.PerformClick()
            Assert.True(File.Exists(Path.Combine(folder, "TeikeiBun.txt")))
        End Using
        ' Restores the folder and deletes the temp files only after the form is disposed.
        Directory.SetCurrentDirectory(oldFolder)
        Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub TemplateTextIsShownAndSaved()
        Dim folder As String = NewFolder()
        Dim fname As String = Path.Combine(folder, "TeikeiBun.txt")
        File.WriteAllLines(fname, {"お世話になっております。", "Thanks"}, Text.Encoding.UTF8)
        Dim oldFolder As String = Directory.GetCurrentDirectory()
        Using form As MainForm = ShowIn(folder)
            ' WriteAllLines ends every line with a break, so the box shows a break after Thanks
            ' too.
            Assert.Equal("お世話になっております。" & Environment.NewLine & "Thanks" & Environment.NewLine, form.TeikeiTextBox.Text)
            form.TeikeiTextBox.Text = "よろしく" & vbCrLf & "Bye"
            form.SaveButton.PerformClick()
        End Using
        ' Read after the form is disposed, the file holds the two edited lines and no extra blank
        ' line.
        Assert.Equal({"よろしく", "Bye"}, File.ReadAllLines(fname, Text.Encoding.UTF8))
        Directory.SetCurrentDirectory(oldFolder)
        Directory.Delete(folder, True)
    End Sub

End Class
