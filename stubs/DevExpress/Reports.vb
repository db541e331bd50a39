' Stand-in for the DevExpress XtraReports report model (DevExpress.XtraReports.UI). Not the real DevExpress
' reporting library: the report, its bands and controls hold what the designers and the code set; making the
' document (CreateDocument, also done by ReportPrintTool) raises BeforePrint and renders plain page images
' (Render.vb).
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting

Namespace DevExpress.XtraReports
    ''' <summary>
    ''' Holds a tree of report, bands, sub-bands and controls in which OwnedCollection sets each
    ''' added item's Parent, so RootReport can climb Parent links up to the XtraReport. Appearance
    ''' comes from Resolve, which takes the value from the report's StyleSheet entry named by
    ''' StyleName when StylePriority allows, else from the control's own style, else from its
    ''' parent. CreateDocument raises the report's BeforePrint, then replaces PageImages with the
    ''' bitmaps that ReportRenderer.Render returns.
    ''' </summary>
    Public Enum ScriptLanguage
        CSharp = 0
        VisualBasic = 1
        JScript = 2
    End Enum
End Namespace

Namespace DevExpress.XtraReports.UI
    Public Enum ReportUnit
        HundredthsOfAnInch = 0
        TenthsOfAMillimeter = 1
        Pixels = 2
    End Enum

    ''' <summary>Which of a control's own values give way to its style (True: the style's value wins).</summary>
    Public Class StylePriority
        Public Property UseBackColor As Boolean = True
        Public Property UseBorderColor As Boolean = True
        Public Property UseBorderDashStyle As Boolean = True
        Public Property UseBorders As Boolean = True
        Public Property UseBorderWidth As Boolean = True
        Public Property UseFont As Boolean = True
        Public Property UseForeColor As Boolean = True
        Public Property UsePadding As Boolean = True
        Public Property UseTextAlignment As Boolean = True
    End Class

    ''' <summary>Appearance values; Nothing/Empty means "not set here".</summary>
    Public Class XRControlStyle
        Inherits Component
        Public Property Name As String
        Public Property BackColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property BorderColor As Color = Color.Empty
        Public Property Font As Font
        Public Property Borders As BorderSide? = Nothing
        Public Property BorderWidth As Single? = Nothing
        Public Property Padding As PaddingInfo? = Nothing
        Public Property TextAlignment As TextAlignment? = Nothing
    End Class

    Public Class XRControlStyleSheet
        Inherits List(Of XRControlStyle)
        Default Public Overloads ReadOnly Property Item(name As String) As XRControlStyle
            Get
                Return Find(Function(s) s.Name = name)
            End Get
        End Property
    End Class

    ''' <summary>Child controls, bands or sub-bands; adding one makes the owner its parent.</summary>
    Public Class OwnedCollection(Of T As XRControl)
        Inherits System.Collections.ObjectModel.Collection(Of T)
        Private ReadOnly owner As XRControl
        Friend Sub New(owner As XRControl)
            Me.owner = owner
        End Sub
        Public Sub AddRange(items As IEnumerable(Of T))
            For Each c In items
                Add(c)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As T)
            item.Parent = owner
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public Class XRControlCollection
        Inherits OwnedCollection(Of XRControl)
        Friend Sub New(owner As XRControl)
            MyBase.New(owner)
        End Sub
    End Class

    Public Class XRControl
        Inherits Component
        Private _style As New XRControlStyle

        Public Sub New()
            Controls = New XRControlCollection(Me)
        End Sub

        Public Property Name As String
        Public Property Text As String = ""
        Public Property Visible As Boolean = True
        Public Property KeepTogether As Boolean
        Public Property Bookmark As String = ""
        Public Property StyleName As String = ""
        Public Property Dpi As Single = 100.0!
        Public Property LocationFloat As DevExpress.Utils.PointFloat
        Public Property SizeF As SizeF
        Public ReadOnly Property StylePriority As New StylePriority
        Public ReadOnly Property Controls As XRControlCollection
        Public Property Parent As XRControl
        Public Event BeforePrint As PrintEventHandler

        Public Property LocationF As PointF
            Get
                Return New PointF(LocationFloat.X, LocationFloat.Y)
            End Get
            Set(value As PointF)
                LocationFloat = New DevExpress.Utils.PointFloat(value.X, value.Y)
            End Set
        End Property
        Public Property HeightF As Single
            Get
                Return SizeF.Height
            End Get
            Set(value As Single)
                SizeF = New SizeF(SizeF.Width, value)
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _style.BackColor
            End Get
            Set(value As Color)
                _style.BackColor = value
            End Set
        End Property
        Public Property ForeColor As Color
            Get
                Return _style.ForeColor
            End Get
            Set(value As Color)
                _style.ForeColor = value
            End Set
        End Property
        Public Property BorderColor As Color
            Get
                Return _style.BorderColor
            End Get
            Set(value As Color)
                _style.BorderColor = value
            End Set
        End Property
        Public Property Font As Font
            Get
                Return _style.Font
            End Get
            Set(value As Font)
                _style.Font = value
            End Set
        End Property
        Public Property Borders As BorderSide
            Get
                Return If(_style.Borders, BorderSide.None)
            End Get
            Set(value As BorderSide)
                _style.Borders = value
            End Set
        End Property
        Public Property BorderWidth As Single
            Get
                Return If(_style.BorderWidth, 1.0!)
            End Get
            Set(value As Single)
                _style.BorderWidth = value
            End Set
        End Property
        Public Property Padding As PaddingInfo
            Get
                Return If(_style.Padding, New PaddingInfo(0, 0, 0, 0, Dpi))
            End Get
            Set(value As PaddingInfo)
                _style.Padding = value
            End Set
        End Property
        Public Property TextAlignment As TextAlignment
            Get
                Return If(_style.TextAlignment, TextAlignment.TopLeft)
            End Get
            Set(value As TextAlignment)
                _style.TextAlignment = value
            End Set
        End Property

        ''' <summary>The report this control belongs to.</summary>
        Friend ReadOnly Property RootReport As XtraReport
            Get
                Dim c As XRControl = Me
                While c IsNot Nothing AndAlso TypeOf c IsNot XtraReport
                    c = c.Parent
                End While
                Return DirectCast(c, XtraReport)
            End Get
        End Property

        ''' <summary>
        ''' The value that prints: the style's when the style sets it and StylePriority allows, else the
        ''' control's own, else (when inherit) the parent's.
        ''' </summary>
        Friend Function Resolve(Of T)(pick As Func(Of XRControlStyle, T), isSet As Func(Of T, Boolean),
                                      usePriority As Func(Of StylePriority, Boolean), inherit As Boolean, fallback As T) As T
            Dim report = RootReport
            Dim named = If(report Is Nothing OrElse String.IsNullOrEmpty(StyleName), Nothing, report.StyleSheet(StyleName))
            If named IsNot Nothing AndAlso usePriority(StylePriority) AndAlso isSet(pick(named)) Then Return pick(named)
            If isSet(pick(_style)) Then Return pick(_style)
            If inherit AndAlso Parent IsNot Nothing Then Return Parent.Resolve(pick, isSet, usePriority, True, fallback)
            Return fallback
        End Function

        Friend Sub RaiseBeforePrint(e As PrintEventArgs)
            RaiseEvent BeforePrint(Me, e)
        End Sub
    End Class

    Public Class XRLabel
        Inherits XRControl
    End Class

    Public Class XRTableCell
        Inherits XRLabel
        Public Property Weight As Double = 1.0
    End Class

    Public Class XRTableRow
        Inherits XRControl
        Public Property Weight As Double = 1.0
        Public ReadOnly Property Cells As XRControlCollection
            Get
                Return Controls
            End Get
        End Property
    End Class

    Public Class XRTable
        Inherits XRControl
        Implements ISupportInitialize
        Public ReadOnly Property Rows As XRControlCollection
            Get
                Return Controls
            End Get
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class XRShape
        Inherits XRControl
        Public Property Shape As DevExpress.XtraPrinting.Shape.ShapeRectangle
        Public Property FillColor As Color = Color.Empty
    End Class

    ''' <summary>Prints "page / total".</summary>
    Public Class XRPageInfo
        Inherits XRControl
    End Class

    Public Class WinControlContainer
        Inherits XRControl
        Public Property WinControl As Control
    End Class

    Public Class XRChart
        Inherits XRControl
        Implements ISupportInitialize
        Public ReadOnly Property Series As New DevExpress.XtraCharts.SeriesCollection
        Public Property Diagram As DevExpress.XtraCharts.Diagram
        Public ReadOnly Property Legend As New DevExpress.XtraCharts.Legend
        Public Property SeriesSerializable As DevExpress.XtraCharts.Series()
            Get
                Return Series.ToArray()
            End Get
            Set(value As DevExpress.XtraCharts.Series())
                Series.Clear()
                Series.AddRange(value)
            End Set
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class Band
        Inherits XRControl
        Public ReadOnly Property SubBands As OwnedCollection(Of SubBand)
        Public Sub New()
            SubBands = New OwnedCollection(Of SubBand)(Me)
            SizeF = New SizeF(0, 100)
        End Sub
    End Class

    Public Class DetailBand
        Inherits Band
    End Class

    Public Class SubBand
        Inherits Band
    End Class

    Public Class TopMarginBand
        Inherits Band
    End Class

    Public Class BottomMarginBand
        Inherits Band
    End Class

    Public Class DesignerOptions
        Public Property ShowDesignerHints As Boolean = True
        Public Property ShowExportWarnings As Boolean = True
        Public Property ShowPrintingWarnings As Boolean = True
    End Class

    Public Class DefaultPrinterSettingsUsing
        Public Property UsePaperKind As Boolean
    End Class

    Public Class XtraReport
        Inherits Band
        Implements ISupportInitialize

        Public ReadOnly Property Bands As XRControlCollection
            Get
                Return Controls
            End Get
        End Property
        Public ReadOnly Property StyleSheet As New XRControlStyleSheet
        Public Property Margins As New Margins(100, 100, 100, 100)
        Public Property PageWidth As Integer = 850
        Public Property PageHeight As Integer = 1100
        Public Property PaperKind As PaperKind = PaperKind.Letter
        Public Property ScriptLanguage As ScriptLanguage
        Public Property Version As String
        Public Property DisplayName As String
        Public Property ShowPrintMarginsWarning As Boolean = True
        Public ReadOnly Property DesignerOptions As New DesignerOptions
        Public ReadOnly Property DefaultPrinterSettingsUsing As New DefaultPrinterSettingsUsing
        Private _unit As ReportUnit

        ''' <summary>Setting the unit sets the report's Dpi (100 or 254), as the designers expect.</summary>
        Public Property ReportUnit As ReportUnit
            Get
                Return _unit
            End Get
            Set(value As ReportUnit)
                ' Only Dpi changes here; PageWidth, PageHeight, Margins and the sizes of bands and
                ' controls keep their numbers, unlike DevExpress, where changing a report's unit
                ' converts them to the new one.
                _unit = value
                Dpi = If(value = ReportUnit.TenthsOfAMillimeter, 254.0!, If(value = ReportUnit.Pixels, 96.0!, 100.0!))
            End Set
        End Property

        ''' <summary>The pages of the last made document.</summary>
        Friend ReadOnly Property PageImages As New List(Of Bitmap)

        ''' <summary>Raises BeforePrint and renders the pages (at 150 dots per inch).</summary>
        Public Sub CreateDocument()
            CreateDocument(150)
        End Sub

        Friend Sub CreateDocument(dpi As Integer)
            RaiseBeforePrint(New PrintEventArgs())
            PageImages.Clear()
            ' The pages become plain bitmaps drawn at the given dots per inch, unlike DevExpress,
            ' where CreateDocument builds a printing-system document of pages.
            PageImages.AddRange(ReportRenderer.Render(Me, dpi))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
