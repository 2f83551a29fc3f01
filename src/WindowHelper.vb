''' <summary>
''' Window placement shared by the tool windows.
''' </summary>
Friend Module WindowHelper

    ''' <summary>
    ''' Shrinks the form to the working area of its screen where it is larger, and centres it
    ''' there. The forms call this once, after their layout is done and they are shown.
    ''' </summary>
    Friend Sub ResizeForm(ByVal target As Form)
        Dim area As Rectangle = Screen.FromControl(target).WorkingArea
        If target.Width > area.Width Then target.Width = area.Width
        If target.Height > area.Height Then target.Height = area.Height
        target.Location = New Point(area.Left + (area.Width - target.Width) \ 2, area.Top + (area.Height - target.Height) \ 2)
    End Sub

End Module
