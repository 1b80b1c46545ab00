Namespace My.Resources

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '<summary>
        '  Returns the cached ResourceManager instance used by this class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("MetronomePl.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '<summary>
        '  Overrides the current thread's CurrentUICulture property for all
        '  resource lookups using this strongly typed resource class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property Bell() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("Bell", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property imageGold() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imageGold", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized string.
        '</summary>
        Friend ReadOnly Property mail_crd() As String
            Get
                Return ResourceManager.GetString("mail_crd", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized string.
        '</summary>
        Friend ReadOnly Property mail_from() As String
            Get
                Return ResourceManager.GetString("mail_from", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet100() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet100", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet100_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet100_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet100_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet100_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet100_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet100_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet100_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet100_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet100_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet100_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet101() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet101", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet102() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet102", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet102_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet102_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet102_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet102_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet102_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet102_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet102_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet102_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet102_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet102_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet103() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet103", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet104() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet104", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet104_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet104_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet104_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet104_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet104_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet104_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet104_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet104_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet104_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet104_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet105() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet105", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet106() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet106", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet106_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet106_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet106_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet106_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet106_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet106_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet106_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet106_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet106_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet106_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet107() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet107", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet108() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet108", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet108_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet108_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet108_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet108_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet108_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet108_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet108_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet108_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet108_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet108_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet109() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet109", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet110() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet110", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet110_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet110_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet110_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet110_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet110_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet110_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet110_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet110_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet110_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet110_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet111() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet111", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet112() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet112", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet112_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet112_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet112_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet112_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet112_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet112_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet112_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet112_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet112_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet112_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet113() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet113", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet114() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet114", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet114_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet114_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet114_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet114_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet114_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet114_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet114_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet114_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet114_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet114_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet115() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet115", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet116() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet116", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet116_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet116_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet116_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet116_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet116_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet116_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet116_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet116_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet116_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet116_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet117() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet117", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet118() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet118", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet118_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet118_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet118_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet118_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet118_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet118_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet118_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet118_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet118_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet118_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet119() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet119", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet120() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet120", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet120_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet120_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet120_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet120_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet120_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet120_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet120_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet120_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet120_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet120_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet121() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet121", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet122() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet122", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet122_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet122_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet122_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet122_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet122_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet122_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet122_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet122_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet122_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet122_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet123() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet123", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet124() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet124", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet124_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet124_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet124_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet124_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet124_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet124_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet124_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet124_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet124_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet124_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet125() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet125", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet126() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet126", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet126_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet126_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet126_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet126_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet126_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet126_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet126_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet126_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet126_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet126_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet127() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet127", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet128() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet128", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet128_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet128_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet128_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet128_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet128_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet128_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet128_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet128_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet128_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet128_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet129() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet129", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet130() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet130", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet130_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet130_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet130_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet130_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet130_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet130_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet130_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet130_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet130_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet130_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet131() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet131", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet132() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet132", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet132_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet132_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet132_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet132_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet132_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet132_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet132_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet132_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet132_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet132_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet133() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet133", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet134() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet134", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet134_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet134_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet134_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet134_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet134_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet134_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet134_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet134_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet134_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet134_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet135() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet135", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet136() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet136", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet136_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet136_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet136_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet136_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet136_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet136_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet136_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet136_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet136_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet136_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet137() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet137", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet138() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet138", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet138_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet138_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet138_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet138_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet138_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet138_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet138_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet138_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet138_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet138_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet139() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet139", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet140() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet140", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet140_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet140_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet140_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet140_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet140_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet140_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet140_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet140_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet140_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet140_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet141() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet141", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet142() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet142", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet142_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet142_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet142_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet142_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet142_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet142_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet142_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet142_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet142_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet142_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet143() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet143", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet144() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet144", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet144_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet144_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet144_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet144_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet144_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet144_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet144_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet144_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet144_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet144_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet145() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet145", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet146() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet146", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet146_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet146_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet146_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet146_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet146_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet146_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet146_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet146_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet146_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet146_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet147() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet147", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet148() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet148", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet148_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet148_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet148_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet148_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet148_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet148_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet148_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet148_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet148_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet148_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet149() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet149", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet150() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet150", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet150_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet150_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet150_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet150_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet150_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet150_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet150_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet150_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet150_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet150_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet151() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet151", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet152() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet152", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet152_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet152_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet152_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet152_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet152_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet152_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet152_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet152_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet152_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet152_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet153() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet153", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet154() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet154", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet154_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet154_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet154_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet154_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet154_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet154_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet154_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet154_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet154_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet154_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet155() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet155", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet156() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet156", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet156_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet156_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet156_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet156_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet156_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet156_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet156_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet156_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet156_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet156_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet157() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet157", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet158() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet158", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet158_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet158_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet158_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet158_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet158_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet158_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet158_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet158_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet158_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet158_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet159() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet159", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet160() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet160", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet160_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet160_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet160_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet160_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet160_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet160_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet160_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet160_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet160_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet160_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet161() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet161", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet162() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet162", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet162_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet162_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet162_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet162_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet162_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet162_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet162_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet162_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet162_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet162_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet163() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet163", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet164() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet164", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet164_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet164_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet164_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet164_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet164_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet164_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet164_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet164_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet164_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet164_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet165() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet165", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet166() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet166", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet166_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet166_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet166_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet166_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet166_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet166_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet166_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet166_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet166_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet166_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet167() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet167", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet168() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet168", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet168_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet168_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet168_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet168_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet168_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet168_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet168_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet168_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet168_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet168_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet169() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet169", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet170() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet170", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet170_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet170_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet170_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet170_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet170_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet170_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet170_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet170_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet170_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet170_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet171() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet171", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet172() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet172", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet172_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet172_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet172_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet172_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet172_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet172_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet172_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet172_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet172_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet172_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet173() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet173", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet174() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet174", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet174_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet174_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet174_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet174_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet174_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet174_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet174_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet174_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet174_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet174_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet175() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet175", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet176() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet176", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet176_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet176_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet176_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet176_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet176_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet176_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet176_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet176_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet176_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet176_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet177() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet177", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet178() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet178", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet178_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet178_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet178_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet178_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet178_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet178_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet178_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet178_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet178_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet178_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet179() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet179", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet180() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet180", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet180_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet180_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet180_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet180_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet180_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet180_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet180_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet180_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet180_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet180_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet181() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet181", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet182() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet182", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet182_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet182_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet182_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet182_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet182_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet182_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet182_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet182_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet182_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet182_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet183() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet183", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet184() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet184", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet184_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet184_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet184_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet184_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet184_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet184_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet184_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet184_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet184_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet184_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet185() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet185", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet186() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet186", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet186_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet186_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet186_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet186_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet186_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet186_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet186_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet186_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet186_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet186_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet187() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet187", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet188() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet188", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet188_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet188_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet188_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet188_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet188_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet188_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet188_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet188_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet188_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet188_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet189() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet189", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet190() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet190", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet190_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet190_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet190_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet190_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet190_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet190_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet190_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet190_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet190_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet190_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet191() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet191", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet192() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet192", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet192_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet192_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet192_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet192_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet192_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet192_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet192_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet192_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet192_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet192_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet193() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet193", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet194() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet194", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet194_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet194_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet194_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet194_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet194_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet194_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet194_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet194_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet194_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet194_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet195() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet195", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet196() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet196", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet196_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet196_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet196_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet196_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet196_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet196_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet196_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet196_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet196_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet196_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet197() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet197", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet198() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet198", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet198_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet198_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet198_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet198_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet198_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet198_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet198_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet198_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet198_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet198_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet199() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet199", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet200() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet200", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet200_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet200_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet200_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet200_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet200_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet200_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet200_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet200_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet200_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet200_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet201() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet201", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet202() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet202", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet202_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet202_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet202_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet202_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet202_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet202_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet202_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet202_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet202_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet202_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet203() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet203", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet204() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet204", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet204_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet204_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet204_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet204_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet204_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet204_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet204_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet204_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet204_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet204_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet205() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet205", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet206() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet206", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet206_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet206_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet206_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet206_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet206_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet206_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet206_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet206_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet206_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet206_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet207() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet207", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet208() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet208", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet208_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet208_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet208_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet208_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet208_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet208_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet208_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet208_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet208_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet208_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet40() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet40", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet40_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet40_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet40_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet40_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet40_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet40_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet40_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet40_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet40_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet40_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet41() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet41", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet42() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet42", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet42_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet42_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet42_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet42_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet42_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet42_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet42_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet42_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet42_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet42_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet43() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet43", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet44() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet44", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet44_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet44_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet44_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet44_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet44_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet44_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet44_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet44_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet44_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet44_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet45() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet45", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet46() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet46", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet46_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet46_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet46_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet46_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet46_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet46_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet46_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet46_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet46_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet46_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet47() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet47", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet48() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet48", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet48_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet48_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet48_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet48_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet48_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet48_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet48_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet48_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet48_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet48_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet49() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet49", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet50() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet50", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet50_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet50_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet50_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet50_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet50_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet50_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet50_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet50_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet50_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet50_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet51() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet51", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet52() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet52", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet52_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet52_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet52_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet52_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet52_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet52_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet52_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet52_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet52_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet52_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet53() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet53", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet54() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet54", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet54_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet54_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet54_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet54_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet54_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet54_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet54_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet54_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet54_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet54_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet55() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet55", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet56() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet56", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet56_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet56_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet56_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet56_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet56_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet56_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet56_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet56_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet56_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet56_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet57() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet57", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet58() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet58", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet58_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet58_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet58_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet58_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet58_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet58_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet58_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet58_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet58_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet58_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet59() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet59", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet60() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet60", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet60_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet60_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet60_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet60_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet60_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet60_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet60_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet60_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet60_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet60_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet61() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet61", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet62() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet62", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet62_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet62_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet62_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet62_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet62_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet62_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet62_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet62_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet62_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet62_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet63() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet63", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet64() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet64", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet64_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet64_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet64_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet64_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet64_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet64_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet64_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet64_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet64_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet64_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet65() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet65", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet66() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet66", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet66_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet66_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet66_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet66_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet66_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet66_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet66_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet66_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet66_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet66_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet67() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet67", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet68() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet68", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet68_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet68_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet68_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet68_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet68_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet68_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet68_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet68_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet68_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet68_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet69() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet69", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet70() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet70", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet70_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet70_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet70_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet70_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet70_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet70_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet70_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet70_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet70_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet70_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet71() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet71", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet72() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet72", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet72_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet72_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet72_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet72_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet72_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet72_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet72_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet72_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet72_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet72_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet73() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet73", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet74() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet74", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet74_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet74_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet74_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet74_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet74_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet74_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet74_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet74_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet74_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet74_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet75() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet75", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet76() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet76", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet76_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet76_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet76_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet76_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet76_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet76_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet76_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet76_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet76_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet76_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet77() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet77", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet78() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet78", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet78_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet78_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet78_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet78_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet78_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet78_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet78_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet78_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet78_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet78_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet79() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet79", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet80() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet80", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet80_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet80_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet80_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet80_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet80_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet80_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet80_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet80_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet80_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet80_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet81() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet81", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet82() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet82", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet82_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet82_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet82_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet82_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet82_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet82_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet82_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet82_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet82_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet82_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet83() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet83", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet84() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet84", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet84_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet84_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet84_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet84_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet84_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet84_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet84_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet84_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet84_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet84_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet85() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet85", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet86() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet86", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet86_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet86_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet86_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet86_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet86_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet86_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet86_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet86_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet86_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet86_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet87() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet87", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet88() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet88", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet88_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet88_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet88_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet88_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet88_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet88_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet88_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet88_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet88_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet88_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet89() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet89", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet90() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet90", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet90_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet90_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet90_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet90_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet90_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet90_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet90_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet90_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet90_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet90_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet91() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet91", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet92() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet92", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet92_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet92_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet92_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet92_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet92_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet92_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet92_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet92_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet92_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet92_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet93() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet93", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet94() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet94", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet94_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet94_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet94_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet94_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet94_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet94_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet94_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet94_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet94_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet94_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet95() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet95", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet96() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet96", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet96_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet96_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet96_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet96_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet96_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet96_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet96_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet96_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet96_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet96_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet97() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet97", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet98() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet98", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet98_2() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet98_2", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet98_3() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet98_3", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet98_4() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet98_4", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet98_5() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet98_5", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet98_6() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet98_6", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property MetroBeet99() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("MetroBeet99", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property MetronomeFirst() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MetronomeFirst", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property MetronomeSecond() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MetronomeSecond", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property MetroPro_Silver_One12() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MetroPro_Silver_One12", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property MetroPro_Silver_One23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MetroPro_Silver_One23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property MetroPro_Silver_One34() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MetroPro_Silver_One34", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property MetroPro_Silver_One44() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MetroPro_Silver_One44", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property MetroPro_Silver_One56() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MetroPro_Silver_One56", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property MetroPro_Silver_One68() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MetroPro_Silver_One68", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property MetroPro_Silver_Two12() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MetroPro_Silver_Two12", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property MetroPro_Silver_Two23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MetroPro_Silver_Two23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property MetroPro_Silver_Two34() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MetroPro_Silver_Two34", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property MetroPro_Silver_Two44() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MetroPro_Silver_Two44", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property MetroPro_Silver_Two56() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MetroPro_Silver_Two56", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property MetroPro_Silver_Two68() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MetroPro_Silver_Two68", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property MetroPro_Two4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MetroPro_Two4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized string.
        '</summary>
        Friend ReadOnly Property RelCode() As String
            Get
                Return ResourceManager.GetString("RelCode", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '</summary>
        Friend ReadOnly Property Shells_falls() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("Shells_falls", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property StimOnly() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("StimOnly", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized string.
        '</summary>
        Friend ReadOnly Property tlumacz() As String
            Get
                Return ResourceManager.GetString("tlumacz", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property TrueMetronome_CCC() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TrueMetronome_CCC", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property TrueMetronome_F() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TrueMetronome_F", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property WeightOnly() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("WeightOnly", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
