' Stand-in for the IDAutomation linear barcode control (IDAutomation.Windows.Forms.LinearBarCode).
' It holds its data and draws it simply: plain bars (each byte of DataToEncode as eight bars,
' wide for 1 and narrow for 0, between guard bars; not a scannable symbology) and the text.
' Picture gives the bars as a metafile written record by record (filled polygons), which Mono's
' GDI+ can play back; the designer's symbology, character set, resolution and rotation settings
' are held but do not change the drawing.
Imports System.Drawing.Imaging
Imports System.IO

Namespace IDAutomation.Windows.Forms.LinearBarCode

    Public Class Barcode
        Inherits System.Windows.Forms.Control

        Public Enum Symbologies
            Code = 0
            Code39 = 1
            CODE39Standard = 1
            Code_39 = 1
            Code128 = 2
            Code128auto = 2
            CodeUPCA = 3
        End Enum

        Public Enum Code128CharacterSets
            Auto = 0
            SetAuto = 0
            AutoSwitch = 0
            None = 0
            A = 1
            AutoA = 1
            CharSetB = 2
            A_and_B = 3
        End Enum

        Public Enum HRTextPositions
            Below = 0
            BelowBarCode = 0
            BarcodeBelowCentered = 0
            Bottom = 0
            Below_Barcode = 0
            None = 1
        End Enum

        Public Enum Resolutions
            Screen = 0
            SystemResolution = 0
            Screen_Resolution = 0
            Printer = 1
            Custom = 2
            CustomDPI = 2
            DPI = 2
            DPI200 = 3
            High200DPI = 3
            R200 = 3
            DPI_200 = 3
        End Enum

        Public Enum RotationAngles
            None = 0
            No = 0
            ZeroDegrees = 0
            Rotate0 = 0
            BarcodeRotate0 = 0
            RotNoneAngle = 0
            RotateNoneClockwise = 0
            BeforePrinter = 0
            BeforePrinter_0 = 0
            No_Rotation = 0
        End Enum

        Private data As String = ""

        Public Property DataToEncode As String
            Get
                Return data
            End Get
            Set(ByVal value As String)
                data = If(value, "")
                Invalidate()
            End Set
        End Property

        Public Property ShowText As Boolean = True
        Public Property ShowTextLocation As HRTextPositions
        Public Property TextFontColor As Color = Color.Black
        Public Property XDimensionMILS As String = "10"
        Public Property XDimensionCM As String = "0.0254"
        Public Property NarrowToWideRatio As String = "2"
        Public Property BarHeightCM As String = "1"
        Public Property LeftMarginCM As String = "0.1"
        Public Property TopMarginCM As String = "0.1"
        Public Property TextMarginCM As String = "0.1"
        Public Property CaptionAbove As String = ""
        Public Property CaptionBelow As String = ""
        Public Property CaptionFontAbove As Font = New Font("Arial", 8)
        Public Property CaptionFontBelow As Font = New Font("Arial", 8)
        Public Property CaptionTopColor As Color = Color.Black
        Public Property CaptionBottomColor As Color = Color.Black
        Public Property CaptionTopAlignment As StringAlignment = StringAlignment.Center
        Public Property CaptionBottomAlignment As StringAlignment = StringAlignment.Center
        Public Property CaptionTopSpace As String
        Public Property CaptionBottomSpace As String
        Public Property SymbologyID As Symbologies
        Public Property Code128Set As Code128CharacterSets
        Public Property Resolution As Resolutions
        Public Property ResolutionCustomDPI As String
        Public Property ResolutionPrinterToUse As String
        Public Property RotationAngle As RotationAngles
        ''' <summary>
        ''' CheckCharacter is held only: no check character is added to the bars or the text here.
        ''' IDAutomation's control adds one when this is set.
        ''' </summary>
        Public Property CheckCharacter As Boolean
        Public Property CheckCharacterInText As Boolean
        Public Property ApplyTilde As Boolean
        Public Property DoPaint As Boolean = True
        Public Property FitControlToBarcode As Boolean
        Public Property CODABARStartChar As String
        Public Property CODABARStopChar As String
        Public Property PostnetHeightShort As String
        Public Property PostnetHeightTall As String
        Public Property PostnetSpacing As String
        Public Property SuppSeparationCM As String
        Public Property UPCESystem As String

        Public Sub RefreshImage()
            Invalidate()
        End Sub

        Public Sub RefreshPrinterDPI()
            Invalidate()
        End Sub

        ' Bar widths in narrow-bar units, each bar followed by a one-unit space.
        Private Function Bars() As List(Of Single)
            Dim wide As Single = CSng(Val(NarrowToWideRatio))
            If wide <= 1 Then wide = 2
            Dim list As New List(Of Single) From {1, 1}
            For Each b As Byte In System.Text.Encoding.UTF8.GetBytes(data)
                For bit As Integer = 7 To 0 Step -1
                    list.Add(If((b >> bit And 1) = 1, wide, 1))
                Next
            Next
            list.AddRange({1, 1})
            Return list
        End Function

        Private Shared Function CmToPixels(ByVal cm As String) As Single
            Return CSng(Val(cm) / 2.54 * 96)
        End Function

        ' The bars as rectangles at 96 pixels an inch, from the X dimension and bar height.
        Private Function BarRects(ByVal x As Single, ByVal y As Single, ByVal unit As Single, ByVal height As Single) As List(Of RectangleF)
            Dim rects As New List(Of RectangleF)
            For Each w As Single In Bars()
                rects.Add(New RectangleF(x, y, w * unit, height))
                x += (w + 1) * unit
            Next
            Return rects
        End Function

        Public ReadOnly Property Picture As Metafile
            Get
                Dim unit As Single = Math.Max(1, CSng(Val(XDimensionMILS) / 1000 * 96))
                Dim rects As List(Of RectangleF) = BarRects(CmToPixels(LeftMarginCM), CmToPixels(TopMarginCM), unit, Math.Max(1, CmToPixels(BarHeightCM)))
                Dim last As RectangleF = rects(rects.Count - 1)
                Return WriteMetafile(rects, CInt(last.Right + CmToPixels(LeftMarginCM)) + 1, CInt(last.Bottom + CmToPixels(TopMarginCM)) + 1)
            End Get
        End Property

        ' An enhanced metafile: header, a solid brush, no pen, one POLYGON16 record a bar, end.
        Private Shared Function WriteMetafile(ByVal rects As List(Of RectangleF), ByVal width As Integer, ByVal height As Integer) As Metafile
            Dim ms As New MemoryStream()
            Dim w As New BinaryWriter(ms)
            For Each v As Integer In {1, 88, 0, 0, width - 1, height - 1, 0, 0, CInt(width * 31.25), CInt(height * 31.25), &H464D4520, &H10000, 0, 0, 2, 0, 0, 0, 1024, 768, 320, 240}
                w.Write(v)
            Next
            For Each v As Integer In {39, 24, 1, 0, 0, 0, 37, 12, 1, 37, 12, &H80000008}
                w.Write(v)
            Next
            For Each r As RectangleF In rects
                Dim l As Short = CShort(r.Left), t As Short = CShort(r.Top), rt As Short = CShort(Math.Max(r.Left + 1, r.Right)), b As Short = CShort(r.Bottom)
                For Each v As Integer In {86, 44, l, t, rt, b, 4}
                    w.Write(v)
                Next
                For Each s As Short In {l, t, rt, t, rt, b, l, b}
                    w.Write(s)
                Next
            Next
            For Each v As Integer In {14, 20, 0, 16, 20}
                w.Write(v)
            Next
            w.Flush()
            ms.Position = 48
            w.Write(CInt(ms.Length))
            w.Write(rects.Count + 5)
            ms.Position = 0
            Return New Metafile(ms)
        End Function

        ' On screen the bars are fitted to the control, with the captions and the text.
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            If Not DoPaint Then Return
            Dim g As Graphics = e.Graphics
            g.Clear(BackColor)
            Dim top As Single = 0, bottom As Single = ClientSize.Height
            If CaptionAbove <> "" Then
                g.DrawString(CaptionAbove, CaptionFontAbove, New SolidBrush(CaptionTopColor), New RectangleF(0, 0, ClientSize.Width, CaptionFontAbove.Height), New StringFormat With {.Alignment = CaptionTopAlignment})
                top += CaptionFontAbove.Height
            End If
            If CaptionBelow <> "" Then
                bottom -= CaptionFontBelow.Height
                g.DrawString(CaptionBelow, CaptionFontBelow, New SolidBrush(CaptionBottomColor), New RectangleF(0, bottom, ClientSize.Width, CaptionFontBelow.Height), New StringFormat With {.Alignment = CaptionBottomAlignment})
            End If
            If ShowText AndAlso ShowTextLocation <> HRTextPositions.None Then
                bottom -= Font.Height
                g.DrawString(data, Font, New SolidBrush(TextFontColor), New RectangleF(0, bottom, ClientSize.Width, Font.Height), New StringFormat With {.Alignment = StringAlignment.Center})
            End If
            Dim units As Single = 0
            For Each w As Single In Bars()
                units += w + 1
            Next
            Using brush As New SolidBrush(ForeColor)
                For Each r As RectangleF In BarRects(2, top, (ClientSize.Width - 4) / units, Math.Max(1, bottom - top))
                    g.FillRectangle(brush, r)
                Next
            End Using
        End Sub
    End Class
End Namespace
