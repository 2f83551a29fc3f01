Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

''' <summary>
''' RichTextBox that renders its text onto a print page and sets paragraph formatting through window
''' messages.
''' </summary>
Friend NotInheritable Class PrintableRichTextBox : Inherits System.Windows.Forms.RichTextBox
    Private scfSelection As Integer = 1
    Private scfWord As Integer = 2
    Private scfAll As Integer = 4

    <DllImport("user32.dll")> _
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As Integer, ByVal IParam As IntPtr) As Integer
    End Function 'SendMessage
    ''' <summary>
    ''' These structures are marshaled to the control as they are; Sequential layout keeps
    ''' declaration order, so fields must not be reordered or retyped.
    ''' </summary>
    <System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential)> _
    Private Structure PrintOrigin
        Friend X As Integer '       First character of range
        Friend Y As Integer '       Last character of range
    End Structure 'PrintOrigin
    <System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential)> _
    Private Structure PrintContext
        Friend DeviceContext As IntPtr '          Actual DC to draw on
        Friend DeviceContextCopy As IntPtr '    Target DC for determining text formatting
        Friend MarginBounds As Bounds '             Region of the DC to draw to (in twips)
        Friend PageBounds As Bounds '         Region of the whole DC (page size) (in twips)
        Friend Origin As PrintOrigin '      Range of text to draw
    End Structure 'PrintContext
    <System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential)> _
    Private Structure Bounds
        Friend Left As Integer
        Friend Top As Integer
        Friend Right As Integer
        Friend Bottom As Integer
    End Structure 'Bounds

    ' Render the contents of the RichTextBox for printing
    '	Return the last character printed + 1 (printing start from this point for next page)
    Friend Function PrintPage(ByVal measureOnly As Boolean, ByVal e As System.Drawing.Printing.PrintPageEventArgs,
           ByVal charFrom As Int32, ByVal charTo As Int32) As Int32
        On Error Resume Next
        Dim chrg As PrintOrigin
        chrg.X = charFrom
        ' start character position to print
        chrg.Y = charTo
        ' last character position to print
        Dim rcPage, rcPrint As Bounds
        Dim fmtRange As PrintContext
        ' Calculate area to render and print
        rcPage.Top = CalculateTwips(e.MarginBounds.Top)
        rcPage.Bottom = CalculateTwips(e.MarginBounds.Bottom)
        rcPage.Left = CalculateTwips(e.MarginBounds.Left)
        rcPage.Right = CalculateTwips(e.MarginBounds.Right)
        rcPrint.Top = CalculateTwips(e.PageBounds.Top)
        rcPrint.Bottom = CalculateTwips(e.PageBounds.Bottom)
        rcPrint.Left = CalculateTwips(e.PageBounds.Left)
        rcPrint.Right = CalculateTwips(e.PageBounds.Right)
        ' Get device context of output device
        Dim hdc As IntPtr
        ' The device context stays locked until ReleaseHdc, and the Graphics object must not be
        ' drawn on in between, so the release stays last.
        hdc = e.Graphics.GetHdc()
        ' Fill in the struct
        fmtRange.Origin = chrg
        fmtRange.DeviceContext = hdc
        ' Actual device context for drawing
        fmtRange.DeviceContextCopy = hdc
        ' Target device context for formatting
        ' (use same DC for measuring and rendering)
        fmtRange.MarginBounds = rcPage
        ' Region to render to
        fmtRange.PageBounds = rcPrint
        ' Region of entire DC (page size)
        Dim IRaw As Integer
        ' wParam 0 only measures how much text fits; 1 also draws it.
        IRaw = If(measureOnly, 0, 1)
        ' Allocate memory for the struct and
        ' copy the contents of our struct to this memory
        Dim lParam As IntPtr = System.Runtime.InteropServices.Marshal.AllocCoTaskMem(System.Runtime.InteropServices.Marshal.SizeOf(fmtRange))
        ' Freshly allocated memory holds no old structure, so fDeleteOld is False.
        System.Runtime.InteropServices.Marshal.StructureToPtr(fmtRange, lParam, False)
        ' Send the actual Win32 message
        Dim res As Integer = SendMessage(Me.Handle, 1081, IRaw, lParam)
        ' Free allocated memory
        System.Runtime.InteropServices.Marshal.FreeCoTaskMem(lParam)
        ' and release the device context
        e.Graphics.ReleaseHdc(hdc)
        ' Where the window message is not there (Mono answers 0), nothing advances: the plain text
        ' from charFrom is then fitted into the margins in whole lines and drawn through
        ' System.Drawing; the next page starts after the last character that fitted, and when
        ' nothing fits any more the run ends at charTo.
        If res <= charFrom Then
            Dim rest As String = Mid(Me.Text, charFrom + 1, charTo - charFrom)
            Dim fmt As New StringFormat(StringFormatFlags.LineLimit)
            Dim fitted, lines As Integer
            ' Mono scales text on printer pages by 100/72, so the text is measured and drawn in
            ' hundredths of an inch on an image of the margin area (two pixels to the unit), and
            ' the image is drawn.
            Dim area As New Bitmap(e.MarginBounds.Width * 2, e.MarginBounds.Height * 2)
            area.SetResolution(100, 100)
            Dim g As Graphics = Graphics.FromImage(area)
            g.ScaleTransform(2, 2)
            g.MeasureString(rest, Me.Font, e.MarginBounds.Size, fmt, fitted, lines)
            If Not measureOnly Then
                g.DrawString(rest, Me.Font, Brushes.Black, New RectangleF(0, 0, e.MarginBounds.Width, e.MarginBounds.Height), fmt)
                e.Graphics.DrawImage(area, e.MarginBounds)
            End If
            g.Dispose()
            area.Dispose()
            res = If(fitted > 0, charFrom + fitted, charTo)
        End If
        Return res
    End Function
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Sequential)>
    Private Structure ParagraphFormat
        Friend Size As Integer
        Friend Mask As UInteger
        Friend Values As UInteger
        Friend StartIndent As Integer
        Friend RightIndent As Integer
        Friend FirstIndent As Integer
        Friend Alignment As Byte
        Friend NumberingStyle As Byte
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=32)>
        Friend BulletText As Char()
    End Structure 'ParagraphFormat
    ''' <summary>
    ''' Converts hundredths of an inch, as PrintPageEventArgs reports bounds, to twips at 1440 per
    ''' inch: 100 becomes 1440, 850 becomes 12240.
    ''' </summary>
    Private Function CalculateTwips(ByVal x As Int32) As Int32
        On Error Resume Next
        Return (CInt(x * 14.4))
    End Function
    Friend Sub FlushPrintCache()
        On Error Resume Next
        Dim IRaw As IntPtr = New IntPtr(0)
        ' Same message as PrintPage, but with a zero pointer and no formatting range.
        SendMessage(Me.Handle, 1081, 0, IRaw)
    End Sub
    Friend Function ApplyBulletText(ByVal strBullet As String) As Boolean
        On Error Resume Next
        Dim bf As ParagraphFormat
        ' Zeroing first leaves every field outside the mask at zero.
        bf = Nothing
        ' Size is the marshaled byte count, so the control knows the structure's layout.
        bf.Size = Runtime.InteropServices.Marshal.SizeOf(bf)
        bf.Mask = CUInt(536870912L)
        bf.BulletText = New Char(32) {}
        ' At most 31 characters are copied; longer bullet text is cut off.
        strBullet.CopyTo(0, bf.BulletText, 0, Math.Min(31, strBullet.Length))
        Dim wpar As IntPtr = Runtime.InteropServices.Marshal.AllocCoTaskMem(Runtime.InteropServices.Marshal.SizeOf(bf))
        Runtime.InteropServices.Marshal.StructureToPtr(bf, wpar, False)
        ' Applies to the current selection; True means the message returned nonzero.
        Dim res As Integer = SendMessage(Me.Handle, 1092, scfSelection, wpar)
        Runtime.InteropServices.Marshal.FreeCoTaskMem(wpar)
        If res <> 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    Friend Function SetStartIndent(x As Integer) As Boolean
        On Error Resume Next
        Dim prf As ParagraphFormat
        prf = Nothing
        prf.Size = Runtime.InteropServices.Marshal.SizeOf(prf)
        prf.Mask = CUInt(2147483648L)
        ' Multiplies by 20, so 5 puts 100 in StartIndent.
        prf.StartIndent = x * 20
        Dim wpar As IntPtr = Runtime.InteropServices.Marshal.AllocCoTaskMem(Runtime.InteropServices.Marshal.SizeOf(prf))
        Runtime.InteropServices.Marshal.StructureToPtr(prf, wpar, False)
        Dim res As Integer = SendMessage(Me.Handle, 1092, scfSelection, wpar)
        Runtime.InteropServices.Marshal.FreeCoTaskMem(wpar)
        If res <> 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    Friend Function SetBullets(bVal As Boolean) As Boolean
        On Error Resume Next
        If (bVal = True) Then
            Return SetMode(1, 1)
        End If
        Return SetMode(1, 0)
    End Function
    Friend Function SetNumbering(bVal As Boolean) As Boolean
        On Error Resume Next
        If (bVal = True) Then
            Return SetMode(2, 2)
        End If
        Return SetMode(2, 0)
    End Function
    Friend Function SetTabs(bVal As Boolean) As Boolean
        On Error Resume Next
        If (bVal = True) Then
            Return SetMode(4, 4)
        End If
        Return SetMode(4, 0)
    End Function
    ''' <summary>
    ''' Mask selects which paragraph flag changes and Activate gives its new value; passing 0 clears
    ''' the flag the mask names.
    ''' </summary>
    Private Function SetMode(Mask As Integer, Activate As Integer) As Boolean
        On Error Resume Next
        Dim m As ParagraphFormat
        m = Nothing
        m.Size = Runtime.InteropServices.Marshal.SizeOf(m)
        m.Mask = CUInt(Mask)
        m.Values = CUInt(Activate)
        Dim m_ptr As IntPtr = Runtime.InteropServices.Marshal.AllocCoTaskMem(Runtime.InteropServices.Marshal.SizeOf(m))
        Runtime.InteropServices.Marshal.StructureToPtr(m, m_ptr, False)
        Dim retval As Integer = SendMessage(Me.Handle, 1092, scfSelection, m_ptr)
        Runtime.InteropServices.Marshal.FreeCoTaskMem(m_ptr)
        If retval <> 0 Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
