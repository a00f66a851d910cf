''' <summary>
''' Receives scanned codes over TCP and logs them in a grid that the user can filter, annotate, copy
''' from and prune. The start button opens a listener on the typed port and starts the timer, so the
''' listener exists before any tick reads it. Each tick drains the waiting connections, reading one
''' line from each into the text box. It then appends a row of running number, code, time and empty
''' note, the column order that search, copy and note rely on.
''' </summary>
Public Class Form1
    Dim 监听 As Net.Sockets.TcpListener
    Dim 编号 As Integer

    Private Sub 开始工作() Handles Button1安卓开始工作.Click
        监听 = New Net.Sockets.TcpListener(Net.IPAddress.Any, TextBox1本机开放端口.Text)
        监听.Start()
        Timer1.Start()
        Button1安卓开始工作.Enabled = False
        ToolStripStatusLabel1状态.Text = "正在接收"
    End Sub

    Private Sub 接收() Handles Timer1.Tick
        ' Pending is polled on the UI thread, so AcceptTcpClient never blocks, and every queued
        ' connection is handled in one tick.
        While 监听.Pending
            Using c = 监听.AcceptTcpClient, r As New IO.StreamReader(c.GetStream)
                TextBox1本次扫描结果安卓.Text = r.ReadLine
            End Using
            编号 += 1
            DataGridView1.Rows.Add(编号, TextBox1本次扫描结果安卓.Text, Now, "")
        End While
    End Sub

    Private Sub 开始搜索() Handles Button1开始搜索.Click
        For Each r As DataGridViewRow In DataGridView1.Rows
            ' A row stays visible only if its code contains the search text and its date falls
            ' within both picker dates inclusive; "01" matches "690123".
            r.Visible = InStr(r.Cells(1).Value, TextBox1搜索单号.Text) > 0 AndAlso r.Cells(2).Value.Date >= DateTimePicker1开始时间.Value.Date AndAlso r.Cells(2).Value.Date <= DateTimePicker1结束时间.Value.Date
        Next
    End Sub

    Private Sub 复制(s As Object, e As EventArgs) Handles 复制单号ToolStripMenuItem.Click, 复制备注ToolStripMenuItem.Click
        Clipboard.SetDataObject(DataGridView1.CurrentRow.Cells(If(s Is 复制单号ToolStripMenuItem, 1, 3)).Value)
    End Sub

    Private Sub 添加备注() Handles 添加备注ToolStripMenuItem.Click
        DataGridView1.CurrentRow.Cells(3).Value = InputBox("备注")
    End Sub

    Private Sub 删除选中() Handles 删除选中ToolStripMenuItem.Click
        For Each r As DataGridViewRow In DataGridView1.SelectedRows
            DataGridView1.Rows.Remove(r)
        Next
    End Sub

    Private Sub 清空全部数据() Handles 清空全部数据ToolStripMenuItem.Click
        DataGridView1.Rows.Clear()
    End Sub

    Private Sub 还原() Handles NotifyIcon1.DoubleClick
        WindowState = FormWindowState.Normal
        Activate()
    End Sub
End Class
