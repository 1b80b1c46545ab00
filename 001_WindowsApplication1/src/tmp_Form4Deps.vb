' Placeholder until branches score (Form1's score methods, Form3, API) and workshop (Form5) land:
' only the members Form4 uses, so that Form4 builds. Delete each part when the real one is merged.

Partial Public Class Form1
    Public Sub _NextPage()
    End Sub
    Public Sub _PreviousPage()
    End Sub
    Public Sub _BeginPageChange()
    End Sub
    Public Sub _PauseResume()
    End Sub
    Public Sub Start_Stop_AutoMode()
    End Sub
    Public Sub Start_Stop_PosMarker()
    End Sub
    Public Sub Running_Pause_PosMarker()
    End Sub
    Public Sub _SingleTabsStyleToolStrip()
    End Sub
    Public Sub _SingleTabZoom()
    End Sub
    Public Sub _AutoScrollToolStrip()
    End Sub
    Public Sub _AutoScroll_ImageToImage()
    End Sub
    Public Sub _DoubleTabsToolStrip_Click()
    End Sub
    Public Sub _TabDoublePageZoom()
    End Sub
    Public Sub _BookFormToolStrip()
    End Sub
    Public Sub _BookStyle_ImageToImage()
    End Sub
    Public Sub _FadingStyleToolStrip()
    End Sub
    Public Sub _FadingStyleZoomPlus()
    End Sub
    Public Sub _FadingStyleRestore1()
    End Sub
    Public Sub _ZoomOutPlusClick()
    End Sub
    Public Sub _ZoomInMinusClick()
    End Sub
End Class

Public Class Form3
    Inherits System.Windows.Forms.Form
    Friend Panel1 As New Panel
    Friend Label2 As New Label
    Friend Label3 As New Label
End Class

Public Class Form5
    Inherits System.Windows.Forms.Form
    Public _DisplayIs As String = ""
    Public _endfading As Boolean = False
End Class

Public Module API
    Public Function GetFirstWindowHandle(ByVal processName As String) As Integer
        Return 0
    End Function
    Public Function IsMinimized(ByVal hWnd As Integer) As Boolean
        Return False
    End Function
    Public Sub ShowWindow(ByVal hWnd As Integer)
    End Sub
End Module
