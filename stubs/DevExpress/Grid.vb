' Stand-in for the DevExpress XtraGrid banded grid that the report designers host in a WinControlContainer.
' Not the real DevExpress grid: it holds the bands, columns, appearances and DataSource the code sets, and
' the report renderer (Render.vb) prints it as a plain table, raising RowCellStyle for each cell.
Imports System.ComponentModel

Namespace DevExpress.Utils
    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseBorderColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment = HorzAlignment.Default
    End Class

    ''' <summary>Colours and font of a grid part; setting a value turns on its Use flag, as the grid does.</summary>
    Public Class AppearanceObject
        Private _back, _fore, _border As Color
        Private _font As Font
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
        Public Property BackColor As Color
            Get
                Return _back
            End Get
            Set(value As Color)
                _back = value : Options.UseBackColor = True
            End Set
        End Property
        Public Property ForeColor As Color
            Get
                Return _fore
            End Get
            Set(value As Color)
                _fore = value : Options.UseForeColor = True
            End Set
        End Property
        Public Property BorderColor As Color
            Get
                Return _border
            End Get
            Set(value As Color)
                _border = value : Options.UseBorderColor = True
            End Set
        End Property
        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value : Options.UseFont = True
            End Set
        End Property
    End Class
End Namespace

Namespace DevExpress.XtraGrid
    Public Class GridControl
        Inherits Control
        Implements ISupportInitialize
        Public Property DataSource As Object
        Public Property MainView As Views.Base.BaseView
        Public ReadOnly Property ViewCollection As New List(Of Views.Base.BaseView)
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Base
    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize
        Public Property Name As String
        Public Property GridControl As GridControl
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid
    Public Class RowCellStyleEventArgs
        Inherits EventArgs
        Public Sub New(rowHandle As Integer, column As BandedGrid.BandedGridColumn, cellValue As Object, appearance As DevExpress.Utils.AppearanceObject)
            Me.RowHandle = rowHandle : Me.Column = column : Me.CellValue = cellValue : Me.Appearance = appearance
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As BandedGrid.BandedGridColumn
        Public ReadOnly Property CellValue As Object
        Public ReadOnly Property Appearance As DevExpress.Utils.AppearanceObject
    End Class

    Public Delegate Sub RowCellStyleEventHandler(sender As Object, e As RowCellStyleEventArgs)

    Public Class GridOptionsPrint
        Public Property AutoWidth As Boolean = True
        Public Property ExpandAllGroups As Boolean = True
        Public Property PrintFooter As Boolean = True
        Public Property PrintGroupFooter As Boolean = True
        Public Property UsePrintStyles As Boolean = True
    End Class

    Public Class GridOptionsView
        Public Property ShowIndicator As Boolean = True
    End Class

    Public Class GridView
        Inherits Base.BaseView
        Public ReadOnly Property OptionsPrint As New GridOptionsPrint
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public Event RowCellStyle As RowCellStyleEventHandler

        Friend Sub RaiseRowCellStyle(e As RowCellStyleEventArgs)
            RaiseEvent RowCellStyle(Me, e)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.BandedGrid
    Public Class BandedGridColumn
        Public Property Name As String
        Public Property Caption As String = ""
        Public Property FieldName As String = ""
        Public Property Visible As Boolean
        Public Property VisibleIndex As Integer = -1
        Public Property Width As Integer = 75
        Public ReadOnly Property AppearanceCell As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property AppearanceHeader As New DevExpress.Utils.AppearanceObject
    End Class

    Public Class BandedGridColumnCollection
        Inherits List(Of BandedGridColumn)
        Default Public Overloads ReadOnly Property Item(fieldName As String) As BandedGridColumn
            Get
                Return Find(Function(c) String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
    End Class

    Public Class OptionsBand
        Public Property FixedWidth As Boolean
        Public Property ShowCaption As Boolean = True
    End Class

    Public Class GridBand
        Public Property Name As String
        Public Property Caption As String = ""
        Public Property Visible As Boolean = True
        Public Property VisibleIndex As Integer
        Public Property Width As Integer = 75
        Public ReadOnly Property Columns As New List(Of BandedGridColumn)
        Public ReadOnly Property Children As New List(Of GridBand)
        Public ReadOnly Property OptionsBand As New OptionsBand
        Public ReadOnly Property AppearanceHeader As New DevExpress.Utils.AppearanceObject
    End Class

    Public Class BandedGridView
        Inherits Grid.GridView
        Public ReadOnly Property Bands As New List(Of GridBand)
        Public ReadOnly Property Columns As New BandedGridColumnCollection
    End Class
End Namespace
