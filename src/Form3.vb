' Turns the reading area's text into a saved HTML-style page and collects the user's new words on
' the side. Button4 marks a selection red and stores it in the newwords array. Button3 then writes
' the text through temporary files in the program folder: addTags adds a line tag,
' addNewwordsToFile appends the word list, and addFileAtoB puts the head.txt and foot.txt
' templates around the result. saveNewWordsToFile also writes the words beside the saved page. The
' rest of the form drives the embedded browser through Navigate, which backs the address box, link
' clicks and the navigation buttons.
Imports System.IO
Public Class Form3
    ''' <summary>
    ''' Written and read only by Button5, which holds the last selection sent for dictionary lookup.
    ''' </summary>
    Dim theText As String = ""  '查词典用的
    ''' <summary>
    ''' Counts the collected words, which is also the next free index in newwords. Button4 advances
    ''' it, saveNewWordsToFile reads it, and Button3 resets it.
    ''' </summary>
    Dim newwordCounter As Integer = 0
    Dim newwords(300) As String  '生词数组，可以存301个生词
    ''' <summary>
    ''' The folder that holds the temporary files tempFile.txt, body.txt and final.txt, and the
    ''' head.txt and foot.txt templates that Button3 joins together.
    ''' </summary>
    Dim fileDir As String = My.Application.Info.DirectoryPath '获得程序所在目录
    '打开文件
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then  '显示打开文件对话框
            ' Loading replaces the whole text, so earlier red marks are lost, but the newwords
            ' array keeps its entries.
            RichTextBox1.LoadFile(OpenFileDialog1.FileName, RichTextBoxStreamType.PlainText)  '加载选择的文件
        End If
    End Sub
    '保存文件
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        '如果阅读区的内容为空的话，弹出提示，
        If RichTextBox1.Text = "" Then
            MsgBox("文本为空，请您先添加文本再保存！")
        Else  '否则，执行下面的语句
            ' The text is written to tempFile.txt before the dialog appears, so this file is
            ' rewritten even when the user then cancels.
            RichTextBox1.SaveFile(Me.fileDir & "\tempFile.txt", RichTextBoxStreamType.PlainText) '从阅读区把文章以txt格式保存在程序文件夹里

            ' Cancelling leaves through Exit Sub before the reset at the end, so the collected
            ' words survive a cancelled save.
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub  '展示 另存为 对话框，文件被保存到指定的文件夹
            SaveFileDialog1.AddExtension = True
            SaveFileDialog1.DefaultExt = "htm"
            Dim theFileName As String = SaveFileDialog1.FileName  '获得文件名
            File.Delete(Me.fileDir & "\body.txt") '先把body.txt删掉，确保不存在，因为body.txt是一个临时文件
            ' File.Copy below is called without overwrite and throws if final.txt already exists,
            ' so the file is deleted first. File.Delete does nothing when the file is missing.
            File.Delete(Me.fileDir & "\final.txt") '先把final.txt删掉，确保不存在

            '为文章txt每一个段落添加换行符，成为body.txt
            addTags(Me.fileDir & "\tempFile.txt", Me.fileDir & "\body.txt", "<br>")

            '把生词数组的内容添加到body.txt里
            addNewwordsToFile(newwords, Me.fileDir & "\body.txt")

            ' The page is built in this order: head, then body (the tagged text plus the word
            ' block), then foot.
            System.IO.File.Copy(fileDir & "\head.txt", fileDir & "\final.txt") '把head.txt复制成为 final.txt
            addFileAtoB(Me.fileDir & "\body.txt", Me.fileDir & "\final.txt") '把body.txt的内容添加到 final.txt
            addFileAtoB(Me.fileDir & "\foot.txt", Me.fileDir & "\final.txt") '把foot.txt添加到final.txt

            ' File.Move throws if the destination exists, so the file the user chose to overwrite
            ' is removed first.
            If File.Exists(theFileName) Then File.Delete(theFileName) '已确认覆盖的文件先删除
            File.Move(Me.fileDir & "\final.txt", theFileName)  '把final.txt移动到指定的文件，重命名final.txt为指定的文件
            File.Delete(Me.fileDir & "\body.txt") '删除body.txt这个临时文件

            ' NewWord.txt is placed in the same folder as the saved page, not in the program
            ' folder.
            saveNewWordsToFile(newwords, Path.GetDirectoryName(theFileName) & "\NewWord.txt")
            MsgBox("已经把文章保存到 " & Path.GetFileName(theFileName) & vbCr & "生词保存到相同目录下的 NewWord.txt 文件。" & vbCr & vbCr & " 您可以联系门特英语将生词文件转换为门特宝贝词库文件！")
        End If

        ' This reset also runs after the empty-text warning, so that warning discards the
        ' collected words as well. The array goes back to 301 empty slots.
        Me.newwords = New String(300) {}  '重新定义数组，数组元素全部为NULL
        newwordCounter = 0
    End Sub

    '清空阅读区内容
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        RichTextBox1.Clear()
    End Sub
    ' 检查用户点击的时候有没有选到网址上
    Private Sub RichTextBox1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles RichTextBox1.LinkClicked
        ' Clicked links open in the embedded browser, not in an outside program.
        Me.Navigate(e.LinkText)  '在阅读器自带的浏览器里打开点到的网址
    End Sub

    '阅读区选中内容改变时候干嘛
    Private Sub RichTextBox1_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox1.SelectionChanged

    End Sub

    ' 把阅读区选中的内容设置为红色,并且添加到生词列表
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' newwordCounter is the next free slot. An empty selection takes none: VB compares "" equal
        ' to Nothing, so addNewwordsToFile would stop listing at that slot. The array doubles when
        ' only its last slot is free, so that slot stays empty.
        If RichTextBox1.SelectedText = "" Then Exit Sub
        If Me.newwordCounter = UBound(Me.newwords) Then ReDim Preserve Me.newwords(2 * Me.newwordCounter)
        Me.newwords(Me.newwordCounter) = RichTextBox1.SelectedText '把选中的文字赋值给生词数组
        ' Only the current selection is coloured. The colour is not kept, because saving and
        ' loading use plain text.
        RichTextBox1.SelectionColor = Color.Red  '设置颜色为红色
        Me.newwordCounter += 1  '生词数组下标加一
    End Sub

    '把文本文件A的内容粘贴到文本文档B
    Private Sub addFileAtoB(ByVal A As String, ByVal B As String)
        ' With a 150-line file, the 102nd line finds noOfLines = 101 > 100, and the array grows to
        ' indices 0..202.
        Dim lines(100) As String, noOfLines As Integer '声明一个字符串数组，先存101行，存满时加倍，定义文档里一共有多少行

        Dim iFileStreamA As StreamReader = File.OpenText(A) '打开文件A
        noOfLines = 0

        ' B is opened for appending while A is still being read, so A and B must be different
        ' files.
        Dim oAppendableFileStream As StreamWriter = File.AppendText(B)  '打开文件B，可以在后面添加内容

        Dim counter As Integer = 0
        Do While iFileStreamA.Peek <> -1   '用Peek判断是否到文件末尾
            If noOfLines > UBound(lines) Then ReDim Preserve lines(2 * noOfLines)
            lines(noOfLines) = iFileStreamA.ReadLine()  '逐行读取文件A的内容，赋值给数组
            noOfLines = noOfLines + 1
        Loop
        iFileStreamA.Close() '读取完一个文件之后，必须把它关闭，否则另一个进程不能访问它

        For counter = 0 To noOfLines - 1
            ' Write adds no line end, so the lines of A are joined together. For example, "a<br>"
            ' and "b<br>" become "a<br>b<br>", and the page's line breaks come only from the tags
            ' that addTags added.
            oAppendableFileStream.Write(lines(counter)) '把内容添加到B文件
        Next counter
        oAppendableFileStream.Close() '关闭文件


    End Sub

    '给文本中的每行添加标签，分段标签，分行标签可以是 p，br或者空
    Private Sub addTags(ByVal filename As String, ByVal fileB As String, ByVal tag As String)
        Dim lines(100) As String, noOfLines As Integer '声明一个字符串数组，先存101行，存满时加倍，定义文档里一共有多少行

        Dim iFileStream As StreamReader = File.OpenText(filename) '打开文件
        noOfLines = 0
        ' CreateText overwrites any existing fileB.
        Dim output As StreamWriter = System.IO.File.CreateText(fileB)  '创建文件

        Dim counter As Integer = 0
        Do While iFileStream.Peek <> -1   '用Peek判断是否到文件末尾
            If noOfLines > UBound(lines) Then ReDim Preserve lines(2 * noOfLines)
            lines(noOfLines) = iFileStream.ReadLine()  '逐行读取文件的内容，赋值给数组
            noOfLines = noOfLines + 1
        Loop
        iFileStream.Close() '读取完一个文件之后，必须把它关闭，否则另一个进程不能访问它

        For counter = 0 To noOfLines - 1
            ' Each line gets the tag plus its own line end, so "Hello" becomes "Hello<br>". An
            ' empty line becomes a lone "<br>", which keeps blank paragraphs.
            output.WriteLine(lines(counter) + tag)  '把内容添加到文件
        Next counter
        output.Close() '关闭文件
    End Sub
    '为数组的元素添加标签
    Private Sub addTagsToArray(ByRef array() As String, ByVal tag As String)
        Dim counter As Integer = 0
        While array(counter) <> Nothing And counter <> 300
            array(counter) = "<" + tag + ">" + array(counter) + "</" + tag + ">"
            counter += 1
        End While
    End Sub


    '把生词添加到指定的文件
    Private Sub addNewwordsToFile(ByVal Newwords() As String, ByRef filename As String)
        Dim counter As Integer = 0
        ' Appends after the tagged lines that addTags already wrote to the same file.
        Dim output As StreamWriter = File.AppendText(filename)
        output.WriteLine("<br>")
        output.WriteLine("<br>")
        output.WriteLine("<div id=""newwords"">")
        output.WriteLine("******NewWords******<br>")
        ' This stops at the first empty slot; Button4 keeps the last slot empty. Numbering starts
        ' at 1, as in "1.apple<br>".
        While counter <> Newwords.Length - 1 And Newwords(counter) <> Nothing
            ' The number comes from the 0-based counter plus 1.
            output.WriteLine(counter + 1 & "." & Newwords(counter) & "<br>")
            counter += 1
        End While
        output.WriteLine("</div>")
        output.Close()
    End Sub

    '把生词保存成为文本文件
    Private Sub saveNewWordsToFile(ByVal newwords As String(), ByVal fileName As String)
        Dim counter As Integer = 0
        Dim output As StreamWriter

        ' Dir returns the name only when NewWord.txt exists in the folder of the file chosen in
        ' the dialog. In that case the words are appended, so repeated saves to one folder add up.
        If Dir(Path.GetDirectoryName(Me.SaveFileDialog1.FileName) & "\NewWord.txt", FileAttribute.Normal) = "NewWord.txt" Then

            output = File.AppendText(fileName)
        Else
            output = File.CreateText(fileName)
        End If

        ' Exactly newwordCounter entries are written, one per line and without numbers. This must
        ' run before Button3 resets the counter.
        For counter = 0 To newwordCounter - 1
            output.WriteLine(newwords(counter))
        Next counter
        output.Close()
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Const WM_SYSCOMMAND As Integer = &H112
        Const SC_CLOSE As Integer = &HF060
        ' Only the close command from the title bar or system menu is caught. All other messages
        ' go straight to the base handler.
        If m.Msg = WM_SYSCOMMAND AndAlso m.WParam.ToInt32() = SC_CLOSE Then
            Me.Hide()
            mainWindow.Show()  '对话框消影，主界面出现
        End If


        ' The close command is still passed on to the base handler after the form is hidden.
        MyBase.WndProc(m)
    End Sub

    '用金山词霸查词典
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        theText = RichTextBox1.SelectedText
        ' Only selections of 2 to 49 characters are looked up. Empty and single-character
        ' selections are ignored.
        If theText.Length() < 50 And theText.Length() > 1 Then
            WebBrowser1.Url = New Uri("http://dict.iciba.com/" & theText & "/", UriKind.Absolute)
            WebBrowser1.Refresh()
        End If

    End Sub

    '给阅读区添加右键菜单---剪切
    Private Sub 剪切ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 剪切ToolStripMenuItem.Click
        RichTextBox1.Cut()
    End Sub
    Private Sub 复制ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 复制ToolStripMenuItem.Click
        RichTextBox1.Copy()
    End Sub
    Private Sub 粘贴ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 粘贴ToolStripMenuItem.Click
        RichTextBox1.Paste()
    End Sub
    '添加拖放功能
    Private Sub RichTextBox1_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles RichTextBox1.DragEnter
        ' Only string data is accepted. Other data, such as files, gets no drop effect.
        If e.Data.GetDataPresent(DataFormats.StringFormat) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub RichTextBox1_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles RichTextBox1.DragDrop
        ' The dropped text replaces the whole reading area instead of being inserted at the drop
        ' point.
        Me.RichTextBox1.Text = e.Data.GetData(DataFormats.StringFormat).ToString
    End Sub

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized
        ' Attaches the cut, copy and paste menu whose handlers are defined above.
        Me.RichTextBox1.ContextMenuStrip = ContextMenuStrip1
        Me.Timer1.Stop()
    End Sub



    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Does the same as closing through the title bar: the main window shows and this form
        ' hides.
        mainWindow.Show()  '主界面出现
        Me.Hide()  '阅读器消失

    End Sub

    Private Sub TextBoxAdress_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxAdress.KeyDown
        '仿真地址栏，判断输入完网址，按下enter之后到哪个网站
        If e.KeyCode = Keys.Enter Then
            ' Pressing Enter in the address box has the same effect as the go button.
            Me.Navigate(TextBoxAdress.Text)
        End If

    End Sub

    Private Sub goButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles goButton.Click
        Me.Navigate(TextBoxAdress.Text)
    End Sub
    Private Sub Navigate(ByVal address As String)
        If String.IsNullOrEmpty(address) Then Return
        If address.Equals("about:blank") Then Return
        If Not address.StartsWith("http://") And _
          Not address.StartsWith("https://") Then
            address = "http://" & address
        End If
        Try
            WebBrowser1.Navigate(New Uri(address))
        Catch e As System.UriFormatException
            Return
        End Try
    End Sub

    Private Sub webBrowser1_Navigated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles WebBrowser1.Navigated
        ' Keeps the address box in step with every navigation, including link clicks and going
        ' back or forward.
        TextBoxAdress.Text = WebBrowser1.Url.ToString()
    End Sub

    Private Sub backButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles backButton.Click
        WebBrowser1.GoBack()
    End Sub

    Private Sub webBrowser1_CanGoBackChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebBrowser1.CanGoBackChanged
        ' The back and forward buttons are enabled to match the browser history.
        backButton.Enabled = WebBrowser1.CanGoBack

    End Sub

    Private Sub forwardButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles forwardButton.Click
        WebBrowser1.GoForward()
    End Sub

    Private Sub webBrowser1_CanGoForwardChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebBrowser1.CanGoForwardChanged
        forwardButton.Enabled = WebBrowser1.CanGoForward

    End Sub

    Private Sub refreshButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles refreshButton.Click
        WebBrowser1.Refresh()
    End Sub

    Private Sub homeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles homeButton.Click
        ' The home and search buttons go to fixed addresses without calling Navigate.
        WebBrowser1.Navigate("http://www.chinadaily.com.cn")
    End Sub

    Private Sub stopButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stopButton.Click
        WebBrowser1.Stop()
    End Sub

    Private Sub searchButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles searchButton.Click
        WebBrowser1.Navigate("http://www.google.com.hk")
    End Sub
End Class
