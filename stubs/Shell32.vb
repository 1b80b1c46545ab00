' Stand-in for the Shell32 COM interop (Microsoft Shell Controls and Automation): only the two
' names that Form5.OpenFromCollections.vb imports; nothing from them is used.

Namespace Shell32

    Public NotInheritable Class Shell
    End Class

    Public NotInheritable Class ShellFolderView
    End Class

End Namespace
