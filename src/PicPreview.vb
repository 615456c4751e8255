' Shows one picture as the form's background and steps through the other pictures in the same
' folder. A folder path in Link is scanned by InitializeDirectory into Files. Link is either set
' before the form loads or taken from a dropped file. The shared index i marks the current entry,
' and BackPhoto, NextPhoto and the slideshow timer load entries through OpenImage. Every
' background change resizes and recentres the window. The left mouse button either drags the
' window or, in draw mode, draws lines on it, and F5, F11 or a double click switch a borderless
' maximized view on and off.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Public Class PicPreview
    Dim gfx As Graphics
    ''' <summary>
    ''' Full path of the picture the viewer was opened on; InitializeDirectory searches Files for it
    ''' to set i.
    ''' </summary>
    Friend fname As String
    <StructLayout(LayoutKind.Explicit)> Structure MARGINS
        <FieldOffset(0)> Public a1 As Int32
    End Structure

    'declare dwmapi
    <DllImportAttribute("dwmapi.dll")> _
    Public Shared Function DwmExtendFrameIntoClientArea(ByVal hWnd As IntPtr, ByRef pMarinset As MARGINS) As Integer
    End Function


    ''' <summary>
    ''' Folder that InitializeDirectory scans; while it is Nothing no scan happens.
    ''' </summary>
    Friend Link As String
    ''' <summary>
    ''' Index into Files of the current picture, shared by BackPhoto, NextPhoto and
    ''' InitializeDirectory; the slideshow never updates it.
    ''' </summary>
    Dim i As Integer = 0
    ''' <summary>
    ''' Slideshow timer, off until PictureBox16 is clicked; its ticks are handled by Tick.
    ''' </summary>
    Public WithEvents Timer1 As New Timer
    ''' <summary>
    ''' Stays Nothing until InitializeDirectory runs; navigation before that throws inside its Try
    ''' blocks and changes nothing.
    ''' </summary>
    Dim Files() As String
    ''' <summary>
    ''' Bounding box that BackgroundImageChanged uses to fit pictures wider than MaxW.
    ''' </summary>
    Public Const MaxW = 480, MaxH = 300
    ''' <summary>
    ''' Draws the loaded file into a fresh bitmap of the same size and disposes the loader, so the
    ''' returned image does not keep the file open. Any failure returns the te1 resource instead, so
    ''' callers always receive an image.
    ''' </summary>
    Public Function OpenImage(ByVal link As String) As Bitmap
        Try
            'Open file
            Dim TmpBmp As Bitmap = New Bitmap(link)
            Dim R As Bitmap = New Bitmap(TmpBmp.Width, TmpBmp.Height)
            Dim G As Graphics = Graphics.FromImage(R)
            G.DrawImage(TmpBmp, 0, 0, TmpBmp.Width, TmpBmp.Height)
            G.Dispose()
            TmpBmp.Dispose()
            Return R
        Catch ex As Exception
            Return My.Resources.te1
        End Try
    End Function

    Sub BackPhoto()
        Try

            ' Wraps backwards: at 0, i jumps to Files.Length before the decrement, so with 3 files
            ' index 0 becomes 2. With an empty list i becomes -1, and Files(-1) throws into the
            ' inner Catch.
            If i = 0 Then
                i = Files.Length
            End If
            i -= 1
            Try
                Me.BackgroundImage = OpenImage(Files(i))

            Catch ex As Exception

            End Try
            GC.Collect()
        Catch ex As Exception

        End Try
    End Sub
    Sub NextPhoto()
        Try

            ' Steps forward and wraps: with 3 files, index 2 becomes 3 and is reset to 0.
            i += 1
            If i = Files.Length Then
                i = 0
            End If

            Try

                Me.BackgroundImage = OpenImage(Files(i))
            Catch ex As Exception

            End Try
            GC.Collect()
        Catch ex As Exception

        End Try
    End Sub
    ' Drawpanel holds the focus, so Left and Right are marked as input keys to reach
    ' PicPreview_KeyDown instead of moving the focus.
    Private Sub Drawpanel_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles Drawpanel.PreviewKeyDown
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Then e.IsInputKey = True
    End Sub
    Private Sub PicPreview_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        GC.Collect()
    End Sub
    Private Sub PicPreview_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()

    End Sub

    Private Sub PicPreview_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = System.Windows.Forms.DialogResult.No
            Me.Close()
        ElseIf e.KeyCode = Keys.Left Or e.KeyCode = Keys.Back Then
            BackPhoto()
            e.Handled = True
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Right Or e.KeyCode = Keys.Space Or e.KeyCode = Keys.Enter Then
            NextPhoto()
            e.Handled = True
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.B Then
        ElseIf e.KeyCode = Keys.I Then
        ElseIf e.KeyCode = Keys.F5 Or e.KeyCode = Keys.F11 Then
            SwitchView()
        End If
    End Sub
    Private Sub PicPreview_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        ' Only the first dropped path is used. A drop carrying only Bitmap data, which DragEnter
        ' accepts, has no FileDrop entry, so ar is Nothing and the handler returns.
        Dim ar As Array = e.Data.GetData(DataFormats.FileDrop)
        If ar Is Nothing Then Exit Sub
        Dim tx As String = ar.GetValue(0).ToString
        ' A dot anywhere in the path is taken to mean a file. Link becomes its folder, and the
        ' rescan puts i on the dropped picture so navigation continues from it.
        If tx.Contains(".") Then
            'is a file
            Link = IO.Path.GetDirectoryName(tx)
            fname = tx
            Me.BackgroundImage = OpenImage(tx)
            InitializeDirectory()
            Panel1.Visible = True

        End If
    End Sub
    Public Sub InitializeDirectory()

        If IsNothing(Link) Then Exit Sub

        Dim FilePath() As String = IO.Directory.GetFiles(Link)

        ' ReDim sets the upper bound to FilePath.Length, one slot more than there are paths.
        ' Matches are packed from index 0 with g counting them, so n is never below g and clearing
        ' Files(n) never overwrites a kept entry.
        ReDim Files(FilePath.Length)
        Dim g As Integer = 0

        For n As Integer = 0 To FilePath.Length - 1
            ' Paths are stripped of quotes but keep their case, as files are opened by them; only
            ' the extension test lowercases.
            FilePath(n) = FilePath(n).Replace("""", "")
            ' A case-insensitive suffix test on the letters alone, without the dot: Photo.PNG is
            ' kept, notes.txt is skipped.
            If FilePath(n).ToLower.EndsWith("jpg") Or FilePath(n).ToLower.EndsWith("png") Or FilePath(n).ToLower.EndsWith("bmp") Or FilePath(n).ToLower.EndsWith("gif") Then
                Files(g) = FilePath(n)
                g += 1
            Else
                Files(n) = Nothing
            End If
        Next
        ' Copies the g packed entries into an exact-size array. For a.jpg, b.txt and c.png, g is 2
        ' and Files becomes {a.jpg, c.png}. With no pictures, g is 0 and tmp(-1) declares an empty
        ' array.
        Dim tmp(g - 1) As String
        Array.Clear(Files, g, Files.Length - g)
        Array.Copy(Files, tmp, g)

        Files = tmp
        tmp = Nothing

        ' If fname is not found, or fname is Nothing, i stays at the first picture.
        i = 0
        Try
            For a = 0 To Files.Length - 1
                ' Full paths are compared ignoring case, so fname must hold the complete path and
                ' not only the file name.
                If Files(a).ToLower = fname.ToLower Then
                    i = a
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    Private Sub PicPreview_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        If e.Data.GetDataPresent(DataFormats.Bitmap) Or e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub me_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        CheckForIllegalCrossThreadCalls = False
        Me.AllowDrop = True
        PictureBox16.Visible = True
        ' VB treats Nothing as an empty string here, so an empty Link also skips the scan. The
        ' scan runs on a background thread, so Files can still be Nothing just after the form
        ' appears. IsBackground keeps that thread from holding the process open.
        If Link <> Nothing Then
            Dim tr As New Threading.Thread(AddressOf InitializeDirectory)
            tr.IsBackground = True
            tr.Start()
        End If

        Me.BringToFront()
        Me.Activate()

    End Sub

    ''' <summary>
    ''' Fits the window to the new picture before centring it with PutFormAtCenter on CurScrn.
    ''' </summary>
    Private Sub Me_BackgroundImageChanged(sender As Object, e As System.EventArgs) Handles Me.BackgroundImageChanged
        Label1.Visible = False
        Dim w As Integer = Me.BackgroundImage.Width
        Dim h As Integer = Me.BackgroundImage.Height
        ' Landscape pictures wider than MaxW get width 480: 1200x800 becomes 480x320. Taller ones
        ' get height 300: 600x900 becomes 200x300. Double results are rounded on assignment, and
        ' widths from 200 to 480 leave size and layout as they were.
        If w > MaxW Then
            If w > h Then
                Me.Width = MaxW
                Me.Height = (MaxW * h) / w
            Else
                Me.Height = MaxH
                Me.Width = (MaxH * w) / h
            End If
            If Me.WindowState <> FormWindowState.Maximized Then
                Me.BackgroundImageLayout = ImageLayout.Stretch
            End If

        ElseIf w < 200 Then
            If Me.WindowState <> FormWindowState.Maximized Then
                Me.BackgroundImageLayout = ImageLayout.Center
            End If
        End If
        PutFormAtCenter(Me, CurScrn, True)

    End Sub


    ''' <summary>
    ''' Narrows img to Bitmap by an implicit cast; an Image that is not a Bitmap throws
    ''' InvalidCastException.
    ''' </summary>
    Public Function CBmp(ByVal img As Image) As Bitmap

        Return img

    End Function

    Dim dragging As Boolean
    ''' <summary>
    ''' Cursor offset from the form's top-left corner in screen coordinates, taken at MouseDown;
    ''' MouseMove subtracts it so the window keeps the same grip point.
    ''' </summary>
    Dim x As Integer
    Dim y As Integer
    Dim w As Integer
    Dim h As Integer
    Dim s As Integer
    Dim q As Integer
    Private Sub PicPreview_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        dragging = True
        x = MousePosition.X - Me.Left
        y = MousePosition.Y - Me.Top

        ' Start of the first stroke segment, in client coordinates.
        lastptx = e.X
        lastpty = e.Y
        If Me.FormBorderStyle <> Windows.Forms.FormBorderStyle.None Then
        End If

    End Sub
    Dim g As Graphics
    Dim lastptx, lastpty As Integer
    Private _color As Color = Color.Red
    ''' <summary>
    ''' Squared distance from the last stroke point: from (0,0) to (3,4) it is 9+16=25. Math.Pow
    ''' returns Double, converted on return.
    ''' </summary>
    Public Function RadiusSQ(x As Integer, y As Integer) As Integer
        Return Math.Pow(x - Me.lastptx, 2) + Math.Pow(y - lastpty, 2)
    End Function

    Public Zoom As Double = 1

    Public CentralPoint As Point
    ''' <summary>
    ''' Returns a new bitmap scaled by ZoomValue, with both sides rounded by Convert.ToInt32:
    ''' 400x300 at 1.5 gives 600x450. The input image is left undisposed.
    ''' </summary>
    Function ZoomImage(ByRef img As Image, ByVal ZoomValue As Double) As Image
        Dim Standard As Bitmap
        Dim objGraphics As Graphics
        Dim I_Width, I_Height As Integer
        I_Width = Convert.ToInt32(img.Width * ZoomValue)
        I_Height = Convert.ToInt32(img.Height * ZoomValue)
        Standard = New Bitmap(I_Width, I_Height)
        objGraphics = Graphics.FromImage(Standard)
        objGraphics.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
        objGraphics.DrawImage(img, 0, 0, I_Width, I_Height)
        objGraphics.Dispose()
        Return Standard
    End Function

    Sub ChangeZ()

    End Sub
    Private Sub PicPreview_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' Dragging and drawing are both skipped while the border is None, which is the case in
        ' SwitchView's full-screen mode.
        If MouseButtons <> Windows.Forms.MouseButtons.Left Then Exit Sub
        If dragging Then

            If Me.FormBorderStyle <> Windows.Forms.FormBorderStyle.None Then
                If Draw Then


                    ' Each move joins the previous point to the current one with a 2-pixel pen,
                    ' then advances the point so segments form one stroke. Lines go onto the
                    ' window through gfx, not into BackgroundImage.
                    Dim DrawPen As New Pen(_color)
                    DrawPen.Width = 2.0F

                    gfx.DrawLine(DrawPen, lastptx, lastpty, e.X, e.Y)
                    DrawPen.Dispose()

                    ' setting up my points for the next line.
                    lastptx = e.X
                    lastpty = e.Y
                Else
                    Me.Location = New Point(MousePosition.X - x, MousePosition.Y - y)

                End If
            End If
        End If
    End Sub
    Private Sub PicPreview_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        dragging = False
    End Sub

    ''' <summary>
    ''' True while draw mode is on; gfx exists only during that time.
    ''' </summary>
    Public Draw As Boolean = False
    Dim bmp As Bitmap
    Dim drawX As Integer
    Dim drawY As Integer
    Dim CB As Bitmap
    Private Sub Me_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click

    End Sub

    ''' <summary>
    ''' gfx is created before Draw turns true because MouseMove draws through it, and it is disposed
    ''' when draw mode ends. ForeColor red marks draw mode on.
    ''' </summary>
    Private Sub Drawpanel_Click(sender As Object, e As System.EventArgs) Handles Drawpanel.Click
        If Draw Then
            Draw = False
            gfx.Dispose()
            Drawpanel.ForeColor = Color.White
        Else
            gfx = Me.CreateGraphics
            Draw = True
            Drawpanel.ForeColor = Color.Red
        End If
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As System.EventArgs) Handles PictureBox3.Click
        Me.Close()
    End Sub

    Private Sub PicPreview_SizeChanged(sender As Object, e As System.EventArgs) Handles Me.SizeChanged
        PutObjectAtCenter(Label1, Me, True)
        PutObjectAtCenter(Panel1, Me, False)

    End Sub
    ''' <summary>
    ''' From Normal, switches to borderless maximized with Zoom layout and hides Panel1. From any
    ''' other state, including maximized through the title bar, it returns to a sizable Normal
    ''' window with Stretch layout and shows Panel1.
    ''' </summary>
    Public Sub SwitchView()
        If Me.WindowState = FormWindowState.Normal Then

            Me.FormBorderStyle = FormBorderStyle.None
            Me.WindowState = FormWindowState.Maximized
            Me.BackgroundImageLayout = ImageLayout.Zoom
            Panel1.Visible = False
        Else

            Me.FormBorderStyle = FormBorderStyle.Sizable
            Me.WindowState = FormWindowState.Normal
            Me.BackgroundImageLayout = ImageLayout.Stretch
            Panel1.Visible = True
        End If

    End Sub
    Private Sub PicPreview_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDoubleClick
        SwitchView()
    End Sub

    Private Sub PicPreview_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick

    End Sub

    ''' <summary>
    ''' Switches the slideshow on and off. The interval is 4000 ms, the icon swaps between
    ''' SwitchForms and SwitchFormsh, and Label1 announces the start.
    ''' </summary>
    Private Sub PictureBox16_Click(sender As Object, e As System.EventArgs) Handles PictureBox16.Click
        If Timer1.Enabled Then
            PictureBox16.BackgroundImage = My.Resources.SwitchForms
            Timer1.Enabled = False
            Label1.Visible = False
        Else
            Timer1.Interval = 4000
            Timer1.Enabled = True
            PictureBox16.BackgroundImage = My.Resources.SwitchFormsh
            Label1.Text = "Started slideshow..."
            PutObjectAtCenter(Label1, Me, True)
            Label1.BackColor = Color.Transparent
            Label1.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Each tick shows a random entry, so repeats can occur. Arrow keys carry on from the last
    ''' manually chosen picture because i is untouched. Any exception, such as Files still being
    ''' Nothing, stops the timer.
    ''' </summary>
    Sub Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            Label1.Visible = False
            Dim ra As New Random
            ' The upper bound of Random.Next is exclusive, so indexes run from 0 to Length-1.
            Dim a = ra.Next(0, Me.Files.Length)
            Me.BackgroundImage = OpenImage(Files(a))
        Catch ex As Exception
            Timer1.Enabled = False
        End Try
    End Sub
End Class
