' Placeholder until branches score (Form1's score methods) and workshop (Form5) land:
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

Public Class Form5
    Inherits System.Windows.Forms.Form
    Public _DisplayIs As String = ""
    Public _endfading As Boolean = False
End Class
