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

    Sub Click(ByVal target As Control)
        Raise(target, "Click", EventArgs.Empty)
    End Sub

    Function Mouse(ByVal x As Integer, ByVal y As Integer, Optional ByVal button As MouseButtons = MouseButtons.Left) As MouseEventArgs
        Return New MouseEventArgs(button, 1, x, y, 0)
    End Function

    ''' <summary>
    ''' A left drag on target: down at the first point, a move to each other one, up at the last.
    ''' </summary>
    Sub Drag(ByVal target As Control, ByVal ParamArray points() As Point)
        Raise(target, "MouseDown", Mouse(points(0).X, points(0).Y))
        For Each p In points.Skip(1)
            Raise(target, "MouseMove", Mouse(p.X, p.Y))
        Next
        Raise(target, "MouseUp", Mouse(points.Last().X, points.Last().Y))
    End Sub

    Sub Drop(ByVal target As Control, ByVal file As String)
        Drop(target, New DataObject(DataFormats.FileDrop, New String() {file}))
    End Sub

    Sub Drop(ByVal target As Control, ByVal data As DataObject)
        Raise(target, "DragDrop", New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
    End Sub

    Sub Key(ByVal target As Control, ByVal keyData As Keys)
        Raise(target, "KeyDown", New KeyEventArgs(keyData))
    End Sub

    ''' <summary>
    ''' A key pressed on target as the system hands it in: as a message to its window.
    ''' </summary>
    Sub Press(ByVal target As Control, ByVal keyData As Keys)
        Dim keyDown As Message = Message.Create(target.Handle, &H100, New IntPtr(keyData), IntPtr.Zero)
        target.GetType().GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {keyDown})
    End Sub

    ''' <summary>
    ''' Runs steps that open modal windows, hands each window once to answer, and returns what
    ''' answer gave back last.
    ''' </summary>
    Function WhileOpen(ByVal steps As Action, ByVal answer As Func(Of Form, String)) As String
        Dim said As String = Nothing
        Dim answered As New HashSet(Of Form)
        Using poll As New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler poll.Tick, Sub()
                                      Dim modal = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal AndAlso answered.Add(f))
                                      If modal Is Nothing Then Return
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
                                    Return CStr(Inner(box, "msgbox_text"))
                                End Function)
    End Function

    ''' <summary>
    ''' An answer for WhileOpen that picks file in a file dialog.
    ''' </summary>
    Function Choose(ByVal file As String) As Func(Of Form, String)
        Return Function(form)
                   Dim dialog As Object = Inner(form, "owner")
                   CType(Inner(dialog, "fileNameComboBox"), ComboBox).Text = file
                   CType(Inner(dialog, "openSaveButton"), Button).PerformClick()
                   Return Nothing
               End Function
    End Function

    ''' <summary>
    ''' A field that the program or Mono keeps to itself.
    ''' </summary>
    Function Inner(ByVal o As Object, ByVal name As String) As Object
        Dim t As Type = o.GetType()
        Do
            Dim f = t.GetField(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
            If f IsNot Nothing Then Return f.GetValue(o)
            t = t.BaseType
        Loop
    End Function

    ''' <summary>
    ''' The window state that the program last gave form: with no window manager, as under a bare
    ''' Xvfb, Mono's WindowState stays Normal whatever was asked.
    ''' </summary>
    Function Asked(ByVal form As Form) As FormWindowState
        Return CType(Inner(form, "window_state"), FormWindowState)
    End Function

    Function Solid(ByVal w As Integer, ByVal h As Integer, ByVal c As Color) As Bitmap
        Dim bmp As New Bitmap(w, h)
        Using g = Graphics.FromImage(bmp)
            g.Clear(c)
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' Writes a picture file of one colour.
    ''' </summary>
    Function Picture(ByVal file As String, ByVal c As Color) As String
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        Using bmp = Solid(40, 30, c)
            bmp.Save(file, Imaging.ImageFormat.Bmp)
        End Using
        Return file
    End Function

    ''' <summary>
    ''' The colour of the picture that form shows.
    ''' </summary>
    Function Shown(ByVal form As Form) As Integer
        Return CType(form.BackgroundImage, Bitmap).GetPixel(0, 0).ToArgb()
    End Function

    ''' <summary>
    ''' Drops the second of three pictures, in a folder with a file that is no picture, on form
    ''' (their names have capitals, as paths are case-sensitive here);
    ''' three steps to the right, and three to the left, each show the three and come back.
    ''' A drop of picture data that names no file changes nothing.
    ''' </summary>
    Sub BrowsesItsFolderWrapping(ByVal form As Form)
        Dim pictures = Path.Combine(Folder, "Pictures")
        Dim named = {Color.Red, Color.Lime, Color.Blue}
        Dim colours = named.Select(Function(c) c.ToArgb()).ToArray()
        For Each c In named
            Picture(Path.Combine(pictures, c.Name & ".bmp"), c)
        Next
        File.WriteAllText(Path.Combine(pictures, "notes.txt"), "no picture")
        form.Show()
        Drop(form, Path.Combine(pictures, "Lime.bmp"))
        Drop(form, New DataObject(DataFormats.Bitmap, Solid(40, 30, Color.Red)))
        Assert.Equal(colours(1), Shown(form))
        For Each direction In {Keys.Right, Keys.Left}
            Dim seen As New List(Of Integer)
            For n = 1 To 3
                Key(form, direction)
                seen.Add(Shown(form))
            Next
            Assert.Equal(colours.OrderBy(Function(c) c), seen.OrderBy(Function(c) c))
            Assert.Equal(colours(1), seen.Last())
        Next
    End Sub
End Module
