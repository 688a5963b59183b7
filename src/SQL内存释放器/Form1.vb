' Declares the designer half of a WinForms window: its controls, the Win32 calls it uses, and the
' fields its other code shares. ReleaseCapture and SendMessage come from user32 and let the window
' hand a mouse press to the system so the window can be dragged. GlobalMemoryStatus comes from
' kernel32 and copies a memory snapshot into the shared meminfo field through the MEMORY_INFO
' layout. The other fields are counters, flags and strings with no shown use here.
Imports System.Runtime.InteropServices '导入命名空间 - 用于调用dll

Namespace SQL内存释放器
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates every control, so each control field stays Nothing until this
    ''' call returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from finalization, so managed components are not
        ' touched. components is Nothing when no designer component was registered.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the window handle is released even when nothing
        ' else is disposed.
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in the rest of the partial class bind to these controls with
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PictureBox_topleft As System.Windows.Forms.PictureBox
    Friend WithEvents TopMiddle As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2_topRight As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1_leftbj As System.Windows.Forms.Panel
    Friend WithEvents Panel1_Rightbj As System.Windows.Forms.Panel
    Friend WithEvents Closeimg As System.Windows.Forms.PictureBox
    Friend WithEvents Maximg As System.Windows.Forms.PictureBox
    Friend WithEvents Minimg As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2_lx As System.Windows.Forms.PictureBox
    Friend WithEvents titleico As System.Windows.Forms.PictureBox
    Friend WithEvents formtitle As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ComboBox1版本 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox1释放间隔 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As Label

#Region "句柄相关"
    '窗体移动
    <DllImport("user32.dll", EntryPoint:="ReleaseCapture")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function
    '使用后自己则变成了拖动条
    <DllImport("user32.dll", EntryPoint:="SendMessage")> _
    Public Shared Function SendMessage(ByVal hwnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Boolean
    End Function
#End Region

#Region "指定全局dll"
    ''' <summary>
    ''' The native call writes straight into the structure passed ByRef, so MEMORY_INFO must match
    ''' the native layout field for field.
    ''' </summary>
    <DllImport("kernel32", EntryPoint:="GlobalMemoryStatus")>
    Public Shared Sub GlobalMemoryStatus(ByRef meminfo As MEMORY_INFO)
    End Sub
#End Region

#Region "全局变量定义"
    Dim Shouye As Boolean '定义首页是否已经加载
    Dim Gundong As Boolean '定义文字滚动
    Dim cs As String = ""
#End Region

#Region "计数器"
    Dim j1 As Integer = 0
    Dim j2 As Integer = 0
    Dim j3 As Integer = 0
#End Region

#Region "内存百分比全局变量"
    Dim lastpercentage As String = "" '内存百分比全局变量
    Dim x1 As String = "" '内存百分比全局变量
#End Region

    Dim str3 As String = ""
    Dim str4 As String = ""
    Dim str5 As String = ""
    Dim str6 As String = ""
    Dim str7 As String = ""
    Dim str8 As String = ""

#Region "内存结构体变量定义"
    ''' <summary>
    ''' 定义内存结构体变量
    ''' </summary>
    ''' <remarks></remarks>
    'GlobalMemoryStatusEx 这个API函数（针对WIN2000及以上）可以得到更详细 
    '(* 版本 Windows NT 4 或更高, Windows 95 or 更高 *)
    '内存信息结构 (用于函数 GlobalMemoryStatus)
    Structure MEMORY_INFO
        ''' <summary>
        ''' Fields are marshalled in declaration order: two 32-bit Integers, then six byte counts
        ''' as wide as a pointer (SIZE_T); reordering, adding or retyping any field shifts every
        ''' value that follows it.
        ''' </summary>
        Dim dwLength As Integer                  ' 结构大小
        ''' <summary>
        ''' Holds an approximate percent of physical memory in use, from 0 to 100. For example, 8 GB
        ''' total with 2 GB free reads about 75.
        ''' </summary>
        Dim dwMemoryLoad As Integer             ' 当前内存利用率 (%)
        ''' <summary>
        ''' UIntPtr is 4 bytes in a 32-bit process and 8 in a 64-bit one, which keeps these counts
        ''' the same width as the native SIZE_T fields.
        ''' </summary>
        Dim dwTotalPhys As UIntPtr              ' 总物理内存
        Dim dwAvailPhys As UIntPtr              ' 可用物理内存
        Dim dwTotalPageFile As UIntPtr          ' 交换文件总的大小
        Dim dwAvailPageFile As UIntPtr          ' 当前可用交换文件大小
        Dim dwTotalVirtual As UIntPtr           ' 总虚拟内存
        Dim dwAvailVirtual As UIntPtr           ' 可用虚拟内存
    End Structure
    '内存信息
    Dim meminfo As MEMORY_INFO
#End Region

    Dim flag1 As Boolean = False
    Dim count4 As Integer = 0
    Dim str9 As String = ""
    Dim flag2 As Boolean
    Dim str10 As String = ""
    Dim count5 As Integer = 0
End Class
End Namespace
