' Stand-in for the FarPoint.Win.Spread sheet control, which no registry serves. It holds only the
' members that frmInRepeat and its designer file use. It draws the first sheet (column widths,
' hidden columns, row heights, button cells over their column span, check boxes and cell text in
' the cell's ForeColor) and answers mouse clicks: a check-box cell flips its Value, and a check-box
' or button cell raises ButtonClicked with the first column of its span.

Namespace FarPoint.Win.Spread

    Public Enum ScrollBarPolicy
        AsNeeded
        Never
    End Enum

    Public Enum CellHorizontalAlignment
        General
        Center
    End Enum

    Public Enum CellVerticalAlignment
        General
        Center
    End Enum

    Public Enum NonEmptyItemFlag
        Data
    End Enum

    Public Class EditorNotifyEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer

        Public Sub New(row As Integer, column As Integer)
            Me.Row = row
            Me.Column = column
        End Sub
    End Class

    Public Class StyleInfo
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property Locked As Boolean
        Public Property VerticalAlignment As CellVerticalAlignment
    End Class

    Public Class Row
        Public Property Height As Single = 20
    End Class

    Public Class Column
        Public Property Width As Single = 60
        Public Property Visible As Boolean = True
        Public Property Resizable As Boolean = True
        Public Property Font As Font
        Public Property HorizontalAlignment As CellHorizontalAlignment
        Public Property VerticalAlignment As CellVerticalAlignment
    End Class

    ' Rows or columns by index; each is made the first time it is asked for.
    Public Class Axis(Of T As New)
        Private ReadOnly items As New Dictionary(Of Integer, T)
        Public ReadOnly Property [Default] As New T

        Default Public ReadOnly Property Item(index As Integer) As T
            Get
                If Not items.ContainsKey(index) Then items(index) = New T
                Return items(index)
            End Get
        End Property

        Public Function [Get](index As Integer) As T
            Return Item(index)
        End Function

        Friend Sub Clear()
            items.Clear()
        End Sub
    End Class

    Public Class Header
        Public ReadOnly Property DefaultStyle As New StyleInfo
        Public ReadOnly Property Columns As New Axis(Of Column)
        Public Property Visible As Boolean = True
    End Class

    Public Class Cell
        Friend Sheet As SheetView
        Private cellValue As Object
        Public Property CellType As Object
        Public Property ColumnSpan As Integer = 1
        Public Property ForeColor As Color

        Public Property Value As Object
            Get
                Return cellValue
            End Get
            Set(value As Object)
                cellValue = value
                Sheet.Owner?.Invalidate()
            End Set
        End Property
    End Class

    ' Cells are kept by row and column; a row at or beyond RowCount is not in the sheet, and what
    ' is written to it is lost.
    Public Class Cells
        Private ReadOnly sheet As SheetView
        Private ReadOnly items As New Dictionary(Of Point, Cell)

        Friend Sub New(sheet As SheetView)
            Me.sheet = sheet
        End Sub

        Default Public ReadOnly Property Item(row As Integer, column As Integer) As Cell
            Get
                If row >= sheet.RowCount Then Return New Cell With {.Sheet = sheet}
                Dim key As New Point(column, row)
                If Not items.ContainsKey(key) Then items(key) = New Cell With {.Sheet = sheet}
                Return items(key)
            End Get
        End Property

        Public Function [Get](row As Integer, column As Integer) As Cell
            Return Item(row, column)
        End Function

        Friend Function LastRowWithValue() As Integer
            Dim last As Integer = -1
            For Each pair In items
                If pair.Value.Value IsNot Nothing Then last = Math.Max(last, pair.Key.Y)
            Next
            Return last
        End Function

        Friend Sub Clear()
            items.Clear()
        End Sub
    End Class

    Public Class SheetView
        Implements ISupportInitialize
        Friend Owner As FpSpread
        Private rowTotal As Integer
        Public Property SheetName As String
        Public Property ReferenceStyle As Model.ReferenceStyle
        Public Property ColumnCount As Integer
        Public ReadOnly Property Rows As New Axis(Of Row)
        Public ReadOnly Property Columns As New Axis(Of Column)
        Public ReadOnly Property ColumnHeader As New Header
        Public ReadOnly Property ColumnFooter As New Header
        Public ReadOnly Property RowHeader As New Header
        Public ReadOnly Property FilterBar As New Header
        Public ReadOnly Property DefaultStyle As New StyleInfo
        Public ReadOnly Property SheetCornerStyle As New StyleInfo
        Public ReadOnly Property ColumnFooterSheetCornerStyle As New StyleInfo
        Public ReadOnly Property FilterBarHeaderStyle As New StyleInfo
        Public ReadOnly Property Cells As Cells

        Public Sub New()
            Cells = New Cells(Me)
        End Sub

        Public Property RowCount As Integer
            Get
                Return rowTotal
            End Get
            Set(value As Integer)
                rowTotal = value
                Owner?.Invalidate()
            End Set
        End Property

        Public Sub Reset()
            Cells.Clear()
            Rows.Clear()
            Columns.Clear()
        End Sub

        ''' <summary>
        ''' The flag is ignored here, while Spread's own method uses it to choose what makes a row
        ''' non-empty; this one returns the highest row whose stored cell has a Value, or -1 when
        ''' there is none.
        ''' </summary>
        Public Function GetLastNonEmptyRow(flag As NonEmptyItemFlag) As Integer
            Return Cells.LastRowWithValue()
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class FpSpread
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property Sheets As New List(Of SheetView)
        Public Property HorizontalScrollBarPolicy As ScrollBarPolicy
        Public Property VerticalScrollBarPolicy As ScrollBarPolicy
        Public Event ButtonClicked As EventHandler(Of EditorNotifyEventArgs)

        Public Sub New()
            DoubleBuffered = True
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            For Each sheet In Sheets
                sheet.Owner = Me
            Next
            Invalidate()
        End Sub

        Private Shared Function IsChecked(value As Object) As Boolean
            Return value IsNot Nothing AndAlso CBool(value)
        End Function

        ' Each shown cell of the first sheet with its bounds; a cell spanning columns covers them.
        Private Iterator Function CellPlaces() As IEnumerable(Of (Row As Integer, Column As Integer, Bounds As Rectangle))
            If Sheets.Count = 0 Then Return
            Dim sheet = Sheets(0)
            Dim y = 0
            For r = 0 To sheet.RowCount - 1
                Dim x = 0, c = 0
                Dim height = CInt(sheet.Rows(r).Height)
                Do While c < sheet.ColumnCount
                    Dim width = 0, span = Math.Max(1, sheet.Cells(r, c).ColumnSpan)
                    For k = c To Math.Min(c + span, sheet.ColumnCount) - 1
                        If sheet.Columns(k).Visible Then width += CInt(sheet.Columns(k).Width)
                    Next
                    If width > 0 Then Yield (r, c, New Rectangle(x, y, width, height))
                    x += width
                    c += span
                Loop
                y += height
            Next
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each place In CellPlaces()
                Dim cell = Sheets(0).Cells(place.Row, place.Column)
                Dim bounds = place.Bounds
                Dim font = If(Sheets(0).Columns(place.Column).Font, Me.Font)
                Dim centered = TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter
                If TypeOf cell.CellType Is CellType.ButtonCellType Then
                    Dim button As CellType.ButtonCellType = cell.CellType
                    Using brush As New Drawing2D.LinearGradientBrush(bounds, button.ButtonColor, button.ButtonColor2, 90.0!)
                        e.Graphics.FillRectangle(brush, bounds)
                    End Using
                    ControlPaint.DrawBorder(e.Graphics, bounds, button.LightColor, 1, ButtonBorderStyle.Solid, button.LightColor, 1, ButtonBorderStyle.Solid,
                                            button.DarkColor, 1, ButtonBorderStyle.Solid, button.DarkColor, 1, ButtonBorderStyle.Solid)
                    TextRenderer.DrawText(e.Graphics, button.Text, font, bounds, button.TextColor, centered)
                Else
                    e.Graphics.DrawRectangle(Pens.LightGray, bounds.X, bounds.Y, bounds.Width - 1, bounds.Height - 1)
                    If TypeOf cell.CellType Is CellType.CheckBoxCellType Then
                        Dim box As New Rectangle(bounds.X + (bounds.Width - 13) \ 2, bounds.Y + (bounds.Height - 13) \ 2, 13, 13)
                        ControlPaint.DrawCheckBox(e.Graphics, box, If(IsChecked(cell.Value), ButtonState.Checked, ButtonState.Normal))
                    ElseIf cell.Value IsNot Nothing Then
                        TextRenderer.DrawText(e.Graphics, CStr(cell.Value), font, bounds, If(cell.ForeColor.IsEmpty, ForeColor, cell.ForeColor), centered)
                    End If
                End If
            Next
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            For Each place In CellPlaces()
                If Not place.Bounds.Contains(e.Location) Then Continue For
                Dim cell = Sheets(0).Cells(place.Row, place.Column)
                If TypeOf cell.CellType Is CellType.CheckBoxCellType Then cell.Value = Not IsChecked(cell.Value)
                If cell.CellType IsNot Nothing Then RaiseEvent ButtonClicked(Me, New EditorNotifyEventArgs(place.Row, place.Column))
                Exit For
            Next
        End Sub
    End Class

End Namespace

Namespace FarPoint.Win.Spread.CellType

    Public Class ButtonCellType
        Public Property Text As String = ""
        Public Property TextColor As Color = SystemColors.ControlText
        Public Property ButtonColor As Color = SystemColors.Control
        Public Property ButtonColor2 As Color = SystemColors.ButtonFace
        Public Property DarkColor As Color = SystemColors.ControlDark
        Public Property LightColor As Color = SystemColors.ControlLightLight
    End Class

    Public Class CheckBoxCellType
    End Class

End Namespace

Namespace FarPoint.Win.Spread.Model

    Public Enum ReferenceStyle
        A1
        R1C1
    End Enum

End Namespace
