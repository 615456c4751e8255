Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs every test on one thread, as the program runs its windows, and drives the forms
''' by raising the events that a user's clicks, drags and keys raise.
''' </summary>
Friend Module UI
    Private ReadOnly Work As BlockingCollection(Of Action) = StartThread()
    ' The page folder (templink) of the board that Fresh opened last.
    Friend Folder As String

    Private Function StartThread() As BlockingCollection(Of Action)
        Dim queue As New BlockingCollection(Of Action)
        Dim worker As New Thread(Sub()
                                     For Each steps In queue.GetConsumingEnumerable()
                                         steps()
                                     Next
                                 End Sub)
        worker.IsBackground = True
        worker.SetApartmentState(ApartmentState.STA)
        worker.Start()
        Return queue
    End Function

    Sub Run(ByVal steps As Action)
        Dim failure As ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim
            Work.Add(Sub()
                         Try
                             steps()
                         Catch ex As Exception
                             failure = ExceptionDispatchInfo.Capture(ex)
                         End Try
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>
    ''' Closes the windows of earlier tests and opens the board, as the program's start does,
    ''' on a page folder of its own.
    ''' </summary>
    Function Fresh() As Blackboard
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        Folder = Path.Combine(Path.GetTempPath(), "teb-tests", Guid.NewGuid().ToString("N"))
        Global.teb.My.MySettings.Default.templink = Folder
        Dim board As Blackboard = Global.teb.My.MyProject.Forms.Blackboard
        board.Show()
        Application.DoEvents()
        Return board
    End Function

    Sub Raise(ByVal target As Control, ByVal name As String, ByVal e As EventArgs)
        target.GetType().GetMethod("On" & name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    Sub Drag(ByVal target As Control, ByVal ParamArray points() As Point)
        Raise(target, "MouseDown", New MouseEventArgs(MouseButtons.Left, 1, points(0).X, points(0).Y, 0))
        For Each p In points.Skip(1)
            Raise(target, "MouseMove", New MouseEventArgs(MouseButtons.Left, 0, p.X, p.Y, 0))
        Next
        Dim last As Point = points(points.Length - 1)
        Raise(target, "MouseUp", New MouseEventArgs(MouseButtons.Left, 1, last.X, last.Y, 0))
    End Sub

    Sub Drop(ByVal target As Control, ByVal file As String)
        Raise(target, "DragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {file}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
    End Sub

    Sub Key(ByVal target As Control, ByVal keyData As Keys)
        Raise(target, "KeyDown", New KeyEventArgs(keyData))
    End Sub

    ''' <summary>
    ''' Runs steps that open a modal window, hands that window to answer, and returns what
    ''' answer gave back.
    ''' </summary>
    Function WhileOpen(ByVal steps As Action, ByVal answer As Func(Of Form, String)) As String
        Dim said As String = Nothing
        Using poll As New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler poll.Tick, Sub()
                                      Dim modal = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal)
                                      If modal Is Nothing Then Return
                                      poll.Stop()
                                      said = answer(modal)
                                  End Sub
            poll.Start()
            steps()
        End Using
        Return said
    End Function

    ''' <summary>
    ''' The text of the message box that steps show; the box is closed.
    ''' </summary>
    Function Said(ByVal steps As Action) As String
        Return WhileOpen(steps, Function(box)
                                    box.Close()
                                    Return CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                                End Function)
    End Function

    Function Picture(ByVal file As String, ByVal w As Integer, ByVal h As Integer, ByVal c As Color) As String
        Using bmp As New Bitmap(w, h)
            Using g = Graphics.FromImage(bmp)
                g.Clear(c)
            End Using
            Directory.CreateDirectory(Path.GetDirectoryName(file))
            bmp.Save(file, Imaging.ImageFormat.Png)
        End Using
        Return file
    End Function
End Module
