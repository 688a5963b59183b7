Namespace SQL内存释放器
Partial Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every field is declared WithEvents so that handler methods elsewhere in this partial class
    ''' can attach with Handles clauses; assigning a new instance to one of these fields moves those
    ''' handlers to the new object.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox停止 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox暂停 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox启动 As System.Windows.Forms.PictureBox
    Friend WithEvents Button停止 As System.Windows.Forms.Button
    Friend WithEvents Button暂停 As System.Windows.Forms.Button
    Friend WithEvents Button启动 As System.Windows.Forms.Button
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers can update these
    ''' controls directly, but a long handler freezes the window.
    ''' </summary>
    Friend WithEvents Timer检测启动 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button连接SQL As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents 底状态 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox释放值 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting Value outside the Minimum to Maximum range throws ArgumentOutOfRangeException, so
    ''' values computed for either progress bar must be clamped first.
    ''' </summary>
    Friend WithEvents ProgressBar内存管理 As System.Windows.Forms.ProgressBar
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Timer释放 As System.Windows.Forms.Timer
    Friend WithEvents Label内存百分比 As System.Windows.Forms.Label
    Friend WithEvents CheckBox开机启动SQL As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox开机启动 As System.Windows.Forms.CheckBox
    Friend WithEvents 底注册码 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents gg As System.Windows.Forms.Label
    Friend WithEvents TextBox日志 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' WebBrowser wraps an ActiveX control and must be created and used on the single-threaded UI
    ''' thread.
    ''' </summary>
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents 版本 As System.Windows.Forms.Label
    Friend WithEvents 底作者信息 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Labelsql内存 As System.Windows.Forms.Label
    Friend WithEvents ProgressBarsql内存 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' A NotifyIcon left visible when the process ends can remain in the notification area until
    ''' hovered over, so hide or dispose it before exiting.
    ''' </summary>
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 显示窗口ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 关闭软件ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebBrowser2 As System.Windows.Forms.WebBrowser
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer暂停软件 As System.Windows.Forms.Timer
End Class
End Namespace
