' A full-screen chalkboard form. Left drags on PictureBox1 are drawn twice: once onto the bitmap
' image through draw, so they are kept, and once onto the screen through gfx, so they show at
' once. The string shape selects what a drag does: freehand, stamped dots, straight line, eraser
' or selection capture. The toolbar picture boxes and the width slider switch between these modes.
' Each page also keeps a background bitmap, BG, which the eraser copies from. Turning pages saves
' image and BG as numbered files under Temp and TempBG, and any code that replaces image must then
' rebind draw, gfx and PictureBox1.Image.
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Public Class Blackboard
    ''' <summary>
    ''' Screen graphics from PictureBox1.CreateGraphics. What it draws is not stored in image, so
    ''' anything meant to last also goes through draw. It is recreated after resizes and whenever
    ''' image is replaced.
    ''' </summary>
    Public gfx As Graphics
    ''' <summary>
    ''' Graphics over image. It must be rebuilt every time image is replaced, or strokes land in the
    ''' old bitmap.
    ''' </summary>
    Public draw As Graphics
    Public LoadingFinished As Boolean = False
    Public image As Bitmap
    Private penColor As Color = Color.White
    ''' <summary>
    ''' Blank bitmap sized to PictureBox1. It is drawn over image after backgrounds are applied and
    ''' is rescaled by UpdateMe.
    ''' </summary>
    Public preimage As Bitmap
    Private shape As String = "circle"
    ''' <summary>
    ''' Start point of a straight line, set on left press and read by the line preview and by the
    ''' commit on release.
    ''' </summary>
    Private pt As Point
    ''' <summary>
    ''' Set from left press to release. Freehand, line preview and capture draw only while it is
    ''' True.
    ''' </summary>
    Public drawingnow As Boolean
    Private save As String
    ''' <summary>
    ''' Pagenow is the page on screen and Pages is the highest page created so far. Nextp makes a
    ''' new page only when Pagenow passes Pages.
    ''' </summary>
    Public Pagenow As Integer = 1
    Public Pages As Integer = 1
    Private penWidth As Integer = 3

    ''' <summary>
    ''' Temp and TempBG end in a path separator, so appending a page number and an extension gives
    ''' the file name directly.
    ''' </summary>
    Public Temp As String
    Public TempBG As String
    Private ColorPanelColor As Color
    ''' <summary>
    ''' Previous freehand point, or the fixed corner of a capture selection.
    ''' </summary>
    Private LastPtx As Integer
    Private LastPty As Integer
    ''' <summary>
    ''' Set by PictureBox28's Click and cleared by every swatch MouseDown. While it is True, a left
    ''' press samples the canvas.
    ''' </summary>
    Private pickColor As Boolean = False
    ''' <summary>
    ''' Form size recorded by SetInitialConditions. MouseMove divides the current size by these
    ''' values.
    ''' </summary>
    Private startH As Integer
    Private startW As Integer
    Private TB As TextureBrush
    ''' <summary>
    ''' Set by any left drag over the canvas. While it is True, loading a background or dropping a
    ''' file first moves to a new page so the drawing is not painted over.
    ''' </summary>
    Private Moved As Boolean = False
    Private ZFw As Double
    Private ZFh As Double
    Friend LoadedRTB As Boolean = False
    ''' <summary>
    ''' The current page's background. The eraser copies from it, and it is saved alongside the
    ''' page.
    ''' </summary>
    Private BG As Image
    ''' <summary>
    ''' Pen width remembered while the eraser forces 20. The freehand and dot buttons and leaving
    ''' the eraser restore it.
    ''' </summary>
    Private KeptWidth As Integer = 3

    ''' <summary>
    ''' The returned result code is ignored by the caller in Load.
    ''' </summary>
    <DllImport("dwmapi.dll")> _
Public Shared Function DwmExtendFrameIntoClientArea(ByVal hWnd As IntPtr, ByRef pMarinset As MARGINS) As Integer
    End Function
    ''' <summary>
    ''' Passed by reference to DwmExtendFrameIntoClientArea. Load assigns only a4.
    ''' </summary>
    Public Structure MARGINS
        <System.Runtime.InteropServices.FieldOffset(0)> _
        Dim a1 As Integer
        <System.Runtime.InteropServices.FieldOffset(0)> _
        Dim a2 As Integer
        <System.Runtime.InteropServices.FieldOffset(0)> _
        Dim a3 As Integer
        <System.Runtime.InteropServices.FieldOffset(0)> _
        Dim a4 As Integer
    End Structure
    ''' <summary>
    ''' A right press toggles eraser mode and draws nothing. Only a left press records the start
    ''' points and arms drawingnow.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then ChangeColorCircle()

        If Not e.Button = Windows.Forms.MouseButtons.Left Then Exit Sub
        pt = e.Location

        Try
            If pickColor Then
                ' Picking mode samples the canvas colour under the click. A read outside the
                ' bitmap is swallowed and the pen keeps its colour.
                ColorPanelColor = image.GetPixel(e.X, e.Y)
                penColor = ColorPanelColor
            End If


        Catch ex As Exception
        End Try
        If shape = "line" Then drawingnow = True
        ' The press point is the first end of the first freehand segment and the fixed corner of a
        ' capture selection.
        LastPtx = e.X
        LastPty = e.Y

        gfx.SmoothingMode = SmoothingMode.AntiAlias
        drawingnow = True
    End Sub

    ''' <summary>
    ''' Runs only while the left button is held. Each mode draws on both gfx and draw, except line
    ''' and capture, which draw a preview on the screen only and leave image for MouseUp.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove

        If Not e.Button = Windows.Forms.MouseButtons.Left Then Exit Sub

        ' Ratio of current to recorded form size; for example, a form 1600 wide recorded at 1280
        ' gives 1.25.
        ZFw = Me.Width / startW
        ZFh = Me.Height / startH

        ' The square's top-left corner is the pointer. With width 20 at (100,50), it covers x 100
        ' to 119 and y 50 to 69, so stamps and erased patches extend right and down from the
        ' cursor.
        Dim Square As New Rectangle
        Square.X = e.X
        Square.Y = e.Y
        Square.Width = penWidth
        Square.Height = penWidth
        Dim squareBrush As New SolidBrush(penColor)
        Moved = True

        ' Freehand joins the previous point to the current one with a line, so fast mouse moves
        ' leave no gaps. It then advances the previous point.
        If shape = "circle" Then
            If drawingnow = False Then
                Exit Sub
            End If
            Dim p As New Pen(penColor)
            p.Width = penWidth

            gfx.DrawLine(p, LastPtx, LastPty, e.X, e.Y)
            draw.DrawLine(p, LastPtx, LastPty, e.X, e.Y)
            LastPtx = e.X
            LastPty = e.Y

        ElseIf shape = "rect" Then
            gfx.FillEllipse(squareBrush, Square)
            draw.FillEllipse(squareBrush, Square)
        ElseIf shape = "line" Then
            ' Repaints image over the screen to erase the last preview, then draws the new preview
            ' on the screen only. The line is committed to image on release.
            If drawingnow Then
                Dim p As New Pen(penColor)
                p.Width = penWidth
                gfx.DrawImage(image, 0, 0)
                gfx.DrawLine(p, pt, e.Location)
            End If

        ElseIf shape = "color" Then

            gfx.DrawImage(BG, Square, Square, GraphicsUnit.Pixel)
            draw.DrawImage(BG, Square, Square, GraphicsUnit.Pixel)
        ElseIf shape = "capture" Then
            ' The outline is drawn on a throwaway copy of image and the whole copy is shown, so
            ' image never keeps the outline. The copy is disposed on every move.
            If drawingnow Then
                Dim p As New Pen(penColor)
                p.Width = penWidth
                Dim tempi As Image
                tempi = New Bitmap(image)
                Dim g As Graphics = Graphics.FromImage(tempi)
                g.SmoothingMode = SmoothingMode.AntiAlias
                ' MakeRectangle orders the corners. From (50,80) to (20,30) gives X=20, Y=30,
                ' W=30, H=50.
                Dim selection As Rectangle = MakeRectangle(LastPtx, e.X, LastPty, e.Y)
                g.DrawRectangle(p, selection)
                gfx.DrawImage(tempi, 0, 0)
                tempi.Dispose()
                g.Dispose()
            End If
        ElseIf shape = "close" Then
            Dim c As New SolidBrush(ColorPanelColor)
            gfx.FillEllipse(c, New Rectangle(e.X - 1, e.Y - 1, 8, 8))
            draw.FillEllipse(c, New Rectangle(e.X - 1, e.Y - 1, 8, 8))
        Else
            Dim whiteBrush As New SolidBrush(Color.White)
            gfx.FillEllipse(whiteBrush, New Rectangle(e.X - 1, e.Y - 1, 8, 8))
            draw.FillEllipse(whiteBrush, New Rectangle(e.X - 1, e.Y - 1, 8, 8))

        End If
        ' DoEvents lets the screen and other messages update between moves. GC.Collect frees the
        ' pens, brushes and bitmaps made during the event.
        Application.DoEvents()
        GC.Collect()

    End Sub
    ''' <summary>
    ''' Negates values that are not positive, so -7 gives 7 and 0 gives 0.
    ''' </summary>
    Public Function Abs(ByVal INT As Integer) As Integer
        If INT > 0 Then Return INT
        Return 0 - INT
    End Function

    ''' <summary>
    ''' Takes both X values first, then both Y values. The result is a Rectangle returned as Object,
    ''' which callers convert. Equal X values give zero width: (10,10,5,40) gives X=10, Y=5, W=0,
    ''' H=35.
    ''' </summary>
    Public Function MakeRectangle(ByVal FromX As Integer, ByVal ToX As Integer, ByVal FromY As Integer, ByVal ToY As Integer)
        Dim X As Integer
        Dim Y As Integer
        Dim W As Integer
        Dim H As Integer
        Dim r As Rectangle

        If ToX > FromX Then X = FromX Else X = ToX
        If ToY > FromY Then Y = FromY Else Y = ToY
        W = Abs(FromX - ToX)
        H = Abs(FromY - ToY)

        r = New Rectangle(X, Y, W, H)
        Return r
    End Function

    ''' <summary>
    ''' On release, a line is drawn on both targets, and a capture copies the selected part of image
    ''' to the clipboard.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        If Not e.Button = Windows.Forms.MouseButtons.Left Then Exit Sub


        If shape = "line" Then
            Dim p As New Pen(penColor)
            p.Width = penWidth
            gfx.DrawLine(p, pt, e.Location)
            draw.DrawLine(p, pt, e.Location)
        ElseIf shape = "capture" Then

            ' Repainting image onto the screen removes the selection outline before copying.
            gfx.DrawImage(image, 0, 0)
            ' Only the part of the rectangle on the page is copied, and a click without a drag copies
            ' nothing.
            Dim r As Rectangle = Rectangle.Intersect(MakeRectangle(LastPtx, e.X, LastPty, e.Y), New Rectangle(Point.Empty, image.Size))
            If r.Width = 0 Or r.Height = 0 Then drawingnow = False : Exit Sub
            Dim img As New Bitmap(r.Width, r.Height)
            ' Copies pixel by pixel from image, offset by the selection's corner. With
            ' r=(20,30,30,50), pixel (0,0) of img comes from (20,30) of image.
            For col As Integer = 0 To img.Width - 1
                For ii As Integer = 0 To img.Height - 1
                    img.SetPixel(col, ii, image.GetPixel(r.X + col, r.Y + ii))
                Next
            Next
            Windows.Forms.Clipboard.SetImage(img)
            box("Image copied to Clipboard")
            img.Dispose()
        End If
        ' Clearing drawingnow ends the stroke, so the next press starts a new one.
        drawingnow = False
    End Sub

    ''' <summary>
    ''' Left and Right turn pages, N clears the page, Escape closes the form and Ctrl+V pastes. Any
    ''' other key is swallowed.
    ''' </summary>
    Private Sub Blackboard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown, TrackBar1.KeyDown
        ' Every key is marked handled, and KeyPreview brings TrackBar1's keys here first, so the
        ' arrow keys change pages instead of moving the slider.
        e.Handled = True
        e.SuppressKeyPress = True

        If e.KeyCode = Keys.Left Then
            PictureBox5_Click(Me, EventArgs.Empty)
        ElseIf e.KeyCode = Keys.Right Then
            nextpage_Click(Me, EventArgs.Empty)
        ElseIf e.KeyCode = Keys.N Then
            NewFile(Me, EventArgs.Empty)
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.V Then
            PasteThings("")
        End If
    End Sub


    ''' <summary>
    ''' Only the first dropped file is used. It is stretched to PictureBox1's size and becomes this
    ''' page's background.
    ''' </summary>
    Private Sub form_DragDrop(ByVal sender As Object, _
                ByVal e As System.Windows.Forms.DragEventArgs) _
                Handles Me.DragDrop, PictureBox1.DragDrop
        ' Create an array
        Dim ImageArray As Array
        Dim ImageName As String
        ' Add the files to the array
        ImageArray = e.Data.GetData(DataFormats.FileDrop)
        ' Drops that carry no file list, such as raw bitmap data, give Nothing and stop here.
        If ImageArray Is Nothing Then Exit Sub
        ImageName = ImageArray.GetValue(0).ToString
        Try
            Dim img As Bitmap
            img = New Bitmap(ImageName)

            ' A page that already has strokes is kept: the picture goes onto a new page instead.
            If Moved Then
                Nextp()
            End If
            SetInitialConditions()
            ' The scaled copy lets the loaded file be disposed, which releases its handle. The
            ' stretch ignores aspect ratio.
            Dim dropped As Bitmap = img
            img = New Bitmap(img, PictureBox1.Width, PictureBox1.Height)
            dropped.Dispose()
            ' The picture is drawn into image rather than replacing it, and BG becomes a copy of
            ' the result, so erasing reveals the dropped picture.
            draw.DrawImage(img, 0, 0)
            draw.DrawImage(preimage, 0, 0)
            gfx = PictureBox1.CreateGraphics
            PictureBox1.Image = image
            img.Dispose()
            BG = Nothing

            BG = New Bitmap(image)
            GC.Collect()

        Catch ex As Exception
            ' Reached when the file cannot be loaded as a bitmap.
            box("Not a proper image")
        End Try
    End Sub
    ''' <summary>
    ''' Shows the copy cursor for bitmap data or file lists and refuses everything else.
    ''' </summary>
    Private Sub form_DragEnter(ByVal sender As Object, _
                ByVal e As System.Windows.Forms.DragEventArgs) _
                Handles Me.DragEnter, PictureBox1.DragEnter
        ' Check if files are present or not
        ' If files are present display the copy data cursor
        If e.Data.GetDataPresent(DataFormats.Bitmap) Or e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Saves the current page, releases the graphics and bitmaps, then closes any open Notes and
    ''' PicPreview windows. An error skips the remaining steps, but closing still proceeds.
    ''' </summary>
    Private Sub Blackboard_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            Dim formlst As FormCollection = Application.OpenForms
            image.Save(Temp & Pagenow & ".jpg")
            gfx.Dispose()
            draw.Dispose()
            image.Dispose()

            preimage.Dispose()
            Try
                ' Walks backwards because each Close removes the form from OpenForms, which would
                ' shift later indexes.
                For idx As Integer = formlst.Count - 1 To 0 Step -1
                    If TypeOf formlst(idx) Is Notes Then
                        formlst(idx).Close()
                    ElseIf TypeOf formlst(idx) Is PicPreview Then
                        formlst(idx).Close()

                    End If
                Next
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try
    End Sub

    Private Sub me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Double buffering with user painting reduces flicker on the form.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer, True)

        CurScrn = Screen.PrimaryScreen

        ' Maximizes first, so the bitmaps below are sized from PictureBox1 after that change.
        SetInitialConditions()
        Me.BackgroundImage = themechosen
        If Not IsNothing(Me.BackgroundImage) Then
            Try
                ' The bottom-right pixel of the theme colours the slider to match it. A theme that
                ' is not a Bitmap throws, which falls back to black.
                TrackBar1.BackColor = CType(Me.BackgroundImage, Bitmap).GetPixel(Me.BackgroundImage.Width - 1, Me.BackgroundImage.Height - 1)
            Catch ex As Exception
                TrackBar1.BackColor = Color.Black
            End Try
        End If
        Me.AllowDrop = True
        PictureBox1.AllowDrop = True
        ' The first page is the bg11 resource stretched to the canvas. BG copies it so the eraser
        ' restores this picture.
        image = New Bitmap(My.Resources.bg11, PictureBox1.Width, PictureBox1.Height)
        BG = New Bitmap(image)
        preimage = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        PictureBox1.Image = image
        draw = Graphics.FromImage(image)
        gfx = PictureBox1.CreateGraphics
        ' Both page folders are created under the configured temp link before any page is saved.
        If Not Directory.Exists(Path.Combine(My.Settings.templink, "Blackboard")) Then
            Directory.CreateDirectory(Path.Combine(My.Settings.templink, "Blackboard"))
        End If
        If Not Directory.Exists(Path.Combine(My.Settings.templink, "BlackboardBG")) Then
            Directory.CreateDirectory(Path.Combine(My.Settings.templink, "BlackboardBG"))
        End If
        Temp = Path.Combine(My.Settings.templink, "Blackboard") & Path.DirectorySeparatorChar
        TempBG = Path.Combine(My.Settings.templink, "BlackboardBG") & Path.DirectorySeparatorChar
        ' SizeChanged ignores events until this is set, since gfx cannot be rebuilt before the
        ' canvas is ready.
        LoadingFinished = True

        Try

            ' Failures of the DWM call, such as a missing dwmapi.dll, are swallowed.
            Dim margins As MARGINS = New MARGINS
            margins.a4 = 114
            DwmExtendFrameIntoClientArea(Me.Handle, margins)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Redraws the current page from its background, keeping the page number, and clears Moved so a
    ''' background load will not force a page turn.
    ''' </summary>
    Private Sub NewFile(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        SetInitialConditions()

        image = Nothing
        image = New Bitmap(BG, PictureBox1.Size.Width, PictureBox1.Size.Height)
        PictureBox1.Image = image
        draw = Graphics.FromImage(image)
        gfx = PictureBox1.CreateGraphics
        preimage = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        BG = Nothing
        BG = New Bitmap(image)
        GC.Collect()
        Moved = False
    End Sub

    ''' <summary>
    ''' Freehand mode. ChangeTo runs its Scroll handler, so a KeptWidth above 10 turns this into dot
    ''' mode. For example, with 15, PictureBox4 ends up highlighted.
    ''' </summary>
    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        shape = "circle"

        PictureBox3.BackColor = Color.Yellow
        PictureBox2.BackColor = Color.Transparent
        PictureBox4.BackColor = Color.Transparent
        PictureBox28.BackColor = Color.Transparent

        ChangeTo(KeptWidth)

        PictureBox15.BackColor = Color.Transparent

        PictureBox24.BackgroundImage = Nothing
    End Sub


    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        ' The width is set first, as its Scroll handler would switch a width of 10 or less back to
        ' freehand.
        ChangeTo(KeptWidth)
        shape = "rect"
        PictureBox3.BackColor = Color.Transparent
        PictureBox2.BackColor = Color.Transparent
        PictureBox28.BackColor = Color.Transparent
        PictureBox4.BackColor = Color.Yellow

        PictureBox15.BackColor = Color.Transparent
        PictureBox24.BackgroundImage = Nothing
    End Sub

    ''' <summary>
    ''' Line mode keeps the current width, because the Scroll handler leaves line mode alone.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        shape = "line"


        PictureBox3.BackColor = Color.Transparent
        PictureBox4.BackColor = Color.Transparent
        PictureBox28.BackColor = Color.Transparent
        PictureBox24.BackgroundImage = Nothing
        PictureBox2.BackColor = Color.Yellow
        PictureBox15.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Saves the current page, then either creates a blank page after the last one or loads the
    ''' stored next page. Page 40 is the limit.
    ''' </summary>
    Public Sub Nextp()
        If Pagenow = 40 Then
            MsgBox("You have reached the maximum number of pages. Restart to try again.")
            Exit Sub
        End If
        Try
            ' Files are named by page number, e.g. page 3 becomes "<templink>/Blackboard/3.jpg"
            ' plus "<templink>/BlackboardBG/3.TxtBG", both JPEG encoded. Save errors are
            ' swallowed, so paging continues even if the folder is missing.
            image.Save(Temp & Pagenow & ".jpg", ImageFormat.Jpeg)
            BG.Save(TempBG & Pagenow & ".TxtBG", ImageFormat.Jpeg)
        Catch ex As Exception
        End Try
        Pagenow = Pagenow + 1
        Moved = False
        ' Past the last page, a fresh bg11 page is built and Pages grows. Otherwise the stored
        ' image and background are read back.
        If Pagenow > Pages Then
            SetInitialConditions()

            image = Nothing
            image = New Bitmap(My.Resources.bg11, PictureBox1.Size.Width, PictureBox1.Size.Height)
            BG = Nothing
            BG = New Bitmap(image)
            PictureBox1.Image = image
            draw = Graphics.FromImage(image)
            gfx = PictureBox1.CreateGraphics
            preimage = New Bitmap(PictureBox1.Width, PictureBox1.Height)
            Pages = Pages + 1
        Else
            Try
                Call OpenImage(Temp & Pagenow & ".jpg")

                ' BG is copied into a new bitmap and the loaded one disposed, so the file is not
                ' held open when this page is saved again.
                Dim imageBG As New Bitmap(TempBG & Pagenow & ".TxtBG")
                BG = Nothing
                BG = New Bitmap(imageBG.Width, imageBG.Height)
                Dim g As Graphics = Graphics.FromImage(BG)
                g.DrawImage(imageBG, 0, 0, imageBG.Width, imageBG.Height)
                imageBG.Dispose()
                g.Dispose()
            Catch ex As Exception
            End Try
        End If
        ' UpdateMe rescales and rebinds, which a successful OpenImage leaves undone.
        UpdateMe()
        GC.Collect()
    End Sub

    Private Sub nextpage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nextpage.Click
        Nextp()
    End Sub
    ''' <summary>
    ''' Checks the clipboard for a bitmap, then RTF, then plain text. A bitmap opens as a floating
    ''' topmost Pic2 window, and text opens in a new Notes window.
    ''' </summary>
    Public Sub PasteThings(ByVal str As String)


        If Clipboard.GetDataObject Is Nothing Then Exit Sub
        If Clipboard.GetDataObject.GetDataPresent(DataFormats.Bitmap) Then

            SetInitialConditions()

            Dim bm As Bitmap = Clipboard.GetDataObject.GetData(DataFormats.Bitmap)

            Dim Pic As New Pic2
            With Pic

                .TopMost = True
                .BackgroundImage = bm
            End With

            Pic.Show()

        ElseIf Clipboard.GetDataObject.GetDataPresent(DataFormats.Rtf) Then

            Dim Note1 As New Notes
            Note1.RichTextBox1.Rtf = Clipboard.GetData(DataFormats.Rtf)
            Note1.Show()

        ElseIf Clipboard.GetDataObject.GetDataPresent(DataFormats.Text) Then

            Dim Note1 As New Notes
            Note1.RichTextBox1.Text = Clipboard.GetData(DataFormats.Text)
            Note1.Show()

        End If
    End Sub

    ''' <summary>
    ''' Reads a page file into a fresh bitmap so the file is released. On success, only image
    ''' changes, and the caller must run UpdateMe. On failure, a blank bg11 page is built and fully
    ''' rebound here.
    ''' </summary>
    Public Sub OpenImage(ByVal str As String)

        Try
            Dim img As New Bitmap(str)
            image = New Bitmap(img.Width, img.Height)
            Dim picgraph As Graphics = Graphics.FromImage(image)
            picgraph.DrawImage(img, 0, 0, img.Width, img.Height)
            img.Dispose()
            picgraph.Dispose()
        Catch ex As Exception
            image = Nothing
            image = New Bitmap(My.Resources.bg11, PictureBox1.Size.Width, PictureBox1.Size.Height)

            PictureBox1.Image = image
            draw = Graphics.FromImage(image)
            gfx = PictureBox1.CreateGraphics
            preimage = Nothing
            preimage = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        End Try
    End Sub

    ''' <summary>
    ''' On page 1, nothing happens. Otherwise it saves this page and loads the previous page's image
    ''' and background. A missing background file leaves the current BG in place.
    ''' </summary>
    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        If Not Pagenow = 1 Then
            Try
                image.Save(Temp & Pagenow & ".jpg", ImageFormat.Jpeg)
                BG.Save(TempBG & Pagenow & ".TxtBG", ImageFormat.Jpeg)
            Catch ex As Exception
            End Try
            Pagenow = Pagenow - 1
            Call OpenImage(Temp & Pagenow & ".jpg")


            Try

                SetInitialConditions()


                Call OpenImage(Temp & Pagenow & ".jpg")

                Dim imageBG As New Bitmap(TempBG & Pagenow & ".TxtBG")
                BG = Nothing
                BG = New Bitmap(imageBG.Width, imageBG.Height)
                Dim g As Graphics = Graphics.FromImage(BG)
                g.DrawImage(imageBG, 0, 0, imageBG.Width, imageBG.Height)
                imageBG.Dispose()
                g.Dispose()
            Catch ex As Exception
            End Try
            UpdateMe()
        End If
    End Sub
    ''' <summary>
    ''' Stretches image, BG and preimage to the canvas, rebuilds draw and gfx for the new image, and
    ''' shows the counter, for example "2/3".
    ''' </summary>
    Public Sub UpdateMe()
        image = New Bitmap(image, PictureBox1.Width, PictureBox1.Height)
        BG = New Bitmap(BG, PictureBox1.Width, PictureBox1.Height)
        preimage = New Bitmap(preimage, PictureBox1.Width, PictureBox1.Height)
        draw = Graphics.FromImage(image)
        gfx = PictureBox1.CreateGraphics
        PictureBox1.Image = image
        Label4.Text = Pagenow & "/" & Pages

        GC.Collect()
    End Sub

    ''' <summary>
    ''' Saves the current page, then opens the page folder in the shell.
    ''' </summary>
    Private Sub PictureBox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click

        Try
            image.Save(Temp & Pagenow & ".jpg", Imaging.ImageFormat.Jpeg)

            Process.Start(Temp)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the screen graphics after a resize, skipping the resizes made during Load.
    ''' </summary>
    Private Sub Blackboard_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Try
            If LoadingFinished = False Then Exit Sub
            gfx = PictureBox1.CreateGraphics
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the slider to the pen width. Outside line and eraser modes, widths above 10 select
    ''' dot mode and others select freehand: 12 gives dots, 10 gives freehand.
    ''' </summary>
    Private Sub TrackBar1_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        Try
            penWidth = TrackBar1.Value
            Label1.Text = penWidth
            If shape = "color" Or shape = "line" Then Exit Sub
            If penWidth > 10 Then
                shape = "rect"
                PictureBox3.BackColor = Color.Transparent
                PictureBox2.BackColor = Color.Transparent
                PictureBox4.BackColor = Color.Yellow
            Else
                shape = "circle"
                PictureBox3.BackColor = Color.Yellow
                PictureBox2.BackColor = Color.Transparent
                PictureBox4.BackColor = Color.Transparent
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A left press takes the swatch colour. A right press opens a colour dialog preset to it, and
    ''' OK recolours both the swatch and the pen, while cancelling changes nothing.
    ''' </summary>
    Private Sub Swatch_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox7.MouseDown, PictureBox12.MouseDown, PictureBox13.MouseDown, PictureBox18.MouseDown, PictureBox19.MouseDown, PictureBox22.MouseDown, PictureBox21.MouseDown, PictureBox20.MouseDown, PictureBox28.MouseDown, PictureBox11.MouseDown

        pickColor = False
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' PictureBox28 is also wired here. Its Click runs after this MouseDown and sets
            ' pickColor back to True, so that swatch picks colours from the canvas instead.
            penColor = sender.backcolor
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then

            Dim ColorDialogx As New ColorDialog
            ColorDialogx.Color = sender.backcolor
            If ColorDialogx.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
            sender.backcolor = ColorDialogx.Color
            penColor = ColorDialogx.Color
        End If

        PictureBox15.BackColor = Color.Transparent

        ' Leaving eraser mode always resets the width to 3, not to KeptWidth.
        If shape = "color" Then shape = "circle" : penWidth = 3 : TrackBar1.Value = 3 : PictureBox3.BackColor = Color.Yellow : PictureBox2.BackColor = Color.Transparent : PictureBox4.BackColor = Color.Transparent


    End Sub

    ''' <summary>
    ''' Setting Value from code does not raise Scroll, so the handler is called directly. Size must
    ''' lie within TrackBar1's Minimum and Maximum, or the assignment throws.
    ''' </summary>
    Public Sub ChangeTo(ByVal Size As Integer)
        penWidth = Size
        TrackBar1.Value = Size
        Call TrackBar1_Scroll(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Toggles eraser mode. Entering stores the width, for example 5, and sets 20; shape is set to
    ''' "color" after ChangeTo, since Scroll would turn 20 into dot mode. Leaving restores 5 in
    ''' freehand mode.
    ''' </summary>
    Public Sub ChangeColorCircle()
        If shape = "color" Then
            shape = "circle"

            PictureBox15.BackColor = Color.Transparent
            PictureBox3.BackColor = Color.Yellow
            PictureBox2.BackColor = Color.Transparent
            PictureBox4.BackColor = Color.Transparent
            PictureBox28.BackColor = Color.Transparent

            ChangeTo(KeptWidth)
        Else
            KeptWidth = penWidth
            ChangeTo(20)
            shape = "color"

            PictureBox15.BackColor = Color.Yellow

            PictureBox3.BackColor = Color.Transparent
            PictureBox2.BackColor = Color.Transparent
            PictureBox4.BackColor = Color.Transparent
            PictureBox28.BackColor = Color.Transparent
        End If
    End Sub
    Private Sub PictureBox15_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox15.Click
        ChangeColorCircle()
    End Sub

    ''' <summary>
    ''' Maximizes the form and records its size as the base for the ratios in MouseMove.
    ''' </summary>
    Public Sub SetInitialConditions()
        WindowState = FormWindowState.Maximized
        startH = Me.Height
        startW = Me.Width
    End Sub

    ''' <summary>
    ''' Draws b stretched over the page and keeps the stretched copy itself as BG. The eraser
    ''' therefore restores b alone, not the strokes beneath it. It also sets a pen colour of
    ''' (64,0,0).
    ''' </summary>
    Public Sub UseImage(ByVal b As Bitmap)
        If Moved Then
            Nextp()
        End If

        Dim bgg As New Bitmap(b, PictureBox1.Width, PictureBox1.Height)
        draw.DrawImage(bgg, 0, 0)
        gfx = PictureBox1.CreateGraphics
        PictureBox1.Image = image

        BG = Nothing
        BG = bgg
        penColor = Color.FromArgb(64, 0, 0)

        draw.DrawImage(preimage, 0, 0)
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Uses the clicked button's background image as the page background, in the same way as
    ''' UseImage.
    ''' </summary>
    Private Sub PictureBox10_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click, PictureBox9.Click
        If Moved Then
            Nextp()
        End If

        Dim newBg As New Bitmap(CType(sender.backgroundimage, Image))


        newBg = New Bitmap(newBg, PictureBox1.Width, PictureBox1.Height)

        draw.DrawImage(newBg, 0, 0)
        gfx = PictureBox1.CreateGraphics
        PictureBox1.Image = image
        BG = Nothing
        BG = newBg

        penColor = Color.FromArgb(64, 0, 0)


        draw.DrawImage(preimage, 0, 0)

        GC.Collect()

    End Sub

    ''' <summary>
    ''' Loads a chosen file, stretches it to the canvas, disposes the original and hands the copy to
    ''' UseBG.
    ''' </summary>
    Private Sub PictureBox16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox16.Click
        Dim openfile As New OpenFileDialog
        openfile.Filter = "Images|*.bmp;*.jpg;*.jpg;*.gif"
        If Not openfile.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            SetInitialConditions()

            Dim newBg As New Bitmap(openfile.FileName)
            Dim opened As Bitmap = newBg

            newBg = New Bitmap(newBg, PictureBox1.Width, PictureBox1.Height)
            opened.Dispose()
            UseBG(newBg)
        End If
    End Sub
    ''' <summary>
    ''' Unlike UseImage, BG becomes a copy of the combined image, so erasing restores the new
    ''' background together with what was under it.
    ''' </summary>
    Public Sub UseBG(ByRef p As Bitmap)
        If Moved Then
            Nextp()
        End If


        draw.DrawImage(p, 0, 0)
        gfx = PictureBox1.CreateGraphics
        PictureBox1.Image = image
        BG = Nothing
        BG = New Bitmap(image)
        GC.Collect()
    End Sub
    Private Sub PictureBox17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox17.Click
        PasteThings("")
    End Sub

    Private Sub PictureBox14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub PictureBox11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    ''' <summary>
    ''' Shows the previous page's saved file in a topmost PicPreview. On page 1, the path names page
    ''' 0, which is never saved, so loading throws and nothing is shown.
    ''' </summary>
    Private Sub PictureBox23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox23.Click
        Dim OldPageNow As Integer = Pagenow
        If OldPageNow = 0 Then Exit Sub
        OldPageNow = OldPageNow - 1

        Dim PathToPage As String = Temp & OldPageNow & ".jpg"
        Try


            Dim ImageTB As New Bitmap(PathToPage)
            Dim imgg As New Bitmap(ImageTB.Width, ImageTB.Height)
            Dim g As Graphics = Graphics.FromImage(imgg)
            g.DrawImage(ImageTB, 0, 0, ImageTB.Width, ImageTB.Height)
            ImageTB.Dispose()
            g.Dispose()
            Dim Newi As New PicPreview
            With Newi
                .Panel1.Visible = False
                .TopMost = True
                .Drawpanel.Visible = True
                .BackgroundImage = imgg
            End With
            Newi.Show()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Toggles capture mode. Leaving returns to freehand without changing the width.
    ''' </summary>
    Private Sub PictureBox24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox24.Click
        If shape = "capture" Then
            shape = "circle"
            PictureBox3.BackColor = Color.Yellow
            PictureBox24.BackgroundImage = Nothing
        Else
            shape = "capture"

            PictureBox15.BackColor = Color.Transparent
            PictureBox3.BackColor = Color.Transparent
            PictureBox2.BackColor = Color.Transparent
            PictureBox4.BackColor = Color.Transparent
            PictureBox24.BackgroundImage = My.Resources.Rect1
        End If
    End Sub

    Private Sub PictureBox22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox22.Click
    End Sub

    Private Sub PictureBox25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox25.Click
        WindowState = FormWindowState.Minimized
    End Sub

    Private Sub PictureBox26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox26.Click
        Close()
    End Sub

    ''' <summary>
    ''' Arms canvas colour picking and leaves eraser mode with width 3.
    ''' </summary>
    Private Sub PictureBox28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox28.Click
        pickColor = True
        PictureBox15.BackColor = Color.Transparent
        If shape = "color" Then shape = "circle" : penWidth = 3 : TrackBar1.Value = 3 : PictureBox3.BackColor = Color.Yellow : PictureBox2.BackColor = Color.Transparent : PictureBox4.BackColor = Color.Transparent

    End Sub

    Private Sub PictureBox21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox21.Click
    End Sub

    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
    End Sub

    Public Sub AddImage(ByVal img As Bitmap, ByVal x As Integer, ByVal y As Integer)
        Dim pos As Point = PointToClient(New Point(x, y))

    End Sub

    ''' <summary>
    ''' Opens a chosen image as a floating Pic2 window rather than drawing it on the page.
    ''' </summary>
    Private Sub PictureBox14_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox14.Click
        Try
            Dim openfile As New OpenFileDialog
            openfile.Filter = "Images|*.bmp;*.jpg;*.jpg;*.gif"
            If Not openfile.ShowDialog = Windows.Forms.DialogResult.OK Then Exit Sub

            Dim ii As Bitmap = OpenImageCopy(openfile.FileName)
            Dim pic As New Pic2
            pic.BackgroundImage = ii
            pic.Show()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Draws the file into a new bitmap and disposes the loaded one, so the returned copy does not
    ''' keep the file open.
    ''' </summary>
    Public Function OpenImageCopy(ByVal link As String) As Bitmap
        Dim img As New Bitmap(link)
        OpenImageCopy = New Bitmap(img.Width, img.Height)
        Dim picgraph As Graphics = Graphics.FromImage(OpenImageCopy)
        picgraph.DrawImage(img, 0, 0, img.Width, img.Height)
        img.Dispose()
        picgraph.Dispose()
    End Function
    ''' <summary>
    ''' e is a screen point, converted with the form's PointToClient. The image is drawn at that
    ''' point on both the screen and the page. Failures are reported through box.
    ''' </summary>
    Public Sub InsertImg(ByVal img As Bitmap, ByVal e As Point)
        Try
            Dim pos As Point = PointToClient(e)
            gfx.DrawImage(img, pos)
            draw.DrawImage(img, pos)

        Catch ex As Exception
            box("Error in applying")
        End Try
    End Sub
    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub


    ''' <summary>
    ''' Saves both the page image and its background before opening the page folder.
    ''' </summary>
    Private Sub PictureBox27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox27.Click
        Try

            image.Save(Temp & Pagenow & ".jpg", Imaging.ImageFormat.Jpeg)
            BG.Save(TempBG & Pagenow & ".TxtBG", Imaging.ImageFormat.Jpeg)
            Process.Start(Temp)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PictureBox29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox29.Click
        ' Only later saves use the new folder, whose page folders are made here. Pages already
        ' saved stay under the previous folder. Cancel, or an empty answer, keeps the folder.
        Dim link As String = InputBox("Set the Temp link for exporting:", "Bralanix Blackboard temp link selection", My.Settings.templink)
        If link = "" Then Exit Sub
        My.Settings.templink = link
        Temp = Path.Combine(My.Settings.templink, "Blackboard") & Path.DirectorySeparatorChar
        TempBG = Path.Combine(My.Settings.templink, "BlackboardBG") & Path.DirectorySeparatorChar
        Try
            ' Creating a folder that already exists does nothing, and invalid paths are ignored.
            Directory.CreateDirectory(Temp)
            Directory.CreateDirectory(TempBG)
        Catch ex As Exception
        End Try
    End Sub
End Class
