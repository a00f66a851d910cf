Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel1父框 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1本机开放端口 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1本机局域网IP As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1安卓开始工作 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox1本次扫描结果安卓 As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Column1ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1单号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1时间 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1备注 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 复制单号ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 复制备注ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 删除选中ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 清空全部数据ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 添加备注ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1状态 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1欢迎联系我们 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1硬盘号 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1程序注册 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1振剑软件 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox1搜索单号 As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker1开始时间 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button1开始搜索 As System.Windows.Forms.Button
    Friend WithEvents DateTimePicker1结束时间 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label

    Public Sub New()
        Text = "安卓电脑条码扫描器"
        Width = 820
        Panel1父框 = New FlowLayoutPanel With {.Dock = DockStyle.Top}
        TextBox1本机局域网IP = 放入(New TextBox With {.Text = Net.Dns.GetHostAddresses("").FirstOrDefault(Function(a) a.AddressFamily = Net.Sockets.AddressFamily.InterNetwork)?.ToString})
        TextBox1本机开放端口 = 放入(New TextBox With {.Text = "8888"})
        Button1安卓开始工作 = 放入(New Button With {.Text = "开始工作"})
        TextBox1本次扫描结果安卓 = 放入(New TextBox)
        TextBox1搜索单号 = 放入(New TextBox)
        DateTimePicker1开始时间 = 放入(New DateTimePicker)
        DateTimePicker1结束时间 = 放入(New DateTimePicker)
        Button1开始搜索 = 放入(New Button With {.Text = "开始搜索"})
        ContextMenuStrip1 = New ContextMenuStrip
        With ContextMenuStrip1.Items
            复制单号ToolStripMenuItem = .Add("复制单号")
            复制备注ToolStripMenuItem = .Add("复制备注")
            添加备注ToolStripMenuItem = .Add("添加备注")
            删除选中ToolStripMenuItem = .Add("删除选中")
            清空全部数据ToolStripMenuItem = .Add("清空全部数据")
        End With
        DataGridView1 = New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .ContextMenuStrip = ContextMenuStrip1}
        Column1ID = 列("ID")
        Column1单号 = 列("单号")
        Column1时间 = 列("时间")
        Column1备注 = 列("备注")
        StatusStrip1 = New StatusStrip
        ToolStripStatusLabel1状态 = StatusStrip1.Items.Add("")
        Controls.AddRange({DataGridView1, Panel1父框, StatusStrip1})
        Timer1 = New Timer
        NotifyIcon1 = New NotifyIcon With {.Icon = Icon, .Text = Text, .Visible = True}
    End Sub

    Function 放入(c As Control) As Control
        Panel1父框.Controls.Add(c)
        Return c
    End Function

    Function 列(标题 As String) As DataGridViewColumn
        Return DataGridView1.Columns(DataGridView1.Columns.Add(标题, 标题))
    End Function
End Class
