' Placeholder until the branches score (Form1's score methods, Form3, API) and dialog1 (Dialog1) land:
' only the members that Form5 uses, empty or minimal, so that the work-shop branch builds. Each part
' is deleted when the real one is merged.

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

Public Class Form3
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel1 As New Panel With {.Visible = False, .Size = New Size(1042, 768)}
    Friend WithEvents Panel2 As New Panel With {.Visible = False, .Size = New Size(300, 200)}
    Friend WithEvents Label1 As New Label With {.Text = "Work Shop", .AutoSize = True}
    Friend WithEvents Label2 As New Label With {.Visible = False}
    Friend WithEvents Label3 As New Label With {.Visible = False}
    Friend WithEvents DataGridView1 As New DataGridView With {.ColumnCount = 4}
    Friend WithEvents DataGridView2 As New DataGridView With {.ColumnCount = 5}
    Friend WithEvents DataGridView3 As New DataGridView With {.ColumnCount = 5}
    Friend WithEvents CheckBox1 As New CheckBox
    Friend WithEvents CheckBox2 As New CheckBox
    Friend WithEvents CheckBox3 As New CheckBox

    Public Sub New()
        FormBorderStyle = Windows.Forms.FormBorderStyle.None
        WindowState = FormWindowState.Maximized
        TopMost = True
        Panel2.Controls.AddRange(New Control() {DataGridView1, DataGridView2, DataGridView3, CheckBox1, CheckBox2, CheckBox3})
        Controls.AddRange(New Control() {Panel1, Panel2, Label1, Label2, Label3})
    End Sub

    Public Sub _hidecursor()
    End Sub

End Class

Public Class Dialog1
    Inherits System.Windows.Forms.Form
End Class

Public Module API

    Public Function GetFirstWindowHandle(processName As String) As Integer
        Return 0
    End Function

    Public Function IsMinimized(hWnd As Integer) As Boolean
        Return False
    End Function

    Public Sub ShowWindow(hWnd As Integer)
    End Sub

End Module
