''' <summary>
''' Declares a form whose Load handler runs no code at all.
''' </summary>
Public Class Form6

    Private Sub Form6_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


    End Sub



End Class
