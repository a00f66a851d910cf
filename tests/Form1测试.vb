''' <summary>
''' Drives the form end to end by sending two codes to the local port, then checks the text box, the
''' grid rows, the search filter and deletion.
''' </summary>
<TestClass>
Public Class Form1测试
    <TestMethod>
    Public Sub 接收搜索删除()
        Dim f As New 安卓电脑条码扫描器.Form1
        f.Show()
        f.Button1安卓开始工作.PerformClick()
        For Each 单号 In {"690123", "45"}
            Using c As New Net.Sockets.TcpClient("127.0.0.1", 8888)
                c.Client.Send(Text.Encoding.UTF8.GetBytes(单号))
            End Using
        Next
        ' The pause and the message pump give the timer a chance to tick before the assertions
        ' run.
        Threading.Thread.Sleep(200)
        Windows.Forms.Application.DoEvents()
        Dim g = f.DataGridView1
        Assert.AreEqual("45", f.TextBox1本次扫描结果安卓.Text)
        Assert.AreEqual("690123", g(1, 0).Value)
        Assert.AreEqual(2, g(0, 1).Value)
        f.TextBox1搜索单号.Text = "01"
        f.Button1开始搜索.PerformClick()
        Assert.IsTrue(g.Rows(0).Visible And Not g.Rows(1).Visible)
        f.删除选中ToolStripMenuItem.PerformClick()
        Assert.AreEqual("45", g(1, 0).Value)
    End Sub
End Class
