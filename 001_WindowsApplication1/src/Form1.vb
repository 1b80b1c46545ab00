''' <summary>
''' The main window: the student list, the score area TabControl3 with its page-turn styles, and the starts of the other windows.
''' </summary>
Public Class Form1

    '--- zoom and the saved place of the score area while it is shown full screen
    Public imgx As Integer = 0
    Public imgy As Integer = 1
    Public tab3size As Point
    Public tab3location As Point
    Public Splitter1Distance As Integer
    Public tofullScreen As Integer = 0

    '--- the loaded score and its page-turn state
    Public pathload As String = ""
    Public _senderTag As String = ""
    Public firstload As Integer = 1
    Public pause As Boolean = False
    Public T5tickI As Integer = 0
    Public T5tickJ As Integer = 1
    Public totalPages1 As Integer = 0
    Public automode As Integer = 0
    Public _WhichTimer As Integer = 0
    Public _fadeOpacity As Double = 0
    Public _autoStart As Integer = 0
    Public markerOffset As Integer = 0
    Public book_parzysty As Integer = 0
    Public book_nieparzysty As Integer = 0
    Public Book1X As Integer = 0
    Public Book2X As Integer = 0

    '--- hand-off flags between Form1's timers and the full-screen toolbar Form4
    Public FadeEnded33_F4 As Integer = 0
    Public FadeEnded44_F4 As Integer = 0
    Public FadeEnded33_F1 As Integer = 0
    Public FadeEnded44_F1 As Integer = 0
    Public BookOnF4_11 As Integer = 0
    Public BookOnF4_22 As Integer = 0
    Public BookEnded11_F4 As Integer = 0
    Public BookEnded22_F4 As Integer = 0

    '--- work shop (Form5) hand-offs
    Public F5_My_Music As String = ""
    Public F5_My_Video As String = ""
    Public F5_My_Work As String = ""
    Public F5_My_Composer As String = ""
    Public Form5_tile_picture As System.Drawing.Image = Nothing
    Public Form5_tile_index As Integer = 0

    '--- schedule (Dialog1)
    Public _iconclick As Integer = 0
    Public fontColMC As New System.Drawing.Text.PrivateFontCollection
    Public logname As String = ""
    Public F1dgv1select As Boolean = False
    Public _BirthdayList As New List(Of String)
    Public _PinNoteList As New List(Of String)
    Public _EventList As New List(Of String)
    Public _BD_EVdates As New List(Of Date)
    Public _BD_PNdates As New List(Of Date)
    Public _EV_PNdates As New List(Of Date)
    Public _BD_EV_PNdates As New List(Of Date)

    Private Sub SignInToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SignInToolStripButton.Click
        LoginForm1.ShowDialog(Me)
        LoginForm1.Dispose() ' the next Sign In opens a fresh LoginForm1, its fields empty
    End Sub

End Class
