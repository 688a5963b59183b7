Namespace SQL内存释放器
''' <summary>
''' 注册窗口：Timer释放_Tick 的注册校验在一个分支里打开它。
''' </summary>
Public Class Form2
    Inherits System.Windows.Forms.Form
End Class
End Namespace
