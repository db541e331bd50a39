' Stand-in for the DevExpress printing system: a plain renderer of the report model into page images, the
' ReportPrintTool that shows them in a preview window or (no printer here) writes them as PNG files into the
' folder "Print" next to the program. Not the real DevExpress printing system.
'
' Units: every length is turned into hundredths of an inch ("u"); each control's values are read in its own
' Dpi (100: hundredths of an inch, 254: tenths of a millimetre). A page is drawn on a bitmap that counts
' 100 dots per inch (so a point-sized font measures in u) under a scale transform to the output dpi.
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraPrinting

Namespace DevExpress.XtraReports.UI
    Public Class ReportPrintTool
        Implements IDisposable

        Public ReadOnly Property Report As XtraReport

        Public Sub New(report As XtraReport)
            Me.Report = report
        End Sub

        ''' <summary>Opens a plain window that shows the rendered pages one below the other.</summary>
        Public Sub ShowPreview()
            Report.CreateDocument(100)
            Dim frm As New Form With {.Text = If(Report.DisplayName, Report.GetType().Name),
                                      .StartPosition = FormStartPosition.CenterScreen}
            Dim pnl As New Panel With {.Dock = DockStyle.Fill, .AutoScroll = True, .BackColor = Color.DimGray}
            Dim y = 10
            For Each page In Report.PageImages
                pnl.Controls.Add(New PictureBox With {.Image = page, .Size = page.Size, .Location = New Point(10, y)})
                y += page.Height + 10
            Next
            frm.Controls.Add(pnl)
            Dim w = If(Report.PageImages.Count > 0, Report.PageImages(0).Width, 850)
            frm.ClientSize = New Size(w + 20 + SystemInformation.VerticalScrollBarWidth,
                                      Math.Min(y, Screen.PrimaryScreen.WorkingArea.Height - 60))
            frm.Show()
        End Sub

        ''' <summary>No printer here: writes the pages as Print\[ReportClass]_yyyyMMdd_HHmmss_p[n].png.</summary>
        Public Sub Print()
            Report.CreateDocument(150)
            Dim folder = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Print")
            IO.Directory.CreateDirectory(folder)
            Dim stem = IO.Path.Combine(folder, Report.GetType().Name & "_" & DateTime.Now.ToString("yyyyMMdd_HHmmss"))
            Dim name = stem, n = 1
            While IO.File.Exists(name & "_p1.png")
                n += 1 : name = stem & "_" & n
            End While
            For i = 0 To Report.PageImages.Count - 1
                Report.PageImages(i).Save(name & "_p" & (i + 1) & ".png", ImageFormat.Png)
                Report.PageImages(i).Dispose()
            Next
            Report.PageImages.Clear()
        End Sub

        ''' <summary>The tool holds nothing of its own: Print releases the pages, and the report is the caller's.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Friend Module ReportRenderer
        ''' <summary>A drawable part of a band: its box relative to the band (u) and how to draw it.</summary>
        Private Class Piece
            Public Box As RectangleF
            Public Draw As Action(Of Graphics, RectangleF, Integer, Integer)
            ''' <summary>For a grid row: the grid's header, drawn again above it when the row starts a page.</summary>
            Public Header As Piece
        End Class

        Private Class Placed
            Public Piece As Piece
            Public Box As RectangleF
        End Class

        Private ReadOnly fontCache As New Dictionary(Of String, Font)
        Private ReadOnly reportFont As New Font("Times New Roman", 9.75!), defaultGridFont As New Font("Tahoma", 8.25!)
        Private fillPass As Boolean
        Private installed As HashSet(Of String)

        Friend Function Render(report As XtraReport, dpi As Integer) As List(Of Bitmap)
            Dim k = 100.0! / report.Dpi
            Dim pageW = report.PageWidth * k, pageH = report.PageHeight * k
            Dim mL = report.Margins.Left * k, mT = report.Margins.Top * k, mB = report.Margins.Bottom * k
            Dim contentH = pageH - mT - mB

            Dim topBand = report.Bands.OfType(Of TopMarginBand).FirstOrDefault(Function(b) b.Visible)
            Dim bottomBand = report.Bands.OfType(Of BottomMarginBand).FirstOrDefault(Function(b) b.Visible)
            Dim body As New List(Of Band)
            For Each b In report.Bands.OfType(Of Band)()
                If TypeOf b Is TopMarginBand OrElse TypeOf b Is BottomMarginBand OrElse Not b.Visible Then Continue For
                body.Add(b)
                body.AddRange(b.SubBands.Where(Function(s) s.Visible))
            Next

            ' Lay the body bands out over pages.
            Dim pages As New List(Of List(Of Placed)) From {New List(Of Placed)}
            Dim y = 0.0!
            For Each b In body
                Dim pieces = BandPieces(b)
                Dim bandH = Math.Max(b.HeightF * 100 / b.Dpi, If(pieces.Count = 0, 0, pieces.Max(Function(p) p.Box.Bottom)))
                If b.KeepTogether AndAlso y > 0 AndAlso y + bandH > contentH AndAlso bandH <= contentH Then
                    pages.Add(New List(Of Placed)) : y = 0
                End If
                Dim delta = y
                For Each p In pieces
                    Dim py = p.Box.Y + delta
                    If py > 0 AndAlso py + p.Box.Height > contentH Then
                        pages.Add(New List(Of Placed))
                        delta = -p.Box.Y : py = 0
                        If p.Header IsNot Nothing Then
                            pages.Last().Add(New Placed With {.Piece = p.Header, .Box = New RectangleF(mL + p.Header.Box.X, mT, p.Header.Box.Width, p.Header.Box.Height)})
                            delta += p.Header.Box.Height : py = p.Header.Box.Height
                        End If
                    End If
                    pages.Last().Add(New Placed With {.Piece = p, .Box = New RectangleF(mL + p.Box.X, mT + py, p.Box.Width, p.Box.Height)})
                Next
                y = delta + bandH
            Next

            Dim images As New List(Of Bitmap)
            For i = 0 To pages.Count - 1
                Dim bmp As New Bitmap(CInt(pageW * dpi / 100), CInt(pageH * dpi / 100))
                bmp.SetResolution(100, 100)
                Using g = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    g.PageUnit = GraphicsUnit.Pixel
                    g.ScaleTransform(dpi / 100.0!, dpi / 100.0!)
                    g.TextRenderingHint = TextRenderingHint.AntiAlias
                    Dim all = pages(i).ToList()
                    If topBand IsNot Nothing Then all.AddRange(BandPieces(topBand).Select(Function(p) New Placed With {.Piece = p, .Box = Offset(p.Box, mL, 0)}))
                    If bottomBand IsNot Nothing Then all.AddRange(BandPieces(bottomBand).Select(Function(p) New Placed With {.Piece = p, .Box = Offset(p.Box, mL, pageH - mB)}))
                    ' Backgrounds first, then texts and borders, so no box covers its neighbour's border.
                    For Each fillPass In {True, False}
                        ReportRenderer.fillPass = fillPass
                        For Each pl In all
                            pl.Piece.Draw(g, pl.Box, i + 1, pages.Count)
                        Next
                    Next
                End Using
                bmp.SetResolution(dpi, dpi)
                images.Add(bmp)
            Next
            Return images
        End Function

        Private Function Offset(r As RectangleF, dx As Single, dy As Single) As RectangleF
            Return New RectangleF(r.X + dx, r.Y + dy, r.Width, r.Height)
        End Function

        Private Function BoxOf(c As XRControl) As RectangleF
            Dim k = 100.0! / c.Dpi
            Return New RectangleF(c.LocationFloat.X * k, c.LocationFloat.Y * k, c.SizeF.Width * k, c.SizeF.Height * k)
        End Function

        Private Function BandPieces(b As Band) As List(Of Piece)
            Dim list As New List(Of Piece)
            For Each c In b.Controls.Where(Function(x) x.Visible)
                Dim container = TryCast(c, WinControlContainer)
                If container IsNot Nothing AndAlso TypeOf container.WinControl Is DevExpress.XtraGrid.GridControl Then
                    list.AddRange(GridPieces(BoxOf(c), DirectCast(container.WinControl, DevExpress.XtraGrid.GridControl)))
                Else
                    Dim ctl = c
                    list.Add(New Piece With {.Box = BoxOf(c), .Draw = Sub(g, r, pn, pc) DrawControl(g, ctl, r, pn, pc)})
                End If
            Next
            Return list.OrderBy(Function(p) p.Box.Y).ToList()
        End Function

        ' ---- appearance ----------------------------------------------------------------------------

        Private Function EffFont(c As XRControl) As Font
            Dim f = c.Resolve(Function(s) s.Font, Function(v) v IsNot Nothing, Function(p) p.UseFont, True, Nothing)
            Return DrawFont(If(f, reportFont))
        End Function

        Private Function EffColor(c As XRControl, pick As Func(Of XRControlStyle, Color), use As Func(Of StylePriority, Boolean), inherit As Boolean, fallback As Color) As Color
            Return c.Resolve(pick, Function(v) Not v.IsEmpty, use, inherit, fallback)
        End Function

        ''' <summary>A font that can be drawn here: a family that is not installed becomes NanumGothic (it has Hangul).</summary>
        Private Function DrawFont(f As Font) As Font
            If installed Is Nothing Then
                Using fc As New InstalledFontCollection()
                    installed = New HashSet(Of String)(fc.Families.Select(Function(x) x.Name), StringComparer.OrdinalIgnoreCase)
                End Using
            End If
            Dim family = If(f.OriginalFontName, f.Name)
            If installed.Contains(family) OrElse Not installed.Contains("NanumGothic") Then Return f
            Dim key = f.Size & "|" & CInt(f.Style) & "|" & CInt(f.Unit)
            If Not fontCache.ContainsKey(key) Then fontCache(key) = New Font("NanumGothic", f.Size, f.Style, f.Unit)
            Return fontCache(key)
        End Function

        ''' <summary>Alignment of a box's text; a text without spaces is kept on one line.</summary>
        Private Function Format(a As TextAlignment, text As String) As StringFormat
            Dim sf As New StringFormat(StringFormat.GenericTypographic)
            If Not text.Any(AddressOf Char.IsWhiteSpace) Then sf.FormatFlags = sf.FormatFlags Or StringFormatFlags.NoWrap
            Dim v = CInt(a)
            sf.Alignment = If((v And (1 Or 16 Or 256)) <> 0, StringAlignment.Near, If((v And (2 Or 32 Or 512)) <> 0, StringAlignment.Center, StringAlignment.Far))
            sf.LineAlignment = If(v < 16, StringAlignment.Near, If(v < 256, StringAlignment.Center, StringAlignment.Far))
            Return sf
        End Function

        Private Sub DrawBorders(g As Graphics, r As RectangleF, sides As BorderSide, color As Color, width As Single)
            If sides = BorderSide.None OrElse width <= 0 Then Return
            Using pen As New Pen(color, width * 100 / 96)
                If sides.HasFlag(BorderSide.Left) Then g.DrawLine(pen, r.Left, r.Top, r.Left, r.Bottom)
                If sides.HasFlag(BorderSide.Top) Then g.DrawLine(pen, r.Left, r.Top, r.Right, r.Top)
                If sides.HasFlag(BorderSide.Right) Then g.DrawLine(pen, r.Right, r.Top, r.Right, r.Bottom)
                If sides.HasFlag(BorderSide.Bottom) Then g.DrawLine(pen, r.Left, r.Bottom, r.Right, r.Bottom)
            End Using
        End Sub

        Private Sub Fill(g As Graphics, r As RectangleF, color As Color)
            If color.IsEmpty OrElse color.A = 0 Then Return
            Using br As New SolidBrush(color)
                g.FillRectangle(br, r)
            End Using
        End Sub

        ''' <summary>Background, text in the padded box with font, colour and alignment, then borders.</summary>
        Private Sub DrawTextBox(g As Graphics, c As XRControl, r As RectangleF, text As String)
            If fillPass Then
                Fill(g, r, EffColor(c, Function(s) s.BackColor, Function(p) p.UseBackColor, False, Color.Empty))
                Return
            End If
            If Not String.IsNullOrEmpty(text) Then
                Dim pad = c.Resolve(Function(s) s.Padding, Function(v) v.HasValue, Function(p) p.UsePadding, True, New PaddingInfo?(New PaddingInfo(0, 0, 0, 0, 100))).Value
                Dim pk = 100.0! / If(pad.Dpi > 0, pad.Dpi, c.Dpi)
                Dim inner As New RectangleF(r.X + pad.Left * pk, r.Y + pad.Top * pk, r.Width - (pad.Left + pad.Right) * pk, r.Height - (pad.Top + pad.Bottom) * pk)
                Dim align = c.Resolve(Function(s) s.TextAlignment, Function(v) v.HasValue, Function(p) p.UseTextAlignment, True, New TextAlignment?(TextAlignment.TopLeft)).Value
                Using br As New SolidBrush(EffColor(c, Function(s) s.ForeColor, Function(p) p.UseForeColor, True, Color.Black)),
                      sf = Format(align, text)
                    g.DrawString(text, EffFont(c), br, inner, sf)
                End Using
            End If
            Dim sides = c.Resolve(Function(s) s.Borders, Function(v) v.HasValue, Function(p) p.UseBorders, True, New BorderSide?(BorderSide.None)).Value
            Dim bw = c.Resolve(Function(s) s.BorderWidth, Function(v) v.HasValue, Function(p) p.UseBorderWidth, True, New Single?(1.0!)).Value
            DrawBorders(g, r, sides, EffColor(c, Function(s) s.BorderColor, Function(p) p.UseBorderColor, True, Color.Black), bw)
        End Sub

        Private Sub DrawControl(g As Graphics, c As XRControl, r As RectangleF, pageNo As Integer, pageCount As Integer)
            Select Case True
                Case TypeOf c Is XRTable
                    If fillPass Then Fill(g, r, EffColor(c, Function(s) s.BackColor, Function(p) p.UseBackColor, False, Color.Empty))
                    Dim rows = c.Controls.OfType(Of XRTableRow)().Where(Function(x) x.Visible).ToList()
                    Dim rowSum = rows.Sum(Function(x) x.Weight), top = r.Y
                    For Each row In rows
                        Dim rh = CSng(r.Height * row.Weight / rowSum)
                        Dim rr As New RectangleF(r.X, top, r.Width, rh)
                        If fillPass Then Fill(g, rr, EffColor(row, Function(s) s.BackColor, Function(p) p.UseBackColor, False, Color.Empty))
                        Dim cells = row.Controls.OfType(Of XRTableCell)().Where(Function(x) x.Visible).ToList()
                        Dim cellSum = cells.Sum(Function(x) x.Weight), left = r.X
                        For Each cell In cells
                            Dim cw = CSng(r.Width * cell.Weight / cellSum)
                            DrawTextBox(g, cell, New RectangleF(left, top, cw, rh), cell.Text)
                            left += cw
                        Next
                        top += rh
                    Next
                Case TypeOf c Is XRShape
                    If fillPass Then
                        Fill(g, r, DirectCast(c, XRShape).FillColor)
                        Return
                    End If
                    Using pen As New Pen(EffColor(c, Function(s) s.ForeColor, Function(p) p.UseForeColor, True, Color.Black), 1)
                        g.DrawRectangle(pen, r.X, r.Y, r.Width, r.Height)
                    End Using
                Case TypeOf c Is XRPageInfo
                    DrawTextBox(g, c, r, pageNo & " / " & pageCount)
                Case TypeOf c Is XRChart
                    DrawTextBox(g, c, r, "")
                    If Not fillPass Then DrawChart(g, DirectCast(c, XRChart), r)
                Case TypeOf c Is XRLabel
                    DrawTextBox(g, c, r, c.Text)
                Case Else
                    DrawTextBox(g, c, r, "")
            End Select
        End Sub

        ' ---- chart: each series' points as bars, value above, argument below ------------------------

        Private ReadOnly chartFont As New Font("NanumGothic", 7.0!)
        Private ReadOnly palette As Color() = {Color.SteelBlue, Color.IndianRed, Color.OliveDrab, Color.DarkOrange, Color.MediumPurple}

        Private Sub DrawChart(g As Graphics, chart As XRChart, r As RectangleF)
            Dim series = chart.Series.Where(Function(s) s.Points.Count > 0).ToList()
            If series.Count = 0 Then Return
            Dim small = DrawFont(chartFont)
            Dim seriesColor = Function(i As Integer) If(series(i).View IsNot Nothing AndAlso Not series(i).View.Color.IsEmpty, series(i).View.Color, palette(i Mod palette.Length))
            Dim area = RectangleF.Inflate(r, -8, -8)
            Dim lineH = small.GetHeight(100) + 2

            If chart.Legend.Visibility <> DevExpress.Utils.DefaultBoolean.False Then
                Dim x = area.X
                For i = 0 To series.Count - 1
                    Using br As New SolidBrush(seriesColor(i))
                        g.FillRectangle(br, x, area.Y + 2, 15, lineH - 4)
                    End Using
                    g.DrawString(series(i).Name, small, Brushes.Black, x + 18, area.Y)
                    x += 24 + g.MeasureString(series(i).Name, small).Width
                Next
                area = New RectangleF(area.X, area.Y + lineH + 2, area.Width, area.Height - lineH - 2)
            End If

            Dim args = series.SelectMany(Function(s) s.Points.Select(Function(p) p.Argument)).Distinct().ToList()
            Dim maxV = series.SelectMany(Function(s) s.Points.Select(Function(p) p.Value)).DefaultIfEmpty(0).Max()
            Dim rangeMax As Double
            If chart.Diagram IsNot Nothing AndAlso Not chart.Diagram.AxisY.WholeRange.Auto AndAlso
               Double.TryParse(chart.Diagram.AxisY.WholeRange.MaxValueSerializable, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, rangeMax) Then
                maxV = Math.Max(maxV, rangeMax)
            End If
            If maxV <= 0 Then maxV = 1
            Dim plot As New RectangleF(area.X + 30, area.Y + lineH, area.Width - 34, area.Height - 2 * lineH - 2)
            Dim xy = TryCast(chart.Diagram, XYDiagram)
            If xy IsNot Nothing Then Fill(g, plot, xy.DefaultPane.BackColor)
            g.DrawLine(Pens.Black, plot.Left, plot.Top, plot.Left, plot.Bottom)
            g.DrawLine(Pens.Black, plot.Left, plot.Bottom, plot.Right, plot.Bottom)
            Using sfR As New StringFormat With {.Alignment = StringAlignment.Far, .LineAlignment = StringAlignment.Center},
                  sfC As New StringFormat With {.Alignment = StringAlignment.Center}
                g.DrawString(FormatNumber(maxV), small, Brushes.Black, New RectangleF(area.X, plot.Top - lineH / 2, 28, lineH), sfR)
                g.DrawString("0", small, Brushes.Black, New RectangleF(area.X, plot.Bottom - lineH / 2, 28, lineH), sfR)
                Dim groupW = plot.Width / args.Count
                Dim barW = groupW * 0.8! / series.Count
                For a = 0 To args.Count - 1
                    Dim gx = plot.X + a * groupW
                    g.DrawString(args(a), small, Brushes.Black, New RectangleF(gx, plot.Bottom + 1, groupW, lineH), sfC)
                    For i = 0 To series.Count - 1
                        Dim pt = series(i).Points.FirstOrDefault(Function(p) p.Argument = args(a))
                        If pt Is Nothing Then Continue For
                        Dim h = CSng(Math.Max(0, pt.Value) / maxV * plot.Height)
                        Dim bx = gx + groupW * 0.1! + i * barW
                        Fill(g, New RectangleF(bx, plot.Bottom - h, barW, h), If(pt.Color.IsEmpty, seriesColor(i), pt.Color))
                        g.DrawString(FormatNumber(pt.Value), small, Brushes.Black, New RectangleF(bx - 10, plot.Bottom - h - lineH, barW + 20, lineH), sfC)
                    Next
                Next
            End Using
        End Sub

        Private Function FormatNumber(v As Double) As String
            Return Math.Round(v, 1).ToString()
        End Function

        ' ---- hosted banded grid: band captions, column headers, one piece per DataSource row ------------

        Private ReadOnly headerBack As Color = Color.FromArgb(221, 221, 221)
        Private ReadOnly gridLine As Color = Color.FromArgb(150, 150, 150)

        Private Function VisibleColumns(b As GridBand) As List(Of BandedGridColumn)
            If b.Children.Count > 0 Then Return VisibleBands(b.Children).SelectMany(Function(x) VisibleColumns(x)).ToList()
            Return b.Columns.Where(Function(c) c.Visible).ToList()
        End Function

        Private Function VisibleBands(bands As IEnumerable(Of GridBand)) As List(Of GridBand)
            Return bands.Where(Function(b) b.Visible AndAlso VisibleColumns(b).Count > 0).OrderBy(Function(b) b.VisibleIndex).ToList()
        End Function

        Private Function Depth(bands As IEnumerable(Of GridBand)) As Integer
            Dim vis = VisibleBands(bands)
            Return If(vis.Count = 0, 0, 1 + vis.Max(Function(b) Depth(b.Children)))
        End Function

        Private Sub DrawCell(g As Graphics, r As RectangleF, text As String, ap As DevExpress.Utils.AppearanceObject, back As Color, align As StringAlignment)
            If fillPass Then
                Fill(g, r, If(ap.Options.UseBackColor AndAlso Not ap.BackColor.IsEmpty, ap.BackColor, back))
                Return
            End If
            If Not String.IsNullOrEmpty(text) Then
                Dim h = ap.TextOptions.HAlignment
                Dim sf As New StringFormat With {.LineAlignment = StringAlignment.Center,
                    .Alignment = If(h = DevExpress.Utils.HorzAlignment.Near, StringAlignment.Near, If(h = DevExpress.Utils.HorzAlignment.Center, StringAlignment.Center, If(h = DevExpress.Utils.HorzAlignment.Far, StringAlignment.Far, align)))}
                ' A word wider than its cell is drawn smaller on one line, so it stays readable.
                Dim font = GridFont(ap), inner = RectangleF.Inflate(r, -2, 0)
                If Not text.Any(AddressOf Char.IsWhiteSpace) Then
                    sf.FormatFlags = StringFormatFlags.NoWrap
                    Dim w = g.MeasureString(text, font, New PointF(0, 0), StringFormat.GenericTypographic).Width
                    If w > inner.Width Then font = New Font(font.FontFamily, Math.Max(5.0!, font.Size * inner.Width / w), font.Style)
                End If
                Using br As New SolidBrush(If(ap.Options.UseForeColor AndAlso Not ap.ForeColor.IsEmpty, ap.ForeColor, Color.Black))
                    g.DrawString(text, font, br, inner, sf)
                End Using
            End If
            Using pen As New Pen(If(ap.Options.UseBorderColor AndAlso Not ap.BorderColor.IsEmpty, ap.BorderColor, gridLine), 1)
                g.DrawRectangle(pen, r.X, r.Y, r.Width, r.Height)
            End Using
        End Sub

        Private Function GridFont(ap As DevExpress.Utils.AppearanceObject) As Font
            Return DrawFont(If(ap.Options.UseFont AndAlso ap.Font IsNot Nothing, ap.Font, defaultGridFont))
        End Function

        Private Function GridPieces(box As RectangleF, grid As DevExpress.XtraGrid.GridControl) As List(Of Piece)
            Dim view = TryCast(grid.MainView, BandedGridView)
            Dim pieces As New List(Of Piece)
            If view Is Nothing Then Return pieces
            Dim top = VisibleBands(view.Bands)
            Dim cols = top.SelectMany(Function(b) VisibleColumns(b)).ToList()
            Dim natural = cols.Sum(Function(c) c.Width * 100.0! / 96)
            Dim k = If(natural > box.Width AndAlso natural > 0, box.Width / natural, 1.0!) * 100.0! / 96
            Dim widthOf = Function(c As BandedGridColumn) c.Width * k
            Dim lineH = cols.Select(Function(c) GridFont(c.AppearanceHeader).GetHeight(100)).DefaultIfEmpty(12).Max() + 6
            Dim levels = Depth(view.Bands)
            Dim headH = (levels + 1) * lineH
            Dim totalW = cols.Sum(widthOf)

            ' Header: a band's caption spans its columns; a band without children reaches down to the column
            ' headers; a band that hides its caption leaves that room to what lies under it.
            Dim drawBand As Action(Of Graphics, GridBand, Single, Single, Single) = Nothing
            drawBand = Sub(g, b, x, y, y0)
                           Dim w = VisibleColumns(b).Sum(widthOf)
                           Dim kids = VisibleBands(b.Children)
                           Dim capH = If(kids.Count > 0, lineH, y0 + levels * lineH - y)
                           If b.OptionsBand.ShowCaption Then
                               DrawCell(g, New RectangleF(x, y, w, capH), b.Caption, b.AppearanceHeader, headerBack, StringAlignment.Center)
                               y += capH
                           End If
                           If kids.Count > 0 Then
                               For Each kid In kids
                                   drawBand(g, kid, x, y, y0)
                                   x += VisibleColumns(kid).Sum(widthOf)
                               Next
                           Else
                               For Each c In VisibleColumns(b)
                                   DrawCell(g, New RectangleF(x, y, widthOf(c), y0 + headH - y), c.Caption, c.AppearanceHeader, headerBack, StringAlignment.Center)
                                   x += widthOf(c)
                               Next
                           End If
                       End Sub
            Dim header = New Piece With {.Box = New RectangleF(box.X, box.Y, totalW, headH),
                .Draw = Sub(g, r, pn, pc)
                            Dim x = r.X
                            For Each b In top
                                drawBand(g, b, x, r.Y, r.Y)
                                x += VisibleColumns(b).Sum(widthOf)
                            Next
                        End Sub}
            pieces.Add(header)

            ' Rows: each cell's appearance starts from its column's and goes through RowCellStyle.
            If grid.DataSource Is Nothing Then Return pieces
            Dim list = ListBindingHelper.GetList(grid.DataSource, "")
            Dim rows = TryCast(list, IList)
            If rows Is Nothing Then Return pieces
            Dim props = ListBindingHelper.GetListItemProperties(list)
            Dim rowH = cols.Select(Function(c) GridFont(c.AppearanceCell).GetHeight(100)).DefaultIfEmpty(12).Max() + 6
            For i = 0 To rows.Count - 1
                Dim cells As New List(Of Tuple(Of Single, String, DevExpress.Utils.AppearanceObject, StringAlignment))
                Dim cx = 0.0!
                For Each c In cols
                    Dim prop = props.Find(c.FieldName, True)
                    Dim value = If(prop Is Nothing, Nothing, prop.GetValue(rows(i)))
                    Dim ap = CopyAppearance(c.AppearanceCell)
                    view.RaiseRowCellStyle(New DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs(i, c, value, ap))
                    Dim numeric = TypeOf value Is Double OrElse TypeOf value Is Integer OrElse TypeOf value Is Decimal OrElse TypeOf value Is Single OrElse TypeOf value Is Long OrElse TypeOf value Is Short
                    cells.Add(Tuple.Create(widthOf(c), If(IsDBNull(value), "", Convert.ToString(value)), ap, If(numeric, StringAlignment.Far, StringAlignment.Near)))
                Next
                pieces.Add(New Piece With {.Box = New RectangleF(box.X, box.Y + headH + i * rowH, totalW, rowH), .Header = header,
                    .Draw = Sub(g, r, pn, pc)
                                Dim x = r.X
                                For Each cell In cells
                                    DrawCell(g, New RectangleF(x, r.Y, cell.Item1, r.Height), cell.Item2, cell.Item3, Color.White, cell.Item4)
                                    x += cell.Item1
                                Next
                            End Sub})
            Next
            Return pieces
        End Function

        Private Function CopyAppearance(src As DevExpress.Utils.AppearanceObject) As DevExpress.Utils.AppearanceObject
            Dim ap As New DevExpress.Utils.AppearanceObject
            If src.Options.UseBackColor Then ap.BackColor = src.BackColor
            If src.Options.UseForeColor Then ap.ForeColor = src.ForeColor
            If src.Options.UseBorderColor Then ap.BorderColor = src.BorderColor
            If src.Options.UseFont Then ap.Font = src.Font
            ap.TextOptions.HAlignment = src.TextOptions.HAlignment
            Return ap
        End Function
    End Module
End Namespace
