''' <summary>
''' Window helpers for bringing another program's window (the Audacity recorder) to the front.
''' </summary>
Module API

    Private Const SW_RESTORE As Integer = 9

    Private Declare Function IsIconic Lib "user32.dll" (ByVal hWnd As IntPtr) As Boolean
    Private Declare Function ShowWindowApi Lib "user32.dll" Alias "ShowWindow" (ByVal hWnd As IntPtr, ByVal nCmdShow As Integer) As Boolean

    ''' <summary>The main window handle of the first process with this name that has one, else 0.</summary>
    Public Function GetFirstWindowHandle(ByVal processName As String) As Integer
        For Each p As Process In Process.GetProcessesByName(processName)
            If p.MainWindowHandle <> IntPtr.Zero Then Return p.MainWindowHandle.ToInt32()
        Next
        Return 0
    End Function

    ''' <summary>True when the window is minimized.</summary>
    Public Function IsMinimized(ByVal hWnd As Integer) As Boolean
        Return IsIconic(New IntPtr(hWnd))
    End Function

    ''' <summary>Restores a minimized window to its normal size and place.</summary>
    Public Sub ShowWindow(ByVal hWnd As Integer)
        ShowWindowApi(New IntPtr(hWnd), SW_RESTORE)
    End Sub

End Module
