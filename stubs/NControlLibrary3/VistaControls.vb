' Stand-in for the maker's control library NControlLibrary3 (not the real thing): the Vista controls
' (button, text box, list view, panel) built on the WinForms controls they resemble, with only the
' members OMRPRO uses.
Imports System.Collections

Namespace NControlLibrary3.VistaControls

    Public Class VistaButton
        Inherits Button

        Public Enum ColorType
            Base
            Blue
            BlueGlass
            BlueShiny
            CancelButton
            ccPinkButton
            Custom
            deepindigo
            Gray
            Orange
            PartColor
            Start
            SumiAndWhiteStyle
            Type2
        End Enum

        Private mColorType As ColorType = ColorType.Base
        Public Property SetImageXGap As Integer
        Public Property SetImageYGap As Integer
        Public Property SetXGap As Integer
        Public Property SetYGap As Integer

        ''' <summary>Colours the button by type; Custom keeps the colours it has.</summary>
        Public Property ButtonColorType As ColorType
            Get
                Return mColorType
            End Get
            Set(value As ColorType)
                mColorType = value
                Dim back As Color, fore As Color = Color.White
                Select Case value
                    Case ColorType.Custom : Return
                    Case ColorType.Base : back = SystemColors.Control : fore = SystemColors.ControlText
                    Case ColorType.Gray, ColorType.Type2 : back = Color.FromArgb(228, 228, 228) : fore = Color.Black
                    Case ColorType.PartColor : back = Color.FromArgb(226, 234, 246) : fore = Color.Black
                    Case ColorType.CancelButton : back = Color.FromArgb(205, 205, 205) : fore = Color.Black
                    Case ColorType.Blue : back = Color.FromArgb(66, 120, 200)
                    Case ColorType.BlueGlass : back = Color.FromArgb(96, 150, 222)
                    Case ColorType.BlueShiny : back = Color.FromArgb(40, 104, 206)
                    Case ColorType.deepindigo : back = Color.FromArgb(49, 56, 107)
                    Case ColorType.Orange : back = Color.FromArgb(240, 140, 40)
                    Case ColorType.ccPinkButton : back = Color.FromArgb(226, 120, 160)
                    Case ColorType.Start : back = Color.FromArgb(70, 150, 70)
                    Case ColorType.SumiAndWhiteStyle : back = Color.FromArgb(60, 60, 60)
                End Select
                BackColor = back : ForeColor = fore
            End Set
        End Property
    End Class

    ''' <summary>Text box with input filters, Enter handling, focus colour and money helpers.</summary>
    Public Class VistaBox
        Inherits TextBox

        ''' <summary>Raised when Enter is pressed in a single-line box.</summary>
        Public Event KeyEnter()

        Public Property fnSetEnterToTabTF As Boolean
        Public Property InputAutoComma As Boolean
        Public Property InputDecimalPoint As Boolean
        Public Property InputMinus As Boolean
        Public Property InputNumber As Boolean
        Public Property InputPlus As Boolean
        Public Property InputRequire As Boolean
        Public Property SetBackColorChange As Boolean
        Public Property TextDefault As String = ""

        Private mBackColor As Color
        Private mFormatting As Boolean

        ''' <summary>Shows a money amount (e.g. "33000" or "33,000") with thousands separators.</summary>
        Public WriteOnly Property SetMoneyValue As String
            Set(value As String)
                Text = ToMoney(value).ToString("#,##0.##")
            End Set
        End Property

        ''' <summary>The amount in the box, separators removed (0 when not a number).</summary>
        Public ReadOnly Property MoneyValue As Decimal
            Get
                Return ToMoney(Text)
            End Get
        End Property

        Private Shared Function ToMoney(s As String) As Decimal
            Dim d As Decimal
            Decimal.TryParse(If(s, "").Replace(",", "").Trim(), Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, d)
            Return d
        End Function

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = Keys.Enter AndAlso Not Multiline Then
                e.SuppressKeyPress = True
                RaiseEvent KeyEnter()
                If fnSetEnterToTabTF Then MoveToNextControl(Me)
            End If
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If InputNumber AndAlso Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) AndAlso
               Not (InputMinus AndAlso e.KeyChar = "-"c) AndAlso Not (InputPlus AndAlso e.KeyChar = "+"c) AndAlso
               Not (InputDecimalPoint AndAlso e.KeyChar = "."c) Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            If InputAutoComma AndAlso Not mFormatting Then
                Dim raw = Text.Replace(",", "")
                Dim d As Decimal
                If raw.Length > 0 AndAlso Not raw.EndsWith(".") AndAlso Decimal.TryParse(raw, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, d) Then
                    Dim formatted = d.ToString("#,##0.##")
                    If formatted <> Text Then
                        mFormatting = True : Text = formatted : SelectionStart = Text.Length : mFormatting = False
                        Return  ' the nested change already raised TextChanged
                    End If
                End If
            End If
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnEnter(e As EventArgs)
            If SetBackColorChange Then mBackColor = BackColor : BackColor = Color.FromArgb(255, 250, 215)
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            If SetBackColorChange AndAlso Not mBackColor.IsEmpty Then BackColor = mBackColor
            MyBase.OnLeave(e)
        End Sub
    End Class

    ''' <summary>List view that tracks the selected item's key (its Tag) and sorts on column clicks.</summary>
    Public Class VistaList
        Inherits ListView

        Public Property AutoSizeColumn As Boolean
        Public Property AutoSort As Boolean
        Public Property AutoSortEndUpdate As Boolean
        Public Property fnSetColumnSizeSaveTF As Boolean
        Public Property vcCurrentIndex As Integer = -1
        Public Property vcSelectedIndex As Integer = -1
        Public Property vcCurrentListItemKey As String = ""
        Public Property VScrollPosition As Integer

        Private mSortColumn As Integer = -1
        Private mSortAscending As Boolean

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            If SelectedItems.Count = 0 Then
                vcSelectedIndex = -1 : vcCurrentListItemKey = ""
            Else
                vcSelectedIndex = SelectedItems(0).Index
                vcCurrentListItemKey = Convert.ToString(SelectedItems(0).Tag)
            End If
            vcCurrentIndex = If(FocusedItem Is Nothing, vcSelectedIndex, FocusedItem.Index)
            MyBase.OnSelectedIndexChanged(e)
        End Sub

        Protected Overrides Sub OnColumnClick(e As ColumnClickEventArgs)
            MyBase.OnColumnClick(e)
            If Not AutoSort Then Return
            mSortAscending = Not (e.Column = mSortColumn AndAlso mSortAscending)
            mSortColumn = e.Column
            ListViewItemSorter = New ColumnComparer(mSortColumn, mSortAscending)
        End Sub

        ''' <summary>Keeps a chosen column order after a batch of items has been added.</summary>
        Public Shadows Sub EndUpdate()
            MyBase.EndUpdate()
            If AutoSortEndUpdate AndAlso ListViewItemSorter IsNot Nothing Then Sort()
        End Sub

        Private Class ColumnComparer
            Implements IComparer
            Private ReadOnly mColumn As Integer, mAscending As Boolean
            Public Sub New(column As Integer, ascending As Boolean)
                mColumn = column : mAscending = ascending
            End Sub
            Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
                Dim a = CellText(DirectCast(x, ListViewItem)), b = CellText(DirectCast(y, ListViewItem))
                Dim na As Decimal, nb As Decimal
                Dim r = If(Decimal.TryParse(a.Replace(",", ""), na) AndAlso Decimal.TryParse(b.Replace(",", ""), nb),
                           na.CompareTo(nb), String.Compare(a, b, StringComparison.CurrentCulture))
                Return If(mAscending, r, -r)
            End Function
            Private Function CellText(item As ListViewItem) As String
                Return If(mColumn < item.SubItems.Count, item.SubItems(mColumn).Text, "")
            End Function
        End Class
    End Class

    ''' <summary>Panel that draws its frame by style: 3-D, flat outline, tool-bar shade or none.</summary>
    Public Class NgPanel
        Inherits Panel

        Public Property Style3D As Boolean
        Public Property StyleNo As Boolean
        Public Property StyleNoOutLine As Boolean
        Public Property StyleToolBar As Boolean

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If StyleNo Then Return
            Dim r = ClientRectangle
            If StyleToolBar Then
                Using br As New Drawing2D.LinearGradientBrush(r, Color.White, Color.FromArgb(220, 226, 236), 90.0F)
                    e.Graphics.FillRectangle(br, r)
                End Using
            End If
            If StyleNoOutLine Then Return
            If Style3D Then
                ControlPaint.DrawBorder3D(e.Graphics, r, Border3DStyle.Etched)
            Else
                ControlPaint.DrawBorder(e.Graphics, r, Color.FromArgb(160, 170, 190), ButtonBorderStyle.Solid)
            End If
        End Sub
    End Class

End Namespace
