' The program's own image resources. The art is missing: every name maps to one blank placeholder image (My/Resources/Blank.png).
Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("WindowsApplication1.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Private Function Image(ByVal name As String) As System.Drawing.Bitmap
            Return CType(ResourceManager.GetObject(name), System.Drawing.Bitmap)
        End Function

        Friend ReadOnly Property Audacity_icon() As System.Drawing.Bitmap
            Get
                Return Image("Audacity_icon")
            End Get
        End Property

        Friend ReadOnly Property AudioEmptylist_image() As System.Drawing.Bitmap
            Get
                Return Image("AudioEmptylist_image")
            End Get
        End Property

        Friend ReadOnly Property AutoMode_icon() As System.Drawing.Bitmap
            Get
                Return Image("AutoMode_icon")
            End Get
        End Property

        Friend ReadOnly Property B_E_Entry_Image() As System.Drawing.Bitmap
            Get
                Return Image("B_E_Entry_Image")
            End Get
        End Property

        Friend ReadOnly Property B_PN_Entry_image() As System.Drawing.Bitmap
            Get
                Return Image("B_PN_Entry_image")
            End Get
        End Property

        Friend ReadOnly Property B_pauseB_icon() As System.Drawing.Bitmap
            Get
                Return Image("B_pauseB_icon")
            End Get
        End Property

        Friend ReadOnly Property B_playB_icon() As System.Drawing.Bitmap
            Get
                Return Image("B_playB_icon")
            End Get
        End Property

        Friend ReadOnly Property Book_open_icon() As System.Drawing.Bitmap
            Get
                Return Image("Book_open_icon")
            End Get
        End Property

        Friend ReadOnly Property Clepsydra_icon() As System.Drawing.Bitmap
            Get
                Return Image("Clepsydra_icon")
            End Get
        End Property

        Friend ReadOnly Property Disc_icon() As System.Drawing.Bitmap
            Get
                Return Image("Disc_icon")
            End Get
        End Property

        Friend ReadOnly Property Error_icon() As System.Drawing.Bitmap
            Get
                Return Image("Error_icon")
            End Get
        End Property

        Friend ReadOnly Property FolderSMusic_icon() As System.Drawing.Bitmap
            Get
                Return Image("FolderSMusic_icon")
            End Get
        End Property

        Friend ReadOnly Property GlobeBrowser_icon() As System.Drawing.Bitmap
            Get
                Return Image("GlobeBrowser_icon")
            End Get
        End Property

        Friend ReadOnly Property Metronome_icon() As System.Drawing.Bitmap
            Get
                Return Image("Metronome_icon")
            End Get
        End Property

        Friend ReadOnly Property Mouse_icon() As System.Drawing.Bitmap
            Get
                Return Image("Mouse_icon")
            End Get
        End Property

        Friend ReadOnly Property MultiEntry_image() As System.Drawing.Bitmap
            Get
                Return Image("MultiEntry_image")
            End Get
        End Property

        Friend ReadOnly Property MusicIcon2() As System.Drawing.Bitmap
            Get
                Return Image("MusicIcon2")
            End Get
        End Property

        Friend ReadOnly Property Music_PianoChello_icon() As System.Drawing.Bitmap
            Get
                Return Image("Music_PianoChello_icon")
            End Get
        End Property

        Friend ReadOnly Property NoImage2() As System.Drawing.Bitmap
            Get
                Return Image("NoImage2")
            End Get
        End Property

        Friend ReadOnly Property PN_E_Entry_image() As System.Drawing.Bitmap
            Get
                Return Image("PN_E_Entry_image")
            End Get
        End Property

        Friend ReadOnly Property PageNext_icon() As System.Drawing.Bitmap
            Get
                Return Image("PageNext_icon")
            End Get
        End Property

        Friend ReadOnly Property PagePointer() As System.Drawing.Bitmap
            Get
                Return Image("PagePointer")
            End Get
        End Property

        Friend ReadOnly Property PagePrevious_icon() As System.Drawing.Bitmap
            Get
                Return Image("PagePrevious_icon")
            End Get
        End Property

        Friend ReadOnly Property Pause1_icon() As System.Drawing.Bitmap
            Get
                Return Image("Pause1_icon")
            End Get
        End Property

        Friend ReadOnly Property Play_icon() As System.Drawing.Bitmap
            Get
                Return Image("Play_icon")
            End Get
        End Property

        Friend ReadOnly Property Redo_icon() As System.Drawing.Bitmap
            Get
                Return Image("Redo_icon")
            End Get
        End Property

        Friend ReadOnly Property Schedule_Res_Icon() As System.Drawing.Bitmap
            Get
                Return Image("Schedule_Res_Icon")
            End Get
        End Property

        Friend ReadOnly Property Scroll() As System.Drawing.Bitmap
            Get
                Return Image("Scroll")
            End Get
        End Property

        Friend ReadOnly Property SheetMusicEmpty() As System.Drawing.Bitmap
            Get
                Return Image("SheetMusicEmpty")
            End Get
        End Property

        Friend ReadOnly Property Soundoff_icon() As System.Drawing.Bitmap
            Get
                Return Image("Soundoff_icon")
            End Get
        End Property

        Friend ReadOnly Property Soundon_icon() As System.Drawing.Bitmap
            Get
                Return Image("Soundon_icon")
            End Get
        End Property

        Friend ReadOnly Property Stop_icon() As System.Drawing.Bitmap
            Get
                Return Image("Stop_icon")
            End Get
        End Property

        Friend ReadOnly Property Tabs() As System.Drawing.Bitmap
            Get
                Return Image("Tabs")
            End Get
        End Property

        Friend ReadOnly Property Tile_Gray() As System.Drawing.Bitmap
            Get
                Return Image("Tile_Gray")
            End Get
        End Property

        Friend ReadOnly Property Tile_GraySmall() As System.Drawing.Bitmap
            Get
                Return Image("Tile_GraySmall")
            End Get
        End Property

        Friend ReadOnly Property Tile_Guitar() As System.Drawing.Bitmap
            Get
                Return Image("Tile_Guitar")
            End Get
        End Property

        Friend ReadOnly Property Tile_Piano() As System.Drawing.Bitmap
            Get
                Return Image("Tile_Piano")
            End Get
        End Property

        Friend ReadOnly Property Tile_PianoChelo() As System.Drawing.Bitmap
            Get
                Return Image("Tile_PianoChelo")
            End Get
        End Property

        Friend ReadOnly Property Tile_Vilola() As System.Drawing.Bitmap
            Get
                Return Image("Tile_Vilola")
            End Get
        End Property

        Friend ReadOnly Property Tile_ViolaSmall() As System.Drawing.Bitmap
            Get
                Return Image("Tile_ViolaSmall")
            End Get
        End Property

        Friend ReadOnly Property User_Musician_icon() As System.Drawing.Bitmap
            Get
                Return Image("User_Musician_icon")
            End Get
        End Property

        Friend ReadOnly Property VideoBack() As System.Drawing.Bitmap
            Get
                Return Image("VideoBack")
            End Get
        End Property

        Friend ReadOnly Property VideoEmpty() As System.Drawing.Bitmap
            Get
                Return Image("VideoEmpty")
            End Get
        End Property

        Friend ReadOnly Property Video_Res_icon() As System.Drawing.Bitmap
            Get
                Return Image("Video_Res_icon")
            End Get
        End Property

        Friend ReadOnly Property Volume_down_Res_Icon() As System.Drawing.Bitmap
            Get
                Return Image("Volume_down_Res_Icon")
            End Get
        End Property

        Friend ReadOnly Property Volume_up_Res_Icon() As System.Drawing.Bitmap
            Get
                Return Image("Volume_up_Res_Icon")
            End Get
        End Property

        Friend ReadOnly Property Zoom_in_icon() As System.Drawing.Bitmap
            Get
                Return Image("Zoom_in_icon")
            End Get
        End Property

        Friend ReadOnly Property Zoom_out_icon() As System.Drawing.Bitmap
            Get
                Return Image("Zoom_out_icon")
            End Get
        End Property

        Friend ReadOnly Property back_icon() As System.Drawing.Bitmap
            Get
                Return Image("back_icon")
            End Get
        End Property

    End Module
End Namespace
