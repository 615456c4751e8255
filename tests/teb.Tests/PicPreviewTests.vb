''' <summary>
''' What PicPreview, the preview of the previous page, does.
''' </summary>
Public Class PicPreviewTests
    ''' <summary>
    ''' Each click on Drawpanel flips Draw; while it is on, the panel's ForeColor is red.
    ''' </summary>
    <Fact>
    Sub PenTogglesDrawingInRed()
        Run(Sub()
                Fresh()
                Dim preview As New PicPreview
                preview.Show()
                Click(preview.Drawpanel)
                Assert.True(preview.Draw)
                Assert.Equal(Color.Red, preview.Drawpanel.ForeColor)
                Click(preview.Drawpanel)
                Assert.False(preview.Draw)
            End Sub)
    End Sub

    ''' <summary>
    ''' A double-click asks for a maximised window, read through Asked, and makes it borderless with
    ''' Panel1 hidden; Escape then disposes it.
    ''' </summary>
    <Fact>
    Sub DoubleClickGivesFullViewThenEscapeCloses()
        Run(Sub()
                Fresh()
                Dim preview As New PicPreview
                preview.Show()
                Raise(preview, "MouseDoubleClick", Mouse(5, 5))
                Assert.Equal(FormWindowState.Maximized, Asked(preview))
                Assert.Equal(FormBorderStyle.None, preview.FormBorderStyle)
                Assert.False(preview.Panel1.Visible)
                Key(preview, Keys.Escape)
                Assert.True(preview.IsDisposed)
            End Sub)
    End Sub

    ''' <summary>
    ''' DoEvents lets layout run so PictureBox16 is checked where it ends up; Tick is called
    ''' directly rather than waiting 4000 ms each time, and only the set of colours over 30 ticks is
    ''' compared, so the order is free but each of the three pictures must appear and nothing else;
    ''' a second click stops the timer.
    ''' </summary>
    <Fact>
    Sub DroppedPictureBrowsesItsFolderAndTheSlideshowShowsItsPictures()
        Run(Sub()
                Dim board = Fresh()
                Key(board, Keys.Right)
                Click(board.PictureBox23)
                Dim preview = Application.OpenForms.OfType(Of PicPreview)().Single()
                Application.DoEvents()
                Assert.True(preview.ClientRectangle.Contains(preview.PictureBox16.Bounds))
                BrowsesItsFolderWrapping(preview)
                Click(preview.PictureBox16)
                Assert.True(preview.Timer1.Enabled)
                Assert.Equal(4000, preview.Timer1.Interval)
                Dim seen As New HashSet(Of Integer)
                For n = 1 To 30
                    preview.Tick(preview.Timer1, EventArgs.Empty)
                    seen.Add(Shown(preview))
                    Threading.Thread.Sleep(20)
                Next
                Assert.Equal({Color.Red.ToArgb(), Color.Lime.ToArgb(), Color.Blue.ToArgb()}.OrderBy(Function(c) c), seen.OrderBy(Function(c) c))
                Click(preview.PictureBox16)
                Assert.False(preview.Timer1.Enabled)
            End Sub)
    End Sub
End Class
