Partial Friend NotInheritable Class MainForm8
    Inherits System.Windows.Forms.Form

    Private StopRequested As Boolean

    Private Sub OnSelectionChanged(ByVal e As Object, ByVal [as] As EventArgs)
        'ตรวจสอบ
        On Error Resume Next
        If Me.ItemList.SelectedItems.Count > 0 Then
            If Me.ItemList.SelectedItems(0).ToString <> String.Empty Then
                'สามารถดำเมินการได้
                If Not Me.StopRequested Then
                    Me.FirstButton.BackColor = Color.GreenYellow
                    Me.FirstButton.Enabled = True
                End If
                Return
            End If
        End If
        Me.FirstButton.BackColor = Color.LightGray
        Me.FirstButton.Enabled = False

    End Sub
    Private Sub OnFormLoad(ByVal e As Object, ByVal [as] As EventArgs)

        ' Setup runs only when the caption matches this resource text, and localized text is
        ' applied before the chart and layout steps.
        If Me.Text = ResourceStrings.Texts(627) Then
            Me.ApplyLocalizedText()
            Me.RenderChart()
            Me.DrawChartCanvas()
            Me.LayoutControls(e, [as])
        End If

    End Sub

End Class
Friend NotInheritable Class RangeFinder
    Dim minValue, maxValue As Double
    Friend Sub New(ByRef vals() As Double)
        ' With an empty array both loops are skipped, so Minimum stays 999999999999999 and Maximum
        ' stays below it.
        minValue = 999999999999999.0
        maxValue = -999999999999999.0
        On Error Resume Next
        For i As Integer = 0 To vals.GetUpperBound(0)
            If vals(i) > maxValue Then maxValue = vals(i)
        Next
        For i As Integer = 0 To vals.GetUpperBound(0)
            If vals(i) < minValue Then minValue = vals(i)
        Next
    End Sub
    Public Function Maximum() As Double
        Return maxValue
    End Function
    Public Function Minimum() As Double
        Return minValue
    End Function
End Class
