''' <summary>
''' Members shared by the board and its picture windows.
''' </summary>
Module Common
    ' The screen the board opened on. Pic2 and PicPreview centre themselves in it.
    Public CurScrn As Screen
    ' The board's theme picture. Nothing sets it, so the board keeps its own colours.
    Public themechosen As Image

    ''' <summary>
    ''' Shows the user a message.
    ''' </summary>
    Public Sub box(ByVal text As String)
        MsgBox(text)
    End Sub

    ''' <summary>
    ''' Centres a form in the screen's working area; across only when both is False.
    ''' </summary>
    Public Sub PutFormAtCenter(ByVal frm As Form, ByVal scrn As Screen, ByVal both As Boolean)
        Dim area As Rectangle = scrn.WorkingArea
        frm.Left = area.Left + (area.Width - frm.Width) \ 2
        If both Then frm.Top = area.Top + (area.Height - frm.Height) \ 2
    End Sub

    ''' <summary>
    ''' Centres a control in its form; across only when both is False.
    ''' </summary>
    Public Sub PutObjectAtCenter(ByVal obj As Control, ByVal frm As Form, ByVal both As Boolean)
        obj.Left = (frm.ClientSize.Width - obj.Width) \ 2
        If both Then obj.Top = (frm.ClientSize.Height - obj.Height) \ 2
    End Sub
End Module
