''' <summary>
''' Button1 shows the default Form3 reader and hides this window.
''' </summary>
Public Class mainWindow
    '打开阅读器
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Form3.Show()  '阅读器出现
        Me.Hide()  '主界面消失
    End Sub
End Class
