' Placeholder until branch workshop (Form5) lands: only the members Form4 uses, so that Form4 builds.
' Delete it when the real Form5 is merged.

Public Class Form5
    Inherits System.Windows.Forms.Form
    Public _DisplayIs As String = ""
    Public _endfading As Boolean = False
End Class
