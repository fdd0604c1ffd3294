Imports System.IO

Public Class TeikeiBunClass1Tests

    <Fact>
    Public Sub InitReadsEachLineAndMissingFileGivesNone()
        Dim fname As String = Path.GetTempFileName()
        ' The lines end with LF only, yet Text rejoins them with Environment.NewLine. TeikeiString
        ' counts from 1.
        File.WriteAllText(fname, "a" & vbLf & "b" & vbLf)
        Dim teikei As New TeikeiBunClass1()
        teikei.Init(fname)
        Assert.Equal(2L, teikei.TeikeiMax)
        Assert.Equal("a", teikei.TeikeiString(1))
        Assert.Equal("b", teikei.TeikeiString(2))
        Assert.Equal("a" & Environment.NewLine & "b" & Environment.NewLine, teikei.Text)
        File.Delete(fname)

        Dim missing As New TeikeiBunClass1()
        ' The file was just deleted, so Init on a missing file must give zero lines rather than
        ' fail.
        missing.Init(fname)
        Assert.Equal(0L, missing.TeikeiMax)
    End Sub

    <Fact>
    Public Sub SaveAddsNoLineForATrailingBreakAndEmptyTextEmptiesTheFile()
        Dim fname As String = Path.GetTempFileName()
        Dim teikei As New TeikeiBunClass1()
        teikei.FileName = fname
        ' FileName is set directly instead of through Init. The trailing CRLF must not count as a
        ' third, empty line.
        teikei.Save("a" & vbCrLf & "b" & vbCrLf)
        Assert.Equal(2L, teikei.TeikeiMax)
        Assert.Equal({"a", "b"}, File.ReadAllLines(fname))

        teikei.Save("")
        Assert.Equal(0L, teikei.TeikeiMax)
        Assert.Equal("", File.ReadAllText(fname))
        File.Delete(fname)
    End Sub

End Class
