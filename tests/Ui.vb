Imports System.Runtime.ExceptionServices
Imports System.Threading

'测试用：在新的 STA 线程上驱动窗体，并回答其间弹出的对话框
Friend Module Ui

    '每个线程有自己的 My.Forms 默认实例，所以每个测试都从新的主界面和阅读器开始
    Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        ' Exceptions are caught on the worker because an unhandled exception on that thread would
        ' end the test process rather than fail the test.
        Dim worker As New Thread(Sub()
                                     Try
                                         body()
                                     Catch ex As Exception
                                         failure = ex
                                     Finally
                                         ' A ToList copy is needed because disposing a form
                                         ' removes it from OpenForms during the loop.
                                         For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                             f.Dispose()
                                         Next
                                     End Try
                                 End Sub)
        ' STA is required for WinForms controls, the clipboard and the common dialogs.
        worker.SetApartmentState(ApartmentState.STA)
        worker.Start()
        worker.Join()
        ' ExceptionDispatchInfo rethrows on the test thread and keeps the original stack trace.
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Function MainWindow() As Global.MentorBob5.mainWindow
        Return Global.MentorBob5.My.MyProject.Forms.mainWindow
    End Function

    Function Reader() As Global.MentorBob5.Form3
        ' Assigning to the function name sets the return value. Show also creates the handle that
        ' the reflection and message tests use.
        Reader = Global.MentorBob5.My.MyProject.Forms.Form3
        Reader.Show()
    End Function

    '点击按钮；打开/另存为对话框填入 fileName（为 Nothing 时取消），消息框点“确定”。返回回答了几个消息框
    Function ClickAnswering(ByVal button As Button, ByVal fileName As String) As Integer
        Dim messages As Integer = 0
        ' A Forms timer ticks through the message loop that a modal dialog runs, so it can answer
        ' dialogs while PerformClick is still blocked.
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       Dim ok As Button = Find(Of Button)(f, Function(b) b.Text = "OK")
                                       ' Dialogs are recognised only by the English captions "Save
                                       ' As" and "Open".
                                       If f.Text = "Save As" Or f.Text = "Open" Then
                                           If fileName Is Nothing Then
                                               Find(Of Button)(f, Function(b) b.Text = "Cancel").PerformClick()
                                           Else
                                               ' The editable combo box is where the dialog takes
                                               ' the file name.
                                               Find(Of ComboBox)(f, Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                                               Find(Of Button)(f, Function(b) b.Text = "Save" Or b.Text = "Open").PerformClick()
                                           End If
                                       ElseIf ok IsNot Nothing Then
                                           messages += 1
                                           ok.PerformClick()
                                       End If
                                   Next
                               End Sub
        timer.Start()
        ' This blocks until the handler returns, including any modal dialogs that the timer
        ' closes.
        button.PerformClick()
        ' Disposing stops the timer so that it cannot answer dialogs from later clicks.
        timer.Dispose()
        Return messages
    End Function

    ''' <summary>
    ''' A depth-first search returns the first matching control in Controls order, or Nothing. The
    ''' callers on the Cancel and Save/Open paths then throw if it finds no match.
    ''' </summary>
    Private Function Find(Of T As Control)(ByVal parent As Control, ByVal match As Func(Of T, Boolean)) As T
        For Each c As Control In parent.Controls
            If TypeOf c Is T AndAlso match(CType(c, T)) Then Return CType(c, T)
            Dim inner As T = Find(Of T)(c, match)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function
End Module
