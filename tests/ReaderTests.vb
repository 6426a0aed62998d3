Imports System.IO
Imports System.Reflection

Public Class ReaderTests

    ''' <summary>
    ''' Invokes a non-public instance method by name through reflection, so tests can feed messages
    ''' and drag events straight to a control. If no such method exists, GetMethod returns Nothing
    ''' and Invoke throws NullReferenceException.
    ''' </summary>
    Private Shared Sub CallProtected(ByVal target As Control, ByVal method As String, ByVal argument As Object)
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, New Object() {argument})
    End Sub

    <Fact>
    Sub MainWindowButtonShowsReaderAndHidesMainWindow()
        Ui.Run(Sub()
                   Dim main = Ui.MainWindow()
                   main.Show()
                   ' PerformClick runs the click handler synchronously, so the visibility of both
                   ' forms can be asserted right after it.
                   main.Button1.PerformClick()
                   ' On this thread, this is the same default Form3 instance that the handler
                   ' showed.
                   Assert.True(Global.MentorBob5.My.MyProject.Forms.Form3.Visible)
                   Assert.False(main.Visible)
               End Sub)
    End Sub

    <Fact>
    Sub ReturnAndTitleBarCloseShowMainWindow()
        Ui.Run(Sub()
                   Dim reader = Ui.Reader()
                   ' The test expects Button6 to hide the reader and bring back the default main
                   ' window.
                   reader.Button6.PerformClick()
                   Assert.False(reader.Visible)
                   Assert.True(Ui.MainWindow().Visible)

                   ' The main window is hidden again so that the second half proves the close path
                   ' itself makes it visible.
                   Ui.MainWindow().Hide()
                   reader = Ui.Reader()
                   ' &H112 is WM_SYSCOMMAND and &HF060 is SC_CLOSE, which together form the
                   ' title-bar close command.
                   Dim close = Message.Create(reader.Handle, &H112, New IntPtr(&HF060), IntPtr.Zero)
                   ' Calling WndProc directly handles the message at once, without posting it and
                   ' waiting for a message loop.
                   CallProtected(reader, "WndProc", close)
                   Assert.False(reader.Visible)
                   Assert.True(Ui.MainWindow().Visible)
               End Sub)
    End Sub

    <Fact>
    Sub OpenLoadsTextFileIntoReadingArea()
        ' GetTempFileName creates an empty file, and WriteAllLines then overwrites it with two
        ' terminated lines.
        Dim article = Path.GetTempFileName()
        File.WriteAllLines(article, {"First line.", "Second line."})
        Ui.Run(Sub()
                   Dim reader = Ui.Reader()
                   ' ClickAnswering types this path into the Open dialog that the button raises.
                   Ui.ClickAnswering(reader.Button1, article)
                   Assert.Equal({"First line.", "Second line."}, reader.RichTextBox1.Lines)
               End Sub)
    End Sub

    <Fact>
    Sub ClearEmptiesReadingArea()
        Ui.Run(Sub()
                   Dim reader = Ui.Reader()
                   reader.RichTextBox1.Text = "Some text"
                   reader.Button2.PerformClick()
                   Assert.Equal("", reader.RichTextBox1.Text)
               End Sub)
    End Sub

    <Fact>
    Sub AddNewWordTurnsSelectionRed()
        Ui.Run(Sub()
                   Dim reader = Ui.Reader()
                   reader.RichTextBox1.Text = "hello world"
                   ' Start 6 and length 5 select "world" in "hello world".
                   reader.RichTextBox1.Select(6, 5)
                   reader.Button4.PerformClick()
                   ' The colors are compared by ToArgb because Color equality also compares names,
                   ' so a color read back from the box would not equal the named Color.Red.
                   Assert.Equal(Color.Red.ToArgb(), reader.RichTextBox1.SelectionColor.ToArgb())
               End Sub)
    End Sub

    <Fact>
    Sub ContextMenuCutCopyPasteGoThroughClipboard()
        Ui.Run(Sub()
                   Dim reader = Ui.Reader()
                   Dim box = reader.RichTextBox1
                   box.Text = "hello world"
                   ' The selection includes the space, so the cut leaves exactly "world".
                   box.Select(0, 6)
                   reader.剪切ToolStripMenuItem.PerformClick()
                   Assert.Equal("world", box.Text)
                   Assert.Equal("hello ", Clipboard.GetText())
                   ' An empty selection at the end puts the caret there, so the paste appends.
                   box.Select(box.TextLength, 0)
                   reader.粘贴ToolStripMenuItem.PerformClick()
                   Assert.StartsWith("worldhello ", box.Text)
                   ' Start 0 and length 5 select all of "world"; copying must leave the text
                   ' unchanged.
                   box.Select(0, 5)
                   reader.复制ToolStripMenuItem.PerformClick()
                   Assert.Equal("world", Clipboard.GetText())
               End Sub)
    End Sub

    <Fact>
    Sub DropReplacesTextAndOnlyTextIsAccepted()
        Ui.Run(Sub()
                   Dim reader = Ui.Reader()
                   reader.RichTextBox1.Text = "old text"
                   ' The allowed effects are All and the effect starts at None, so a result of
                   ' Copy shows that OnDragEnter set it.
                   Dim text As New DragEventArgs(New DataObject(DataFormats.StringFormat, "dropped"), 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
                   CallProtected(reader.RichTextBox1, "OnDragEnter", text)
                   Assert.Equal(DragDropEffects.Copy, text.Effect)
                   ' This one starts at Copy, so a result of None shows that the handler cleared
                   ' it for non-text data.
                   Dim picture As New DragEventArgs(New DataObject(DataFormats.Bitmap, New Bitmap(1, 1)), 0, 0, 0, DragDropEffects.All, DragDropEffects.Copy)
                   CallProtected(reader.RichTextBox1, "OnDragEnter", picture)
                   Assert.Equal(DragDropEffects.None, picture.Effect)
                   ' The same text drag args are reused for the drop, which is expected to replace
                   ' the old text.
                   CallProtected(reader.RichTextBox1, "OnDragDrop", text)
                   Assert.Equal("dropped", reader.RichTextBox1.Text)
               End Sub)
    End Sub
End Class
