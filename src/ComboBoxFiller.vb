''' <summary>
''' Fills the numeric combo boxes of the settings window.
''' </summary>
Friend Module ComboBoxFiller

    ''' <summary>
    ''' Replaces the items of box with the numbers from first to last in steps of stepSize, each
    ''' padded on the left with fill to width characters ("05"), and shows selected the same way.
    ''' </summary>
    Friend Sub PopulateComboBox(ByVal box As ComboBox, ByVal first As Integer, ByVal last As Integer, ByVal selected As Integer, ByVal stepSize As Integer, ByVal fill As String, ByVal width As Integer)
        box.BeginUpdate()
        box.Items.Clear()
        For value As Integer = first To last Step stepSize
            box.Items.Add(TextPadding.PadText(value.ToString, fill, width, 1, 0))
        Next
        box.EndUpdate()
        box.Text = TextPadding.PadText(selected.ToString, fill, width, 1, 0)
    End Sub

End Module
