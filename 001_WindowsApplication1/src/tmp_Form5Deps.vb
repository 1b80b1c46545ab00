' Placeholder until the branch score brings Form1's score methods: only the ones that Form5 calls,
' empty, so that the work-shop branch builds. Deleted when the real ones are merged.

Partial Public Class Form1

    Public Sub BeginLesson_Click()
    End Sub

    Public Sub _DoubleClickPictureBox()
    End Sub

    Public Sub _NextPage()
    End Sub

    Public Sub _PreviousPage()
    End Sub

    Public Sub _BeginPageChange()
    End Sub

    Public Sub _PauseResume()
    End Sub

    Public Sub _SingleTabsStyleToolStrip()
    End Sub

    Public Sub _AutoScrollToolStrip()
    End Sub

    Public Sub _DoubleTabsToolStrip_Click()
    End Sub

    Public Sub _BookFormToolStrip()
    End Sub

    Public Sub _FadingStyleToolStrip()
    End Sub

    Public Sub _ZoomOutPlusClick()
    End Sub

    Public Sub _ZoomInMinusClick()
    End Sub

    Public Sub SellectPrologScreen()
    End Sub

End Class
