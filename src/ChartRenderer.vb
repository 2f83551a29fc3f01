''' <summary>
''' Pie chart of a few shares (percents that add up to 100) with a legend box, drawn into a bitmap.
''' The pie fills the pie area, which is centred in the room left of the legend box; the legend box
''' holds the title on its first line and one row per share: colour, legend text and percent.
''' </summary>
Friend Class ChartRenderer

    Private _width As Integer
    Private _height As Integer
    Private _areaWidth As Integer
    Private _areaHeight As Integer
    Private _rowSpacing As Integer = 22
    Private _legendBrush As Brush = Brushes.White
    Private _legendBox As Rectangle
    Private _legendLeft As Integer
    Private _legendTop As Integer
    Private _title As String = String.Empty
    Private _legend() As String = New String(-1) {}
    Private _percents() As Double = New Double(-1) {}
    Private _colours() As Color = New Color(-1) {}
    Private _image As Bitmap

    Friend Sub New(ByVal width As Integer, ByVal height As Integer)
        _width = width
        _height = height
        _areaWidth = width
        _areaHeight = height
        _image = New Bitmap(width, height)
    End Sub

    ''' <summary>Width of the pie area.</summary>
    Friend Sub SetAreaWidth(ByVal areaWidth As Integer)
        _areaWidth = areaWidth
    End Sub

    ''' <summary>Height of the pie area.</summary>
    Friend Sub SetAreaHeight(ByVal areaHeight As Integer)
        _areaHeight = areaHeight
    End Sub

    ''' <summary>Distance from one legend row to the next.</summary>
    Friend Sub SetRowSpacing(ByVal rowSpacing As Integer)
        _rowSpacing = rowSpacing
    End Sub

    ''' <summary>Background of the legend box.</summary>
    Friend Sub SetLegendBrush(ByVal legendBrush As Brush)
        _legendBrush = legendBrush
    End Sub

    ''' <summary>Position and size of the legend box.</summary>
    Friend Sub SetLegendBox(ByVal legendBox As Rectangle)
        _legendBox = legendBox
    End Sub

    ''' <summary>Left of the legend rows (their colour squares).</summary>
    Friend Sub SetLegendLeft(ByVal legendLeft As Integer)
        _legendLeft = legendLeft
    End Sub

    ''' <summary>Top of the first legend row; the title sits above it.</summary>
    Friend Sub SetLegendTop(ByVal legendTop As Integer)
        _legendTop = legendTop
    End Sub

    ''' <summary>Title, written at the top of the legend box.</summary>
    Friend Sub SetTitle(ByVal title As String)
        _title = title
    End Sub

    ''' <summary>One legend text per share.</summary>
    Friend Sub SetLegendTexts(ByVal legend() As String)
        _legend = legend
    End Sub

    ''' <summary>The shares in percent, one per slice.</summary>
    Friend Sub SetPercents(ByVal percents() As Double)
        _percents = percents
    End Sub

    ''' <summary>One colour per share.</summary>
    Friend Sub SetColours(ByVal colours() As Color)
        _colours = colours
    End Sub

    ''' <summary>
    ''' Draws the pie and the legend into a new bitmap. Slices start at the top and run clockwise;
    ''' shares of 0 (or not a number) get no slice but keep their legend row.
    ''' </summary>
    Friend Sub Draw()
        On Error Resume Next
        _image = New Bitmap(_width, _height)
        Dim g As Graphics = Graphics.FromImage(_image)
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        g.Clear(Color.White)

        Dim size As Integer = Math.Min(_areaWidth, _areaHeight)
        Dim pie As New Rectangle((_legendBox.Left - _areaWidth) \ 2 + (_areaWidth - size) \ 2, (_height - size) \ 2, size, size)
        Dim angle As Single = -90
        For i As Integer = 0 To _percents.GetUpperBound(0)
            If _percents(i) > 0 Then
                Dim sweep As Single = CSng(_percents(i) * 3.6)
                Dim sliceBrush As New SolidBrush(_colours(i))
                g.FillPie(sliceBrush, pie, angle, sweep)
                sliceBrush.Dispose()
                If sweep < 360 Then g.DrawPie(Pens.Black, pie, angle, sweep)
                angle += sweep
            End If
        Next
        g.DrawEllipse(Pens.Black, pie)

        Dim titleFont As New Font(SystemFonts.DefaultFont.FontFamily, 8, FontStyle.Bold)
        Dim textFont As New Font(SystemFonts.DefaultFont.FontFamily, 7, FontStyle.Regular)
        Dim oneLine As New StringFormat(StringFormatFlags.NoWrap)
        oneLine.Trimming = StringTrimming.EllipsisCharacter
        g.FillRectangle(_legendBrush, _legendBox)
        g.DrawRectangle(Pens.Gray, _legendBox)
        g.DrawString(_title, titleFont, Brushes.Black, New RectangleF(_legendBox.Left + 3, _legendBox.Top + 2, _legendBox.Width - 6, _legendTop - _legendBox.Top - 2), oneLine)
        Dim textLeft As Integer = _legendLeft + 14
        Dim textWidth As Integer = _legendBox.Right - textLeft - 2
        For i As Integer = 0 To _legend.GetUpperBound(0)
            Dim top As Integer = _legendTop + i * _rowSpacing
            Dim squareBrush As New SolidBrush(_colours(i))
            g.FillRectangle(squareBrush, _legendLeft, top + 1, 10, 10)
            squareBrush.Dispose()
            g.DrawRectangle(Pens.Black, _legendLeft, top + 1, 10, 10)
            g.DrawString(_legend(i), textFont, Brushes.Black, New RectangleF(textLeft, top, textWidth, _rowSpacing \ 2), oneLine)
            g.DrawString(Math.Round(_percents(i), 1).ToString & " %", textFont, Brushes.Black, New RectangleF(textLeft, top + _rowSpacing \ 2, textWidth, _rowSpacing \ 2), oneLine)
        Next
        titleFont.Dispose()
        textFont.Dispose()
        g.Dispose()
    End Sub

    ''' <summary>The bitmap drawn by the last Draw().</summary>
    Friend Function GetImage() As Image
        Return _image
    End Function

End Class
