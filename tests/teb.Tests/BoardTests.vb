Public Class BoardTests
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
End Class
