''' <summary>
''' What Pic2, the floating picture over the board, does.
''' </summary>
Public Class Pic2Tests
    ''' <summary>
    ''' Opens a Pic2 directly, with picture as its background set before Show.
    ''' </summary>
    Private Shared Function Floating(ByVal picture As Bitmap) As Pic2
        Dim pic As New Pic2
        pic.BackgroundImage = picture
        pic.Show()
        Return pic
    End Function

    ''' <summary>
    ''' The window stands at board client point (300, 200); Insert must draw the 100×50 picture
    ''' there, so (310, 210), 10 pixels inside it, is red, and the window is disposed.
    ''' </summary>
    <Fact>
    Sub InsertDrawsThePictureOnTheBoardWhereTheWindowStands()
        Run(Sub()
                Dim board = Fresh()
                Dim pic = Floating(Solid(100, 50, Color.Red))
                pic.Location = board.PointToScreen(New Point(300, 200))
                Click(pic.Insert)
                Assert.Equal(Color.Red.ToArgb(), board.image.GetPixel(310, 210).ToArgb())
                Assert.True(pic.IsDisposed)
            End Sub)
    End Sub

    ''' <summary>
    ''' The point (600, 300) lies far beyond a 100×50 picture at its own size, so red there shows
    ''' the picture reaches across the page; the window is disposed afterwards.
    ''' </summary>
    <Fact>
    Sub UseAsBackgroundGivesTheBoardThePicture()
        Run(Sub()
                Dim board = Fresh()
                Dim pic = Floating(Solid(100, 50, Color.Red))
                Click(pic.BG)
                Assert.Equal(Color.Red.ToArgb(), board.image.GetPixel(600, 300).ToArgb())
                Assert.True(pic.IsDisposed)
            End Sub)
    End Sub

    ''' <summary>
    ''' A 1200×800 picture gives a 600×400 window; the label takes 255 minus each channel, 30, 200,
    ''' 255 giving 225, 55, 0; the window is centred as PutFormAtCenter does; an 800×1200 picture
    ''' gives 380 high and 380 × 800 / 1200 = 253.3, so 253 wide.
    ''' </summary>
    <Fact>
    Sub WindowTakesThePicturesProportionsCentresAndGivesTheLabelTheOppositeColour()
        Run(Sub()
                Fresh()
                Dim pic = Floating(Solid(1200, 800, Color.FromArgb(30, 200, 255)))
                Assert.Equal(New Size(600, 400), pic.Size)
                Assert.Equal(Color.FromArgb(225, 55, 0).ToArgb(), pic.Label1.ForeColor.ToArgb())
                Dim area = CurScrn.WorkingArea
                Assert.Equal(New Point(area.Left + (area.Width - 600) \ 2, area.Top + (area.Height - 400) \ 2), pic.Location)
                pic.BackgroundImage = Solid(800, 1200, Color.Black)
                Assert.Equal(New Size(253, 380), pic.Size)
            End Sub)
    End Sub

    ''' <summary>
    ''' F5 gives a borderless, zoomed view with Insert hidden, and Escape then disposes the window.
    ''' </summary>
    <Fact>
    Sub FullViewThenEscapeCloses()
        Run(Sub()
                Fresh()
                Dim pic = Floating(Solid(100, 50, Color.Red))
                Key(pic, Keys.F5)
                Assert.Equal(FormBorderStyle.None, pic.FormBorderStyle)
                Assert.Equal(ImageLayout.Zoom, pic.BackgroundImageLayout)
                Assert.False(pic.Insert.Visible)
                Key(pic, Keys.Escape)
                Assert.True(pic.IsDisposed)
            End Sub)
    End Sub

    ''' <summary>
    ''' A new Pic2 that is not yet shown, so BrowsesItsFolderWrapping shows it before the drops.
    ''' </summary>
    <Fact>
    Sub DroppedPictureBrowsesItsFolderWrappingAtBothEnds()
        Run(Sub()
                Fresh()
                BrowsesItsFolderWrapping(New Pic2)
            End Sub)
    End Sub
End Class
