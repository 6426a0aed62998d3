Imports System.IO

Public Class SaveTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own random temp folder, and
    ''' NewWord.txt is looked for there.
    ''' </summary>
    Private ReadOnly folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    ''' <summary>
    ''' Selects the first occurrence of the word and marks it as new. A word that is absent gives
    ''' IndexOf -1, and Select then throws.
    ''' </summary>
    Private Shared Sub AddWord(ByVal reader As Global.MentorBob5.Form3, ByVal word As String)
        reader.RichTextBox1.Select(reader.RichTextBox1.Text.IndexOf(word), word.Length)
        reader.Button4.PerformClick()
    End Sub

    ''' <summary>
    ''' head.txt and foot.txt are read from the folder of the assembly that contains Form3.
    ''' </summary>
    Private Shared Function ProgramFile(ByVal name As String) As String
        Return Path.Combine(Path.GetDirectoryName(GetType(Global.MentorBob5.Form3).Assembly.Location), name)
    End Function

    <Fact>
    Sub SaveWritesPageAndAppendsNewWordList()
        Dim page = Path.Combine(folder, "article.htm")
        Ui.Run(Sub()
                   Dim reader = Ui.Reader()
                   reader.RichTextBox1.Text = "first line" & vbLf & "second line"
                   AddWord(reader, "first")
                   AddWord(reader, "second")
                   ' A save is expected to raise exactly one message box.
                   Assert.Equal(1, Ui.ClickAnswering(reader.Button3, page))

                   ' "line" is added after the first save. It must reach NewWord.txt but not
                   ' article.htm, which lists only the first two words.
                   AddWord(reader, "line")
                   Ui.ClickAnswering(reader.Button3, Path.Combine(folder, "again.htm"))
               End Sub)
        ' Each article line becomes text plus <br>, so "first line"/"second line" gives "first
        ' line<br>second line<br>". Two more <br> follow, then the numbered list. head.txt is kept
        ' verbatim, while foot.txt lines are joined without line breaks.
        Dim expected = File.ReadAllText(ProgramFile("head.txt")) &
            "first line<br>second line<br><br><br><div id=""newwords"">******NewWords******<br>1.first<br>2.second<br></div>" &
            String.Join("", File.ReadAllLines(ProgramFile("foot.txt")))
        Assert.Equal(expected, File.ReadAllText(page))
        Assert.Equal({"first", "second", "line"}, File.ReadAllLines(Path.Combine(folder, "NewWord.txt")))
    End Sub

    <Fact>
    Sub SaveWritesArticleLongerThanHundredLines()
        Dim page = Path.Combine(folder, "long.htm")
        Ui.Run(Sub()
                   Dim reader = Ui.Reader()
                   ' This builds 150 lines, "line1" to "line150", joined by LF.
                   reader.RichTextBox1.Text = String.Join(vbLf, Enumerable.Range(1, 150).Select(Function(n) "line" & n))
                   ' "line150" occurs only once, since the text after "line15" is a line break,
                   ' not "0".
                   AddWord(reader, "line150")
                   Assert.Equal(1, Ui.ClickAnswering(reader.Button3, page))
               End Sub)
        ' The last two lines are checked to show that the article is not cut off at 100 lines.
        Assert.Contains("line149<br>line150<br><br><br><div id=""newwords"">******NewWords******<br>1.line150<br></div>", File.ReadAllText(page))
    End Sub

    <Fact>
    Sub EmptyReadingAreaShowsMessageAndWritesNoPage()
        Dim page = Path.Combine(folder, "empty.htm")
        ' An empty reading area still answers one message box but must not create the page.
        Ui.Run(Sub() Assert.Equal(1, Ui.ClickAnswering(Ui.Reader().Button3, page)))
        Assert.False(File.Exists(page))
    End Sub

    <Fact>
    Sub CancelledSaveKeepsWordsForNextSave()
        Dim page = Path.Combine(folder, "later.htm")
        Ui.Run(Sub()
                   Dim reader = Ui.Reader()
                   reader.RichTextBox1.Text = "kept word"
                   AddWord(reader, "kept")
                   ' Nothing cancels the Save As dialog and no message box appears. The marked
                   ' word must survive and be listed as 1 in the next save.
                   Assert.Equal(0, Ui.ClickAnswering(reader.Button3, Nothing))
                   Ui.ClickAnswering(reader.Button3, page)
               End Sub)
        Assert.Contains("1.kept<br>", File.ReadAllText(page))
        ' Only one entry is present, so the cancelled save appended nothing.
        Assert.Equal({"kept"}, File.ReadAllLines(Path.Combine(folder, "NewWord.txt")))
    End Sub
End Class
