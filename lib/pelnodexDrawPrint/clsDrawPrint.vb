Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Namespace pelnodexDrawPrint
    ''' <summary>
    ''' Draws a form (receipt, slip) on one page laid out as a grid of cols x rows cells: boxes, lines,
    ''' text in a cell and pictures. The page is a printer page (Set_Position) or a bitmap (Set_Position_Bmp).
    ''' Units on the page are 1/100 inch; Font and Pen set the current font and pen.
    ''' </summary>
    Public Class clsDrawPrint
        Public Enum KindOfPrintPage
            Print
        End Enum

        Private g As Graphics
        Private area As RectangleF
        Private cw As Single, ch As Single
        Private curFont As Drawing.Font = New Drawing.Font(FontName("돋움체"), 9)
        Private curPen As Drawing.Pen = New Drawing.Pen(Color.Black, 1)
        Private _bmp As Bitmap
        ' Mono's printer Graphics draws text 100/72 too large and too far from the origin; this undoes it.
        Private textScale As Single = 1

        Public ReadOnly Property Bmp As Bitmap
            Get
                Return _bmp
            End Get
        End Property

        ''' <summary>Maps the printable part of the page to the grid; leftOff/topOff move it in mm.</summary>
        Public Sub Set_Position(e As PrintPageEventArgs, cols As Integer, rows As Integer, Optional leftOff As Single = 0, Optional topOff As Single = 0)
            Dim ps As PageSettings = e.PageSettings
            g = e.Graphics
            textScale = If(Type.GetType("Mono.Runtime") Is Nothing, 1, 0.72F)
            Grid(e.PageBounds.Width - ps.HardMarginX * 2, e.PageBounds.Height - ps.HardMarginY * 2, cols, rows, leftOff, topOff)
        End Sub

        ''' <summary>A new white A4 bitmap (100 dpi, landscape when asked) as the page; Bmp returns it.</summary>
        Public Sub Set_Position_Bmp(kind As KindOfPrintPage, cols As Integer, rows As Integer, Optional landscape As Boolean = False)
            _bmp = If(landscape, New Bitmap(1169, 827), New Bitmap(827, 1169))
            _bmp.SetResolution(100, 100)
            g = Graphics.FromImage(_bmp)
            textScale = 1
            g.Clear(Color.White)
            g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
            Grid(_bmp.Width, _bmp.Height, cols, rows, 0, 0)
        End Sub

        Private Sub Grid(w As Single, h As Single, cols As Integer, rows As Integer, leftOff As Single, topOff As Single)
            area = New RectangleF(leftOff * 100 / 25.4F, topOff * 100 / 25.4F, w, h)
            cw = w / cols : ch = h / rows
        End Sub

        Private Function PX(x As Single) As Single
            Return area.Left + x * cw
        End Function
        Private Function PY(y As Single) As Single
            Return area.Top + y * ch
        End Function

        ''' <summary>The current font. A Windows family that is not installed (돋움체, 굴림...) is drawn with Nanum.</summary>
        Public Sub Font(name As String, size As Single, Optional style As FontStyle = FontStyle.Regular, Optional unit As GraphicsUnit = GraphicsUnit.Point, Optional gdiCharSet As Byte = 1, Optional vertical As Boolean = False)
            curFont = New Drawing.Font(FontName(name), size, style, unit, gdiCharSet, vertical)
        End Sub

        Private Shared ReadOnly installed As New HashSet(Of String)(Drawing.FontFamily.Families.Select(Function(f) f.Name))

        Friend Shared Function FontName(name As String) As String
            If installed.Contains(name) Then Return name
            Return If(name.EndsWith("체"), "NanumGothicCoding", "NanumGothic")
        End Function

        ''' <summary>The current pen: brush colour (Nothing = black), width in 1/100 inch, dash style and pattern.</summary>
        Public Sub Pen(brush As Brush, width As Single, style As DashStyle, Optional pattern As Single() = Nothing)
            Dim c As Color = If(TypeOf brush Is SolidBrush, CType(brush, SolidBrush).Color, Color.Black)
            curPen = New Drawing.Pen(c, width) With {.DashStyle = style}
            If style = DashStyle.Custom AndAlso pattern IsNot Nothing Then curPen.DashPattern = pattern
        End Sub

        ''' <summary>A box from grid point (x1, y1) to (x2, y2); equal x or equal y draws a line.</summary>
        Public Sub myDrawBox(x1 As Single, y1 As Single, x2 As Single, y2 As Single)
            If x1 = x2 OrElse y1 = y2 Then
                g.DrawLine(curPen, PX(x1), PY(y1), PX(x2), PY(y2))
            Else
                g.DrawRectangle(curPen, Math.Min(PX(x1), PX(x2)), Math.Min(PY(y1), PY(y2)), Math.Abs(PX(x2) - PX(x1)), Math.Abs(PY(y2) - PY(y1)))
            End If
        End Sub

        ''' <summary>
        ''' Text in the cell top..bottom x left..right. align L/C/R; wrapLen breaks lines after that many
        ''' characters (0: as given); padding in 1/100 inch from the sides; brush (Nothing = black);
        ''' fit -1 shrinks the font until the text fits the width; ratio places the text vertically
        ''' (0 top, 0.5 middle, 1 bottom).
        ''' </summary>
        Public Sub myText_ForVB(text As String, top As Single, bottom As Single, left As Single, right As Single, Optional align As String = "L", Optional wrapLen As Integer = 0, Optional padding As Integer = 0, Optional brush As Brush = Nothing, Optional fit As Integer = 0, Optional underline As Boolean = False, Optional ratio As Single = 0.45F)
            DrawText(text, RectangleF.FromLTRB(PX(left), PY(top), PX(right), PY(bottom)), align, wrapLen, padding, brush, fit, underline, ratio, False)
        End Sub

        ''' <summary>As myText_ForVB, clipped to the cell.</summary>
        Public Sub myCelText_ForVB(text As String, top As Single, bottom As Single, left As Single, right As Single, Optional align As String = "L", Optional wrapLen As Integer = 0, Optional padding As Integer = 0, Optional brush As Brush = Nothing, Optional fit As Integer = 0, Optional underline As Boolean = False, Optional ratio As Single = 0.45F)
            DrawText(text, RectangleF.FromLTRB(PX(left), PY(top), PX(right), PY(bottom)), align, wrapLen, padding, brush, fit, underline, ratio, True)
        End Sub

        ''' <summary>As myCelText_ForVB with the corners in x, y order.</summary>
        Public Sub myCelText(text As String, x1 As Single, y1 As Single, x2 As Single, y2 As Single, Optional align As String = "L", Optional wrapLen As Integer = 0, Optional padding As Integer = 0, Optional brush As Brush = Nothing, Optional fit As Integer = 0, Optional underline As Boolean = False, Optional ratio As Single = 0.45F)
            myCelText_ForVB(text, y1, y2, x1, x2, align, wrapLen, padding, brush, fit, underline, ratio)
        End Sub

        Private Sub DrawText(text As String, r As RectangleF, align As String, wrapLen As Integer, padding As Integer, brush As Brush, fit As Integer, underline As Boolean, ratio As Single, clip As Boolean)
            text = If(text, "")
            If wrapLen > 0 Then
                text = String.Join(vbCrLf, text.Replace(vbCrLf, vbLf).Split(CChar(vbLf)).SelectMany(
                    Function(l) If(l.Length = 0, {""}, Enumerable.Range(0, (l.Length + wrapLen - 1) \ wrapLen).Select(Function(i) Mid(l, i * wrapLen + 1, wrapLen)))))
            End If
            r.Inflate(-padding, 0)
            Dim f As Drawing.Font = curFont
            If underline Then f = New Drawing.Font(f, f.Style Or FontStyle.Underline)
            Dim sz As SizeF = g.MeasureString(text, f)
            Do While fit = -1 AndAlso sz.Width > r.Width AndAlso f.Size > 4
                f = New Drawing.Font(f.FontFamily, f.Size * 0.9F, f.Style, f.Unit, f.GdiCharSet, f.GdiVerticalFont)
                sz = g.MeasureString(text, f)
            Loop
            Dim x As Single
            Select Case UCase(Trim(align))
                Case "C" : x = r.Left + (r.Width - sz.Width) / 2
                Case "R" : x = r.Right - sz.Width
                Case Else : x = r.Left
            End Select
            Dim y As Single = r.Top + (r.Height - sz.Height) * ratio
            Dim saved As GraphicsState = g.Save()
            If clip Then g.SetClip(r)
            g.ScaleTransform(textScale, textScale)
            g.DrawString(text, f, If(brush, Brushes.Black), x, y)
            g.Restore(saved)
        End Sub

        ''' <summary>A picture stretched to the cell (x1, y1)-(x2, y2); dx1..dy2 move its edges in 0.1 mm.</summary>
        Public Sub myDrawPic(img As Image, x1 As Single, y1 As Single, x2 As Single, y2 As Single, Optional dx1 As Single = 0, Optional dy1 As Single = 0, Optional dx2 As Single = 0, Optional dy2 As Single = 0)
            If img Is Nothing Then Exit Sub
            Const u As Single = 100 / 254.0F
            g.DrawImage(img, RectangleF.FromLTRB(PX(x1) + dx1 * u, PY(y1) + dy1 * u, PX(x2) + dx2 * u, PY(y2) + dy2 * u))
        End Sub
    End Class
End Namespace
