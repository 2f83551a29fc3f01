''' <summary>
''' Image helpers for the chart reports: scale a chart, and put two charts on one picture.
''' </summary>
Friend Module ImageHelper

    ''' <summary>A copy of the image drawn at the given size.</summary>
    Friend Function ResizeImage(ByVal source As Image, ByVal width As Integer, ByVal height As Integer) As Bitmap
        Dim result As New Bitmap(width, height)
        Using g As Graphics = Graphics.FromImage(result)
            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            g.DrawImage(source, 0, 0, width, height)
        End Using
        Return result
    End Function

    ''' <summary>
    ''' Both images, each drawn at the given size, on one white picture with gap pixels between
    ''' them: side by side, or the second under the first when vertical is True.
    ''' </summary>
    Friend Function CombineImages(ByVal first As Image, ByVal second As Image, ByVal gap As Integer, ByVal width As Integer, ByVal height As Integer, ByVal vertical As Boolean) As Bitmap
        Dim result As Bitmap
        If vertical Then
            result = New Bitmap(width, height * 2 + gap)
        Else
            result = New Bitmap(width * 2 + gap, height)
        End If
        Using g As Graphics = Graphics.FromImage(result)
            g.Clear(Color.White)
            g.DrawImage(first, 0, 0, width, height)
            If vertical Then
                g.DrawImage(second, 0, height + gap, width, height)
            Else
                g.DrawImage(second, width + gap, 0, width, height)
            End If
        End Using
        Return result
    End Function

End Module
