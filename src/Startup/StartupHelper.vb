' Declares a friend startup class with one shared Boolean flag and a shared Initialize entry
' point.
Namespace Startup
Friend Class StartupHelper
    ''' <summary>
    ''' Shared by all callers and starts as False until assigned.
    ''' </summary>
    Private Shared initialized As Boolean
    Friend Shared Sub Initialize()
    End Sub
End Class
End Namespace
