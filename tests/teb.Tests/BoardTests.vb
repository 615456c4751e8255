''' <summary>
''' What the Blackboard window does, on the board that the program's start makes.
''' </summary>
Public Class BoardTests
    ''' <summary>
    ''' White's ARGB value, the colour a fresh pen draws in; pixels are compared as Integers because
    ''' Color equality also compares names, so Color.White and the same colour read back from a
    ''' bitmap would not be equal.
    ''' </summary>
    Private Shared ReadOnly White As Integer = Color.White.ToArgb()

    Private Shared Function P(ByVal x As Integer, ByVal y As Integer) As Point
        Return New Point(x, y)
    End Function

    ''' <summary>
    ''' Reads the board's page bitmap rather than the screen, so only what has entered the page
    ''' counts; the straight-line test relies on this to tell a line still being dragged from one
    ''' put down on MouseUp.
    ''' </summary>
    Private Shared Function At(ByVal board As Blackboard, ByVal x As Integer, ByVal y As Integer) As Integer
        Return board.image.GetPixel(x, y).ToArgb()
    End Function

    ''' <summary>
    ''' A left drag along row y from x 100 to x 200 with a single MouseMove, so the pen sees only
    ''' the two ends; x 150 lies halfway, where a drawn line passes and a stamp at the mouse points
    ''' does not.
    ''' </summary>
    Private Shared Sub Stroke(ByVal board As Blackboard, ByVal y As Integer)
        Drag(board.PictureBox1, P(100, y), P(200, y))
    End Sub

    ''' <summary>
    ''' Fresh takes the board from My.Forms as the program's start does; the page bitmap must match
    ''' PictureBox1's size, its centre must carry bg11's corner colour, and both page folders must
    ''' exist under the folder Fresh set as templink.
    ''' </summary>
    <Fact>
    Sub StartOpensTheFirstPageOnBg11WithItsFolders()
        Run(Sub()
                Dim board = Fresh()
                Assert.Equal(board.PictureBox1.Size, board.image.Size)
                Assert.Equal(Global.teb.My.Resources.bg11.GetPixel(0, 0), board.image.GetPixel(board.image.Width \ 2, board.image.Height \ 2))
                Assert.Equal("1/1", board.Label4.Text)
                Assert.True(Directory.Exists(Path.Combine(Folder, "Blackboard")))
                Assert.True(Directory.Exists(Path.Combine(Folder, "BlackboardBG")))
            End Sub)
    End Sub

    ''' <summary>
    ''' With no tool chosen the pen draws a white line, so the stroke's midpoint turns White.
    ''' </summary>
    <Fact>
    Sub PenDrawsTheStrokeIntoThePage()
        Run(Sub()
                Dim board = Fresh()
                Stroke(board, 100)
                Assert.Equal(White, At(board, 150, 100))
            End Sub)
    End Sub

    ''' <summary>
    ''' After PictureBox4 is clicked, a point one pixel off the MouseMove end at (200, 100) is White
    ''' while the halfway point stays untouched, so nothing is drawn between mouse positions.
    ''' </summary>
    <Fact>
    Sub DotsStampOnlyWhereThePenMoves()
        Run(Sub()
                Dim board = Fresh()
                Click(board.PictureBox4)
                Stroke(board, 100)
                Assert.Equal(White, At(board, 201, 101))
                Assert.NotEqual(White, At(board, 150, 101))
            End Sub)
    End Sub

    ''' <summary>
    ''' After PictureBox2 is clicked, the page still lacks the line at its midpoint after MouseMove,
    ''' and only MouseUp puts it into the page bitmap.
    ''' </summary>
    <Fact>
    Sub StraightLineEntersThePageOnMouseUp()
        Run(Sub()
                Dim board = Fresh()
                Click(board.PictureBox2)
                Raise(board.PictureBox1, "MouseDown", Mouse(100, 100))
                Raise(board.PictureBox1, "MouseMove", Mouse(200, 100))
                Assert.NotEqual(White, At(board, 150, 100))
                Raise(board.PictureBox1, "MouseUp", Mouse(200, 100))
                Assert.Equal(White, At(board, 150, 100))
            End Sub)
    End Sub

    ''' <summary>
    ''' The eraser sets the width to 20 per Label1; a 10-pixel drag along row 90 must reach (155,
    ''' 100) and bring back the colour read there before the stroke, and a right MouseDown on the
    ''' canvas sets the width back to 3 and the shape to circle.
    ''' </summary>
    <Fact>
    Sub EraserRestoresTheBackgroundAndGivesBackTheWidth()
        Run(Sub()
                Dim board = Fresh()
                Dim background = At(board, 155, 100)
                Stroke(board, 100)
                Click(board.PictureBox15)
                Assert.Equal("20", board.Label1.Text)
                Drag(board.PictureBox1, P(140, 90), P(150, 90))
                Assert.Equal(background, At(board, 155, 100))
                Raise(board.PictureBox1, "MouseDown", Mouse(0, 0, MouseButtons.Right))
                Assert.Equal("3", board.Label1.Text)
                Assert.Equal("circle", Inner(board, "shape"))
            End Sub)
    End Sub

    ''' <summary>
    ''' PictureBox11 gives the pen its BackColor on a left MouseDown; a right MouseDown on
    ''' PictureBox19 must open exactly one modal colour dialog, which is answered with the chosen
    ''' colour and OK.
    ''' </summary>
    <Fact>
    Sub SwatchesGiveThePenTheirColourAndTheDialogRecoloursThem()
        Run(Sub()
                Dim board = Fresh()
                Raise(board.PictureBox11, "MouseDown", Mouse(1, 1))
                Stroke(board, 100)
                Assert.Equal(board.PictureBox11.BackColor.ToArgb(), At(board, 150, 100))
                Dim chosen = Color.FromArgb(10, 200, 30)
                Dim opened = 0
                ' WhileOpen's timer ticks only while the dialog's modal loop pumps messages on
                ' this thread, so the answer runs inside the Raise call and opened counts the
                ' dialogs shown.
                WhileOpen(Sub() Raise(board.PictureBox19, "MouseDown", Mouse(1, 1, MouseButtons.Right)),
                          Function(dialog)
                              opened += 1
                              ' The ColorDialog is reached through the private owner field of the
                              ' dialog form, as the test holds no reference to the dialog object.
                              CType(Inner(dialog, "owner"), ColorDialog).Color = chosen
                              dialog.DialogResult = DialogResult.OK
                              Return Nothing
                          End Function)
                Assert.Equal(1, opened)
                Assert.Equal(chosen.ToArgb(), board.PictureBox19.BackColor.ToArgb())
                ' The pen draws in the new colour without another left click on the recoloured
                ' swatch.
                Stroke(board, 200)
                Assert.Equal(chosen.ToArgb(), At(board, 150, 200))
            End Sub)
    End Sub

    ''' <summary>
    ''' The first stroke is in PictureBox11's colour before PictureBox12 changes the pen; with the
    ''' picker armed by PictureBox28, the drag starts on that stroke at (150, 100), so the line down
    ''' to 200 must come out in PictureBox11's colour, checked at (150, 180).
    ''' </summary>
    <Fact>
    Sub ColourPickerTakesTheColourUnderTheNextClick()
        Run(Sub()
                Dim board = Fresh()
                Raise(board.PictureBox11, "MouseDown", Mouse(1, 1))
                Stroke(board, 100)
                Raise(board.PictureBox12, "MouseDown", Mouse(1, 1))
                Raise(board.PictureBox28, "MouseDown", Mouse(1, 1))
                Click(board.PictureBox28)
                Drag(board.PictureBox1, P(150, 100), P(150, 200))
                Assert.Equal(board.PictureBox11.BackColor.ToArgb(), At(board, 150, 180))
            End Sub)
    End Sub

    ''' <summary>
    ''' The width comes from TrackBar1's Scroll event, raised after setting Value as a user's drag
    ''' would; under the pen 11 gives the shape rect and 10 gives circle, the line tool keeps line
    ''' even at 30, and the eraser keeps color at 5.
    ''' </summary>
    <Fact>
    Sub WidthAboveTenGivesDotsWhileEraserAndLineKeepTheirMode()
        Run(Sub()
                Dim board = Fresh()
                Dim scroll = Sub(width As Integer)
                                 board.TrackBar1.Value = width
                                 Raise(board.TrackBar1, "Scroll", EventArgs.Empty)
                             End Sub
                scroll(11)
                Assert.Equal("11", board.Label1.Text)
                Assert.Equal("rect", Inner(board, "shape"))
                scroll(10)
                Assert.Equal("circle", Inner(board, "shape"))
                Click(board.PictureBox2)
                scroll(30)
                Assert.Equal("line", Inner(board, "shape"))
                Click(board.PictureBox15)
                scroll(5)
                Assert.Equal("color", Inner(board, "shape"))
                Assert.Equal("5", board.Label1.Text)
            End Sub)
    End Sub

    ''' <summary>
    ''' Right writes page 1 to 1.jpg in Blackboard and 1.TxtBG in BlackboardBG and opens page 2
    ''' without the stroke; the saved pixel is checked as R above 200 rather than White because JPEG
    ''' compression shifts colours.
    ''' </summary>
    <Fact>
    Sub PagesAreSavedIntoTheFoldersAndComeBack()
        Run(Sub()
                Dim board = Fresh()
                Stroke(board, 100)
                Key(board, Keys.Right)
                Assert.Equal("2/2", board.Label4.Text)
                Assert.NotEqual(White, At(board, 150, 100))
                Using saved As New Bitmap(Path.Combine(Folder, "Blackboard", "1.jpg"))
                    Assert.True(saved.GetPixel(150, 100).R > 200)
                End Using
                Assert.True(File.Exists(Path.Combine(Folder, "BlackboardBG", "1.TxtBG")))
                ' PictureBox5 goes back to page 1 with its stroke, and Left on the first page
                ' leaves it there.
                Click(board.PictureBox5)
                Assert.Equal("1/2", board.Label4.Text)
                Assert.True(board.image.GetPixel(150, 100).R > 200)
                Key(board, Keys.Left)
                Assert.Equal("1/2", board.Label4.Text)
                Assert.True(board.image.GetPixel(150, 100).R > 200)
                ' Right on the width slider turns the page and leaves the width.
                Press(board.TrackBar1, Keys.Right)
                ' Press, unlike Key, sends a WM_KEYDOWN through the slider's WndProc, so the
                ' slider's own arrow handling gets the key as well.
                Assert.Equal("2/2", board.Label4.Text)
                Assert.Equal("3", board.Label1.Text)
            End Sub)
    End Sub

    ''' <summary>
    ''' Pagenow and Pages are set straight to 40; nextpage then shows the maximum-pages message and
    ''' leaves Pagenow at 40.
    ''' </summary>
    <Fact>
    Sub NoPagePastForty()
        Run(Sub()
                Dim board = Fresh()
                board.Pagenow = 40
                board.Pages = 40
                Assert.Equal("You have reached the maximum number of pages. Restart to try again.", Said(Sub() Click(board.nextpage)))
                Assert.Equal(40, board.Pagenow)
            End Sub)
    End Sub

    ''' <summary>
    ''' PictureBox6 clears the page, so the stroke's midpoint returns to the colour read there
    ''' first.
    ''' </summary>
    <Fact>
    Sub NewClearsThePageToItsBackground()
        Run(Sub()
                Dim board = Fresh()
                Dim background = At(board, 150, 100)
                Stroke(board, 100)
                Click(board.PictureBox6)
                Assert.Equal(background, At(board, 150, 100))
            End Sub)
    End Sub

    ''' <summary>
    ''' After turning to page 2, PictureBox23 opens one PicPreview whose Drawpanel is visible and
    ''' whose background shows page 1's stroke, checked with the same JPEG tolerance.
    ''' </summary>
    <Fact>
    Sub PreviousPageOpensInThePreviewWithItsPen()
        Run(Sub()
                Dim board = Fresh()
                Stroke(board, 100)
                Key(board, Keys.Right)
                Click(board.PictureBox23)
                Dim preview = Application.OpenForms.OfType(Of PicPreview)().Single()
                Assert.True(preview.Drawpanel.Visible)
                Assert.True(CType(preview.BackgroundImage, Bitmap).GetPixel(150, 100).R > 200)
            End Sub)
    End Sub

    ''' <summary>
    ''' The expected rectangle takes the first two arguments as x and the last two as y: left is the
    ''' smaller of 50 and 20, width their difference 30, top the smaller of 80 and 30, height 50.
    ''' </summary>
    <Fact>
    Sub CopyOfARegionDraggedUpAndLeftIsSaidAndLeavesNoOutline()
        Run(Sub()
                Dim board = Fresh()
                Assert.Equal(New Rectangle(20, 30, 30, 50), board.MakeRectangle(50, 20, 80, 30))
                Dim corner = At(board, 100, 50)
                ' PictureBox24 arms copying; a drag up and left from (150, 120) to (100, 50)
                ' reports the copy, and the pixel at the region's corner keeps its colour, so no
                ' outline stays in the page.
                Click(board.PictureBox24)
                Assert.Equal("Image copied to Clipboard", Said(Sub() Drag(board.PictureBox1, P(150, 120), P(100, 50))))
                Assert.Equal(corner, At(board, 100, 50))
                ' A click copies nothing; a drag past the canvas edge copies the part on the page.
                Assert.Null(Said(Sub() Drag(board.PictureBox1, P(150, 120))))
                ' Said returns Nothing when no modal window opened, so the null above means the
                ' click showed no message; this drag ends at x -20, past the canvas's left edge.
                Assert.Equal("Image copied to Clipboard", Said(Sub() Drag(board.PictureBox1, P(150, 120), P(-20, 50))))
            End Sub)
    End Sub

    ''' <summary>
    ''' PictureBox17 and Ctrl+V both paste, each opening its own Notes; the RTF paste must show its
    ''' words without the markup.
    ''' </summary>
    <Fact>
    Sub PastedTextAndRtfOpenInNotes()
        Run(Sub()
                Dim board = Fresh()
                Clipboard.SetText("plain words")
                Click(board.PictureBox17)
                Clipboard.SetData(DataFormats.Rtf, "{\rtf1\ansi rich words}")
                Key(board, Keys.Control Or Keys.V)
                Dim notes = Application.OpenForms.OfType(Of Notes)().Select(Function(n) n.RichTextBox1.Text.Trim())
                Assert.Equal({"plain words", "rich words"}, notes)
            End Sub)
    End Sub

    ''' <summary>
    ''' With an empty clipboard neither way of pasting opens a window, so the board stays the only
    ''' open form.
    ''' </summary>
    <Fact>
    Sub PasteOfAnEmptyClipboardOpensNothing()
        Run(Sub()
                Dim board = Fresh()
                Clipboard.Clear()
                Click(board.PictureBox17)
                Key(board, Keys.Control Or Keys.V)
                Assert.Equal({board}, Application.OpenForms.Cast(Of Form)())
            End Sub)
    End Sub

    ''' <summary>
    ''' PictureBox14 opens a file dialog; Choose types the path and presses Open, and the single
    ''' Pic2 that opens must show the red picture.
    ''' </summary>
    <Fact>
    Sub InsertOpensTheChosenPictureInPic2()
        Run(Sub()
                Dim board = Fresh()
                Dim pictureFile = Picture(Path.Combine(Folder, "red.bmp"), Color.Red)
                WhileOpen(Sub() Click(board.PictureBox14), Choose(pictureFile))
                Assert.Equal(Color.Red.ToArgb(), Shown(Application.OpenForms.OfType(Of Pic2)().Single()))
            End Sub)
    End Sub

    ''' <summary>
    ''' PictureBox16 takes a file the same way; the page and the BG field must both read red
    ''' afterwards.
    ''' </summary>
    <Fact>
    Sub BackgroundFromAFileBecomesThePageBackground()
        Run(Sub()
                Dim board = Fresh()
                Dim pictureFile = Picture(Path.Combine(Folder, "red.bmp"), Color.Red)
                WhileOpen(Sub() Click(board.PictureBox16), Choose(pictureFile))
                Assert.Equal(Color.Red.ToArgb(), At(board, 150, 100))
                Assert.Equal(Color.Red.ToArgb(), CType(Inner(board, "BG"), Bitmap).GetPixel(150, 100).ToArgb())
            End Sub)
    End Sub

    ''' <summary>
    ''' PictureBox10's picture is swapped for a blue one first, so the outcome does not rest on the
    ''' built-in picture's colours; the click must make the page and BG blue and the pen draw in
    ''' ARGB 64, 0, 0.
    ''' </summary>
    <Fact>
    Sub BuiltInBackgroundOnAFreshBoardSetsBackgroundAndPenColour()
        Run(Sub()
                Dim board = Fresh()
                board.PictureBox10.BackgroundImage = Solid(40, 30, Color.Blue)
                Click(board.PictureBox10)
                Assert.Equal(Color.Blue.ToArgb(), At(board, 150, 100))
                Assert.Equal(Color.Blue.ToArgb(), CType(Inner(board, "BG"), Bitmap).GetPixel(150, 100).ToArgb())
                Stroke(board, 200)
                Assert.Equal(Color.FromArgb(64, 0, 0).ToArgb(), At(board, 150, 200))
            End Sub)
    End Sub

    ''' <summary>
    ''' On an untouched first page a dropped picture becomes its background with no message and no
    ''' new page; after a stroke the drop opens page 2 with it; a text file gets the refusal
    ''' message, and bitmap data that names no file changes nothing.
    ''' </summary>
    <Fact>
    Sub DroppedPictureBecomesTheBackgroundOfANewPageAndOtherFilesAreRefused()
        Run(Sub()
                Dim board = Fresh()
                Dim pictureFile = Picture(Path.Combine(Folder, "blue.bmp"), Color.Blue)
                Assert.Null(Said(Sub() Drop(board, pictureFile)))
                Assert.Equal(Color.Blue.ToArgb(), At(board, 150, 100))
                Assert.Equal("1/1", board.Label4.Text)
                Stroke(board, 200)
                Drop(board, pictureFile)
                Assert.Equal("2/2", board.Label4.Text)
                Assert.Equal(Color.Blue.ToArgb(), At(board, 150, 200))
                Dim text = Path.Combine(Folder, "notes.txt")
                File.WriteAllText(text, "no picture")
                Assert.Equal("Not a proper image", Said(Sub() Drop(board, text)))
                Assert.Null(Said(Sub() Drop(board, New DataObject(DataFormats.Bitmap, Solid(40, 30, Color.Red)))))
                Assert.Equal(Color.Blue.ToArgb(), At(board, 150, 200))
            End Sub)
    End Sub

    ''' <summary>
    ''' PictureBox8 saves only the page JPEG; PictureBox27 then writes the TxtBG file too.
    ''' </summary>
    <Fact>
    Sub GenerateAndExportSaveThePageIntoTheFolders()
        Run(Sub()
                Dim board = Fresh()
                Click(board.PictureBox8)
                Assert.True(File.Exists(Path.Combine(Folder, "Blackboard", "1.jpg")))
                Assert.False(File.Exists(Path.Combine(Folder, "BlackboardBG", "1.TxtBG")))
                Click(board.PictureBox27)
                Assert.True(File.Exists(Path.Combine(Folder, "BlackboardBG", "1.TxtBG")))
            End Sub)
    End Sub

    ''' <summary>
    ''' PictureBox29 opens an input box: Cancel leaves templink at Fresh's folder, OK with a new
    ''' path stores it, and the next page turn saves both files under that path.
    ''' </summary>
    <Fact>
    Sub PageFolderSetsWhereLaterPagesGo()
        Run(Sub()
                Dim board = Fresh()
                Dim other = Path.Combine(Folder, "other")
                WhileOpen(Sub() Click(board.PictureBox29),
                          Function(box)
                              box.CancelButton.PerformClick()
                              Return Nothing
                          End Function)
                Assert.Equal(Folder, Global.teb.My.MySettings.Default.templink)
                WhileOpen(Sub() Click(board.PictureBox29),
                          Function(box)
                              box.Controls.OfType(Of TextBox)().Single().Text = other
                              CType(box.AcceptButton, Button).PerformClick()
                              Return Nothing
                          End Function)
                Assert.Equal(other, Global.teb.My.MySettings.Default.templink)
                Key(board, Keys.Right)
                Assert.True(File.Exists(Path.Combine(other, "Blackboard", "1.jpg")))
                Assert.True(File.Exists(Path.Combine(other, "BlackboardBG", "1.TxtBG")))
            End Sub)
    End Sub

    ''' <summary>
    ''' Asked reads the requested state, since without a window manager WindowState stays Normal;
    ''' PictureBox26 saves the page and closes every open form, including the Notes and PicPreview
    ''' opened here.
    ''' </summary>
    <Fact>
    Sub MinimiseAndCloseWhichSavesThePageAndClosesTheOtherWindows()
        Run(Sub()
                Dim board = Fresh()
                Click(board.PictureBox25)
                Assert.Equal(FormWindowState.Minimized, Asked(board))
                Call New Notes().Show()
                Call New PicPreview().Show()
                Click(board.PictureBox26)
                Assert.True(File.Exists(Path.Combine(Folder, "Blackboard", "1.jpg")))
                Assert.Empty(Application.OpenForms)
            End Sub)
    End Sub
End Class
