' Holds the state of a Windows Forms window built around toolbars, context menus, labels, timers
' and two embedded Windows Media Player controls. It also keeps three groups of string lists (SM_,
' PL_, VD_) along with matching path, hover and close flags. Win32 entry points let it send window
' messages, count audio output devices and synthesize mouse input. Construction runs the field
' initializers first, and then InitializeComponent builds the designer controls. Dispose tears
' down the component container before the base Form.
Imports System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even if disposing the component container
        ' throws, so the form's own resources are always released.
        Try
            ' The container is disposed only on an explicit Dispose call (disposing True), not
            ' during finalization. It is Nothing when the designer added no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call lets Form release its window handle and dispose the controls in its
            ' Controls collection.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' PowerPacks shapes are drawn only inside a ShapeContainer, which is why RectangleShape1 is
    ''' paired with ShapeContainer1.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite its name, ToolStripButton3 is a ToolStripDropDownButton, so it opens a list of menu
    ''' items instead of raising a plain button click.
    ''' </summary>
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents BackgroundAudioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SheetMusicLibraryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents VideoPlayerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ToolStripButton2 is a ToolStripLabel, not a button. Code that casts it to ToolStripButton
    ''' would fail.
    ''' </summary>
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Windows.Forms timers raise Tick on the UI thread, so their handlers can update labels and
    ''' controls directly without Invoke.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each of the three context menus has its own Remove, Cut, Copy, Paste and Save items. They
    ''' are told apart by the suffix: none, 1 or 2.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RemoveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RemoveToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RemoveToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents SelectDisplayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SinglePageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SingleTabsModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoScrollToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DoublePageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DoubleTabsModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BookStyleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FadingStyleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PageChangeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MouseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutomaticToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents LoadInSequenceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewPagePointerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton17 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ScreenOptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrologueScreenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackgroundTileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton18 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PianoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViolaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViolaLightToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GitarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GraySmallToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents PianoCheloToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton19 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' The As New initializers create both players when the form instance is constructed, before
    ''' InitializeComponent runs. They are not placed on the form by these declarations, so they
    ''' need adding to a Controls collection before they show.
    ''' </summary>
    Public WithEvents _PlayerF5 As New AxWMPLib.AxWindowsMediaPlayer
    Public WithEvents _PlayerF7 As New AxWMPLib.AxWindowsMediaPlayer
    ''' <summary>
    ''' Unlike the players, these two fields have no initializer and stay Nothing until assigned.
    ''' </summary>
    Friend WithEvents _PicBoxF5 As PictureBox
    Friend WithEvents _LabelF5 As Label

    ''' <summary>
    ''' Public, so other forms can read or set it directly.
    ''' </summary>
    Public _NeedToSave As Boolean
    Private tooltip1 As New ToolTip
    ''' <summary>
    ''' This PictureBox is created eagerly with the form but is not added to any Controls collection
    ''' here.
    ''' </summary>
    Public _OpenSMpbox As New PictureBox

    ''' <summary>
    ''' FileList has no New, so it is Nothing until assigned. Calling Add on it before then throws
    ''' NullReferenceException.
    ''' </summary>
    Private FileList As List(Of String)
    ''' <summary>
    ''' All three XDocument fields start as Nothing and must be loaded or created before use.
    ''' </summary>
    Private _SheetMusicXml As XDocument = Nothing
    Private _MusicFileXml As XDocument = Nothing
    Private _VideoFileXml As XDocument = Nothing


    ''' <summary>
    ''' The SM_ lists have no New and start as Nothing. The PL_ and VD_ lists below start as empty
    ''' lists, so only those are safe to read at once.
    ''' </summary>
    Public SM_composer As List(Of String)
    Public SM_title As List(Of String)
    Public SM_path As List(Of String)

    Public PL_album As New List(Of String)
    Public PL_artist As New List(Of String)
    Public PL_title As New List(Of String)
    Public PL_path As New List(Of String)

    Public VD_album As New List(Of String)
    Public VD_artist As New List(Of String)
    Public VD_title As New List(Of String)
    Public VD_path As New List(Of String)

    ''' <summary>
    ''' Integer state fields default to 0, so this explicit initializer matches the language
    ''' default.
    ''' </summary>
    Private _ToolStrip1Temp As Integer = 0

    ''' <summary>
    ''' Dim at class level makes these fields Private. A FileStream keeps its operating-system file
    ''' handle open until it is closed or disposed.
    ''' </summary>
    Dim srcBmp As Bitmap
    Dim fs1 As FileStream

    Public file_shtmusic As String = ""
    Public file_music As String = ""
    Public file_video As String = ""
    Public folder_shtmusic As String = ""

    Private AlbumLabel As String = ""
    Private ArtistLabel As String = ""
    Private TitleLabel As String = ""
    Private PLpathtag As String = ""

    Private AlbumVD As String = ""
    Private ArtistVD As String = ""
    Private TitleVD As String = ""
    Private VDpathtag As String = ""
    Private whatLoading As String = ""

    Private comppicture As String = ""
    Private lablabel As String = ""
    Private pathtag As String = ""
    Private composer As String = ""
    Private artist As String = ""
    Private title As String = ""
    Private pathtofile As String = ""

    ''' <summary>
    ''' One opened flag for each of the three context menus, all starting False.
    ''' </summary>
    Private CMS1_opened As Boolean = False
    Private CMS2_opened As Boolean = False
    Private CMS3_opened As Boolean = False

    ''' <summary>
    ''' Public close permissions per group, all False at construction.
    ''' </summary>
    Public VD_allowToclose As Boolean = False
    Public PL_allowToclose As Boolean = False
    Public SM_allowToclose As Boolean = False

    ''' <summary>
    ''' Each group keeps its own hover value and top/bottom pair, all starting at 0. The last field,
    ''' hover, has no prefix.
    ''' </summary>
    Private VD_hover As Integer = 0
    Private VDcheckTop As Integer = 0
    Private VDcheckBottom As Integer = 0
    Private PL_hover As Integer = 0
    Private PLcheckTop As Integer = 0
    Private PLcheckBottom As Integer = 0
    Private SM_hover As Integer = 0
    Private SMcheckTop As Integer = 0
    Private SMcheckBottom As Integer = 0
    Private hover As Integer = 0

    Private _whatselected As String = ""
    Private _whatPathVideo As String = ""
    Private currmusicsel As String = ""
    Private _whatPathAudio As String = ""
    Public _F5Active As Boolean = False
    Public _DisplayIs As String = ""

    Private last_ShMusic As Integer = 0
    Private last_Audio As Integer = 0
    Private last_Video As Integer = 0
    Private _whatPathSheetM As String = ""

    ''' <summary>
    ''' The label is created with the form but is not added to any Controls collection here.
    ''' </summary>
    Private bluelabel As New Label

    Private MediaTitle As String = ""
    Private MediaArtist As String = ""
    Private MediaAlbum As String = ""

    Private texttodisplay As String
    ''' <summary>
    ''' durat starts at 1, not the Single default of 0.
    ''' </summary>
    Private durat As Single = 1

    ''' <summary>
    ''' 793 is &amp;H319, the standard Windows WM_APPCOMMAND message. With SendMessage, the command
    ''' code goes in the high word of lParam. For volume up that is 10 shifted left 16 bits, 10 *
    ''' 65536 = 655360, with the low word left 0.
    ''' </summary>
    Private Const WM_APPCOMMAND As UInt32 = 793
    Private Const APPCOMMAND_VOLUME_UP As UInt32 = 10
    Private Const APPCOMMAND_VOLUME_DOWN As UInt32 = 9
    Private Const APPCOMMAND_VOLUME_MUTE As UInt32 = 8

    ''' <summary>
    ''' valueUp2 and valueDown2 start at 24 while their partners start at 0.
    ''' </summary>
    Private buttUp As Integer = 0
    Private valueUp As Integer = 0
    Private valueUp2 As Integer = 24
    Private valueDown As Integer = 0
    Private valueDown2 As Integer = 24

    ''' <summary>
    ''' Declare Auto lets the runtime choose the ANSI or Unicode SendMessage entry point. The call
    ''' blocks until the target window has processed the message and returns that window's result.
    ''' </summary>
    Private Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As UInt32, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr

    ''' <summary>
    ''' waveOutGetNumDevs returns the number of waveform audio output devices, so 0 means no device
    ''' is present.
    ''' </summary>
    Private Declare Function waveOutGetNumDevs Lib "winmm.dll" () As Integer

    ''' <summary>
    ''' mouse_event synthesizes input at the current cursor unless MOUSEEVENTF_MOVE is set. Flags
    ''' combine with Or: LEFTDOWN Or LEFTUP = &amp;H2 Or &amp;H4 = &amp;H6 gives a full left click
    ''' in one call.
    ''' </summary>
    Public Declare Sub mouse_event Lib "user32.dll" (ByVal dwFlags As Integer, ByVal dx As Integer, ByVal dy As Integer, ByVal cButtons As Integer, ByVal dwExtraInfo As IntPtr)

    ''' <summary>
    ''' These constants have no As clause, so each takes the type of its hex literal, Integer, which
    ''' matches mouse_event's dwFlags parameter.
    ''' </summary>
    Public Const MOUSEEVENTF_LEFTDOWN = &H2
    Public Const MOUSEEVENTF_LEFTUP = &H4
    Public Const MOUSEEVENTF_MIDDLEUP = &H40
    Public Const MOUSEEVENTF_RIGHTDOWN = &H8
    Public Const MOUSEEVENTF_RIGHTUP = &H10
    Public Const MOUSEEVENTF_MOVE = &H1

    ''' <summary>
    ''' Sending BM_CLICK (&amp;HF5) to a button's window handle makes that button act as if it had
    ''' been clicked.
    ''' </summary>
    Private Const BM_CLICK = &HF5

    Private bHandled As Boolean

    ''' <summary>
    ''' Public, so other forms can read or set it directly.
    ''' </summary>
    Public _endfading As Boolean = False
    Private filenumber As Integer = 0

    ''' <summary>
    ''' InitializeComponent must run here to create and lay out the designer controls. The field
    ''' initializers above have already run by this point.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
