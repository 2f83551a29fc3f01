''' <summary>
''' Line chart of a series of values (one label each) over time, drawn into a bitmap. Values stand
''' one band width apart from the value axis on. When there are more values than bands fit across
''' the plotting area, the values are grouped into as many buckets as fit, and each bucket shows its
''' maximum, minimum, average or last value (SetBucketMode 1 to 4). The value scale runs from 0 (or the lowest
''' value below 0) in round steps over the given number of tick marks.
''' </summary>
Friend NotInheritable Class HistogramChart

    Private _width As Integer
    Private _height As Integer
    Private _values() As Double = New Double(-1) {}
    Private _labels() As String = New String(-1) {}
    Private _leftMargin As Integer
    Private _rightMargin As Integer
    Private _topMargin As Integer
    Private _bottomMargin As Integer
    Private _showPoints As Boolean
    Private _numTickMarks As Integer = 5
    Private _showMinorGridLines As Boolean
    Private _valueFont As Font = SystemFonts.DefaultFont
    Private _numDecimalDigits As Integer = 2
    Private _bandWidth As Integer = 10
    Private _axisLabelText As String = String.Empty
    Private _titleFont As Font = SystemFonts.DefaultFont
    Private _axisLineWidth As Integer = 1
    Private _spaceBeforeAbscissa As Integer
    Private _drawingPen As Pen = Pens.Black
    Private _plottingAreaBrush As Brush = Brushes.White
    Private _spaceAfterOrdinate As Integer
    Private _spaceAfterAbscissa As Integer
    Private _spaceBeforeOrdinate As Integer
    Private _majorGridLinesPen As Pen = Pens.Gray
    Private _caption As String = String.Empty
    Private _subCaption As String = String.Empty
    Private _firstLegendText As String = String.Empty
    Private _secondLegendText As String = String.Empty
    Private _labelFont As Font = SystemFonts.DefaultFont
    Private _mode As Integer = 4
    Private _showValueAbove As Boolean
    Private _bucketCount As Integer
    Private _graph As Bitmap

    Friend Sub New(ByVal width As Integer, ByVal height As Integer)
        _width = width
        _height = height
        _graph = New Bitmap(width, height)
    End Sub

    ''' <summary>The values to plot, oldest first.</summary>
    Friend Sub SetValues(ByVal values() As Double)
        _values = values
    End Sub

    ''' <summary>One label per value, written under the value's band.</summary>
    Friend Sub SetLabels(ByVal labels() As String)
        _labels = labels
    End Sub

    ''' <summary>Left margin; the value scale stands in it.</summary>
    Friend Sub SetLeftMargin(ByVal leftMargin As Integer)
        _leftMargin = leftMargin
    End Sub

    ''' <summary>Right margin.</summary>
    Friend Sub SetRightMargin(ByVal rightMargin As Integer)
        _rightMargin = rightMargin
    End Sub

    ''' <summary>Top margin; the caption and sub-caption stand in it.</summary>
    Friend Sub SetTopMargin(ByVal topMargin As Integer)
        _topMargin = topMargin
    End Sub

    ''' <summary>Bottom margin; the labels, the axis text and the legend stand in it.</summary>
    Friend Sub SetBottomMargin(ByVal bottomMargin As Integer)
        _bottomMargin = bottomMargin
    End Sub

    ''' <summary>Marks each plotted value with a point.</summary>
    Friend Sub SetShowPoints(ByVal showPoints As Boolean)
        _showPoints = showPoints
    End Sub

    ''' <summary>Number of tick marks (and grid lines) on the value scale, the 0 line included.</summary>
    Friend Sub SetTickMarkCount(ByVal numTickMarks As Integer)
        _numTickMarks = numTickMarks
    End Sub

    ''' <summary>Adds a dotted grid line halfway between the tick marks.</summary>
    Friend Sub SetShowMinorGridLines(ByVal showMinorGridLines As Boolean)
        _showMinorGridLines = showMinorGridLines
    End Sub

    ''' <summary>Font of the value scale.</summary>
    Friend Sub SetValueFont(ByVal valueFont As Font)
        _valueFont = valueFont
    End Sub

    ''' <summary>Decimal digits the scale and value texts are rounded to.</summary>
    Friend Sub SetDecimalDigits(ByVal numDecimalDigits As Integer)
        _numDecimalDigits = numDecimalDigits
    End Sub

    ''' <summary>Band width: pixels from one plotted value to the next (the zoom track bar, 1-50).</summary>
    Friend Sub SetBandWidth(ByVal bandWidth As Integer)
        _bandWidth = bandWidth
    End Sub

    ''' <summary>Text under the label axis.</summary>
    Friend Sub SetAxisLabelText(ByVal axisLabelText As String)
        _axisLabelText = axisLabelText
    End Sub

    ''' <summary>Font of the caption and of the text under the label axis.</summary>
    Friend Sub SetTitleFont(ByVal titleFont As Font)
        _titleFont = titleFont
    End Sub

    ''' <summary>Width of the axis lines.</summary>
    Friend Sub SetAxisLineWidth(ByVal axisLineWidth As Integer)
        _axisLineWidth = axisLineWidth
    End Sub

    ''' <summary>Space between the label axis and the bottom of the value scale.</summary>
    Friend Sub SetSpaceBeforeAbscissa(ByVal spaceBeforeAbscissa As Integer)
        _spaceBeforeAbscissa = spaceBeforeAbscissa
    End Sub

    ''' <summary>Pen of the value line.</summary>
    Friend Sub SetDrawingPen(ByVal drawingPen As Pen)
        _drawingPen = drawingPen
    End Sub

    ''' <summary>Background of the plotting area.</summary>
    Friend Sub SetPlottingAreaBrush(ByVal plottingAreaBrush As Brush)
        _plottingAreaBrush = plottingAreaBrush
    End Sub

    ''' <summary>Space between the value axis and the first value.</summary>
    Friend Sub SetSpaceAfterOrdinate(ByVal spaceAfterOrdinate As Integer)
        _spaceAfterOrdinate = spaceAfterOrdinate
    End Sub

    ''' <summary>Space between the label axis and the labels under it.</summary>
    Friend Sub SetSpaceAfterAbscissa(ByVal spaceAfterAbscissa As Integer)
        _spaceAfterAbscissa = spaceAfterAbscissa
    End Sub

    ''' <summary>Space between the scale texts and the value axis.</summary>
    Friend Sub SetSpaceBeforeOrdinate(ByVal spaceBeforeOrdinate As Integer)
        _spaceBeforeOrdinate = spaceBeforeOrdinate
    End Sub

    ''' <summary>Pen of the grid lines at the tick marks.</summary>
    Friend Sub SetMajorGridLinesPen(ByVal majorGridLinesPen As Pen)
        _majorGridLinesPen = majorGridLinesPen
    End Sub

    ''' <summary>Caption, centred at the top.</summary>
    Friend Sub SetCaption(ByVal caption As String)
        _caption = caption
    End Sub

    ''' <summary>Sub-caption, centred under the caption.</summary>
    Friend Sub SetSubCaption(ByVal subCaption As String)
        _subCaption = subCaption
    End Sub

    ''' <summary>Legend text of the value line.</summary>
    Friend Sub SetFirstLegendText(ByVal firstLegendText As String)
        _firstLegendText = firstLegendText
    End Sub

    ''' <summary>Legend text of the points.</summary>
    Friend Sub SetSecondLegendText(ByVal secondLegendText As String)
        _secondLegendText = secondLegendText
    End Sub

    ''' <summary>Font of the labels, the sub-caption, the legend and the texts above the values.</summary>
    Friend Sub SetLabelFont(ByVal labelFont As Font)
        _labelFont = labelFont
    End Sub

    ''' <summary>What a bucket of several values shows: 1 maximum, 2 minimum, 3 average, 4 last.</summary>
    Friend Sub SetBucketMode(ByVal mode As Integer)
        _mode = mode
    End Sub

    ''' <summary>Writes each plotted value above its point.</summary>
    Friend Sub SetShowValueAbove(ByVal showValueAbove As Boolean)
        _showValueAbove = showValueAbove
    End Sub

    ''' <summary>
    ''' Draws the chart into a new bitmap and sets the bucket count (the number of bands that fit
    ''' across the plotting area).
    ''' </summary>
    Friend Sub Draw()
        On Error Resume Next
        _graph = New Bitmap(_width, _height)
        Dim g As Graphics = Graphics.FromImage(_graph)
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        g.Clear(Color.White)
        Dim area As New Rectangle(_leftMargin, _topMargin, _width - _leftMargin - _rightMargin, _height - _topMargin - _bottomMargin)
        g.FillRectangle(_plottingAreaBrush, area)

        ' Buckets: the values, or groups of them when more values than bands fit.
        If _bandWidth < 1 Then _bandWidth = 1
        _bucketCount = (area.Width - _spaceAfterOrdinate) \ _bandWidth + 1
        Dim count As Integer = 0
        If _values IsNot Nothing Then count = _values.Length
        Dim shown As Integer = Math.Min(count, _bucketCount)
        Dim points(shown - 1) As Double
        Dim names(shown - 1) As String
        For i As Integer = 0 To shown - 1
            Dim first As Integer = CInt(CLng(i) * count \ shown)
            Dim last As Integer = CInt(CLng(i + 1) * count \ shown) - 1
            Dim value As Double = _values(last)
            Dim sum As Double = 0
            For j As Integer = first To last
                If _mode = 1 And _values(j) > value Then value = _values(j)
                If _mode = 2 And _values(j) < value Then value = _values(j)
                sum += _values(j)
            Next
            If _mode = 3 Then value = sum / (last - first + 1)
            points(i) = value
            names(i) = String.Empty
            If _labels IsNot Nothing AndAlso last < _labels.Length Then names(i) = _labels(last)
        Next

        ' Value scale: from 0 (or a lower value) up in round steps.
        Dim range As New RangeFinder(points)
        Dim bottomValue As Double = 0
        Dim topValue As Double = 1
        If shown > 0 Then
            If range.Minimum < 0 Then bottomValue = range.Minimum
            If range.Maximum > bottomValue Then topValue = range.Maximum
        End If
        Dim intervals As Integer = Math.Max(_numTickMarks - 1, 1)
        Dim stepValue As Double = RoundStep((topValue - bottomValue) / intervals)
        topValue = bottomValue + stepValue * intervals
        Dim zeroY As Integer = area.Bottom - _spaceBeforeAbscissa
        Dim scale As Double = (zeroY - area.Top) / (topValue - bottomValue)

        Dim axisPen As New Pen(Color.Black, _axisLineWidth)
        Dim minorPen As New Pen(Color.LightGray, 1)
        minorPen.DashStyle = Drawing2D.DashStyle.Dot
        For t As Integer = 0 To intervals
            Dim tickValue As Double = bottomValue + t * stepValue
            Dim y As Single = CSng(zeroY - t * stepValue * scale)
            If t > 0 Then g.DrawLine(_majorGridLinesPen, area.Left, y, area.Right, y)
            If _showMinorGridLines And t < intervals Then g.DrawLine(minorPen, area.Left, CSng(y - stepValue * scale / 2), area.Right, CSng(y - stepValue * scale / 2))
            g.DrawLine(axisPen, area.Left - 3, y, area.Left, y)
            Dim tickText As String = Math.Round(tickValue, _numDecimalDigits).ToString
            Dim tickSize As SizeF = g.MeasureString(tickText, _valueFont)
            g.DrawString(tickText, _valueFont, Brushes.Black, area.Left - 3 - _spaceBeforeOrdinate - tickSize.Width, y - tickSize.Height / 2)
        Next
        g.DrawLine(axisPen, area.Left, area.Top, area.Left, area.Bottom)
        g.DrawLine(axisPen, area.Left, area.Bottom, area.Right, area.Bottom)

        ' Values and the labels under them; a label is written only where the last one has room.
        Dim xy(shown - 1) As PointF
        For i As Integer = 0 To shown - 1
            xy(i) = New PointF(area.Left + _spaceAfterOrdinate + i * _bandWidth, CSng(zeroY - (points(i) - bottomValue) * scale))
        Next
        Dim labelTop As Single = area.Bottom + 3 + _spaceAfterAbscissa
        Dim labelHeight As Single = g.MeasureString("0", _labelFont).Height
        Dim freeFrom As Single = 0
        For i As Integer = 0 To shown - 1
            Dim labelWidth As Single = g.MeasureString(names(i), _labelFont).Width
            If names(i) <> String.Empty And xy(i).X - labelWidth / 2 >= freeFrom Then
                g.DrawLine(axisPen, xy(i).X, area.Bottom, xy(i).X, area.Bottom + 3)
                g.DrawString(names(i), _labelFont, Brushes.Black, xy(i).X - labelWidth / 2, labelTop)
                freeFrom = xy(i).X + labelWidth / 2 + 4
            End If
        Next
        If shown > 1 Then g.DrawLines(_drawingPen, xy)
        If shown = 1 Then g.DrawLine(_drawingPen, xy(0).X, xy(0).Y, xy(0).X + 1, xy(0).Y)
        Dim pointBrush As New SolidBrush(_drawingPen.Color)
        For i As Integer = 0 To shown - 1
            If _showPoints Then g.FillEllipse(pointBrush, xy(i).X - 2.5F, xy(i).Y - 2.5F, 5, 5)
            If _showValueAbove Then
                Dim valueText As String = Math.Round(points(i), _numDecimalDigits).ToString
                Dim valueSize As SizeF = g.MeasureString(valueText, _labelFont)
                g.DrawString(valueText, _labelFont, Brushes.Black, xy(i).X - valueSize.Width / 2, xy(i).Y - valueSize.Height - 2)
            End If
        Next

        ' Caption and sub-caption over the plotting area, axis text and legend under the labels.
        Dim captionSize As SizeF = g.MeasureString(_caption, _titleFont)
        g.DrawString(_caption, _titleFont, Brushes.Black, (_width - captionSize.Width) / 2, 2)
        Dim subCaptionSize As SizeF = g.MeasureString(_subCaption, _labelFont)
        g.DrawString(_subCaption, _labelFont, Brushes.Black, (_width - subCaptionSize.Width) / 2, 2 + captionSize.Height)
        Dim axisTextSize As SizeF = g.MeasureString(_axisLabelText, _titleFont)
        Dim axisTextTop As Single = labelTop + labelHeight
        g.DrawString(_axisLabelText, _titleFont, Brushes.Black, area.Left + (area.Width - axisTextSize.Width) / 2, axisTextTop)
        Dim legendY As Single = axisTextTop + axisTextSize.Height + labelHeight / 2
        Dim legendX As Single = area.Left
        If _firstLegendText <> String.Empty Then
            g.DrawLine(_drawingPen, legendX, legendY, legendX + 16, legendY)
            g.DrawString(_firstLegendText, _labelFont, Brushes.Black, legendX + 19, legendY - labelHeight / 2)
            legendX += 19 + g.MeasureString(_firstLegendText, _labelFont).Width + 10
        End If
        If _secondLegendText <> String.Empty Then
            g.FillEllipse(pointBrush, legendX + 5.5F, legendY - 2.5F, 5, 5)
            g.DrawString(_secondLegendText, _labelFont, Brushes.Black, legendX + 19, legendY - labelHeight / 2)
        End If
        pointBrush.Dispose()
        minorPen.Dispose()
        axisPen.Dispose()
        g.Dispose()
    End Sub

    ''' <summary>Number of buckets the last Draw() had room for.</summary>
    Friend Function GetBucketCount() As Integer
        Return _bucketCount
    End Function

    ''' <summary>The bitmap drawn by the last Draw().</summary>
    Friend Function GetImage() As Image
        Return _graph
    End Function

    ''' <summary>The smallest step of 1, 2, 2.5 or 5 times a power of ten that is at least rawStep.</summary>
    Private Shared Function RoundStep(ByVal rawStep As Double) As Double
        If rawStep <= 0 Then Return 1
        Dim power As Double = Math.Pow(10, Math.Floor(Math.Log10(rawStep)))
        For Each factor As Double In New Double() {1, 2, 2.5, 5}
            If rawStep <= factor * power Then Return factor * power
        Next
        Return 10 * power
    End Function

End Class
