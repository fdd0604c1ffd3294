' Loads a UTF-8 text file into a 1-based array of lines and a joined copy, and writes edited text
' back to that file. Init must run first, since Save writes to the FileName that Init recorded.
' Save rebuilds the array and the joined text from the new string, then overwrites the file.
Option Explicit On
Option Strict On
Friend Class TeikeiBunClass1
    Friend TeikeiString() As String
    Friend Text As String
    Friend TeikeiMax As Long
    Friend FileName As String = ""
    Friend Sub Init(ByVal fname As String)
        Dim cnt As Long = 0
        Dim sr As System.IO.StreamReader
        FileName = fname
        TeikeiMax = GetFileLineCount(FileName)
        ' A missing file counts as zero lines, so the array and Text are left unset.
        If TeikeiMax > 0 Then
            sr = New System.IO.StreamReader(FileName, System.Text.Encoding.UTF8)
            ' Lines are stored at indexes 1 to TeikeiMax, and index 0 stays unused.
            ReDim TeikeiString(CInt(TeikeiMax))
            Do While sr.Peek >= 0
                Dim st As String = sr.ReadLine()
                cnt += 1
                TeikeiString(CInt(cnt)) = st
                Text = Text & st & System.Environment.NewLine
            Loop
            sr.Close()
        End If
    End Sub
    Friend Sub Save(ByVal tx As String)
        Dim sr As New System.IO.StringReader(tx)
        Dim sw As System.IO.StreamWriter
        ' For example, "a\r\nb" and "a\r\nb\r\n" both count as 2 lines, because ReadLine adds no
        ' empty final line.
        TeikeiMax = GetStringLineCount(tx)
        ReDim TeikeiString(CInt(TeikeiMax))
        Text = ""
        For i As Long = 1 To TeikeiMax
            TeikeiString(CInt(i)) = sr.ReadLine
            Text = Text & TeikeiString(CInt(i)) & System.Environment.NewLine
        Next

        sr.Close()
        ' False makes the writer overwrite the file rather than append to it.
        sw = New System.IO.StreamWriter(FileName, False, System.Text.Encoding.UTF8)
        For i As Long = 1 To TeikeiMax
            sw.WriteLine(TeikeiString(CInt(i)))
        Next
        sw.Close()
    End Sub
    Private Function GetStringLineCount(ByVal tx As String) As Long
        Dim sr As New System.IO.StringReader(tx)
        Dim cnt As Long
        Do While sr.Peek >= 0
            sr.ReadLine()
            cnt += 1
        Loop
        sr.Close()
        GetStringLineCount = cnt
    End Function
    Private Function GetFileLineCount(ByVal fname As String) As Long
        If System.IO.File.Exists(fname) Then
            Dim sr As New System.IO.StreamReader(fname, System.Text.Encoding.UTF8)
            Dim cnt As Long = 0
            Do While sr.Peek >= 0
                sr.ReadLine()
                cnt += 1
            Loop
            sr.Close()
            GetFileLineCount = cnt
        Else
            GetFileLineCount = 0
        End If
    End Function
End Class
