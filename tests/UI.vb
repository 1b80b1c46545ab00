Imports System.Threading

''' <summary>
''' Runs test steps on one UI thread with a message loop, as the program's own thread would, so that the program's
''' default form instances are shared by all steps. Message boxes that a step opens are closed by a timer on that
''' thread and their texts are kept in Messages.
''' </summary>
Public Module UI

    Private marshal As Control
    Public ReadOnly Messages As New List(Of String)

    Private Sub Start()
        If marshal IsNot Nothing Then Exit Sub
        Dim ready As New ManualResetEvent(False)
        Dim t As New Thread(Sub()
                                marshal = New Control()
                                marshal.CreateControl()
                                Dim h = marshal.Handle
                                Dim closer As New Windows.Forms.Timer With {.Interval = 300}
                                AddHandler closer.Tick, AddressOf CloseMessageBoxes
                                closer.Start()
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
    End Sub

    Private Sub CloseMessageBoxes(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Dim field = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                SyncLock Messages
                    Messages.Add(If(field Is Nothing, f.Text, CStr(field.GetValue(f))))
                End SyncLock
                f.Close()
            End If
        Next
    End Sub

    ''' <summary>Runs a step on the UI thread and waits for it.</summary>
    Public Sub Run(action As Action)
        Start()
        marshal.Invoke(action)
    End Sub

    Public Function Run(Of T)(func As Func(Of T)) As T
        Start()
        Return CType(marshal.Invoke(func), T)
    End Function

    ''' <summary>Starts a step that opens a modal window, without waiting for it.</summary>
    Public Sub Post(action As Action)
        Start()
        Interlocked.Increment(pending)
        marshal.BeginInvoke(New Action(Sub()
                                           Try
                                               action()
                                           Catch ex As Exception
                                               posted = ex
                                           Finally
                                               Interlocked.Decrement(pending)
                                           End Try
                                       End Sub))
    End Sub

    Private posted As Exception
    Private pending As Integer

    ''' <summary>True once every posted step has returned (its modal window closed).</summary>
    Public Function PostedDone() As Boolean
        Return pending = 0
    End Function

    ''' <summary>Waits until the condition, read on the UI thread, holds.</summary>
    Public Sub WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 30)
        Dim limit = DateTime.Now.AddSeconds(seconds)
        Do Until Run(condition)
            If posted IsNot Nothing Then
                Dim ex = posted
                posted = Nothing
                Throw New Exception("a posted step failed", ex)
            End If
            If DateTime.Now > limit Then Throw New TimeoutException("condition not met")
            Thread.Sleep(100)
        Loop
    End Sub

    ''' <summary>
    ''' Types the file name into the shown file dialog and presses Open. Mono's dialog makes thumbnails of the images in
    ''' its folder on a thread that waits for the UI thread while it holds a lock that Open takes: pressed at once, as a
    ''' test does, Open deadlocks. So the thumbnails are stopped first, from this thread; stopping also lets the view
    ''' forget its thumbnail maker, so Open finds none to stop and takes no lock.
    ''' </summary>
    Public Sub PressOpen(dialog As FileDialog, file As String)
        Const flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        Dim field = Function(name As String) GetType(FileDialog).GetField(name, flags).GetValue(dialog)
        Dim view = field("mwfFileView")
        view.GetType().GetMethod("StopThumbnailCreation", flags).Invoke(view, Nothing)
        Run(Sub()
                CType(field("fileNameComboBox"), ComboBox).Text = file
                CType(field("openSaveButton"), Button).PerformClick()
            End Sub)
    End Sub

    ''' <summary>The last message box text, waiting for it to be shown.</summary>
    Public Function NextMessage(Optional seconds As Integer = 30) As String
        Dim limit = DateTime.Now.AddSeconds(seconds)
        Do
            SyncLock Messages
                If Messages.Count > 0 Then
                    Dim m = Messages(0)
                    Messages.RemoveAt(0)
                    Return m
                End If
            End SyncLock
            If DateTime.Now > limit Then Return Nothing
            Thread.Sleep(100)
        Loop
    End Function

    ''' <summary>My Documents as the program sees it.</summary>
    Public Function MyDocs() As String
        Return Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
    End Function

End Module

''' <summary>
''' After the last test of the "UI" collection, disposes the forms on the UI thread. Left to the finalizer at unload,
''' Form1's ToolStripTextBox throws in its layout and the run ends with "Finalization of domain Tests timed out".
''' </summary>
<CollectionDefinition("UI")>
Public Class UICollection
    Implements ICollectionFixture(Of UIDisposer)
End Class

Public Class UIDisposer
    Implements IDisposable
    Public Sub Dispose() Implements IDisposable.Dispose
        UI.Run(Sub()
                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                       f.Dispose()
                   Next
                   WindowsApplication1.My.Forms.Form1.Dispose()
               End Sub)
    End Sub
End Class
