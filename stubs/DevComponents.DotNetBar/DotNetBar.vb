' Stand-in for the DevComponents.DotNetBar control library, which no registry serves. It holds only
' the members that frmInRepeat and its designer file use: the controls are the plain Windows Forms
' ones, and the style settings are kept as properties that change nothing on the screen.

Namespace DevComponents.DotNetBar

    Public Enum eDotNetBarStyle
        StyleManagerControlled
    End Enum

    Public Enum eColorSchemePart
        BarBackground
        BarBackground2
        BarDockedBorder
        BarText
    End Enum

    Public Enum eBorderType
        SingleLine
    End Enum

    Public Enum eButtonColor
        OrangeWithBackground
        Flat
    End Enum

    Public Enum eCornerType
        Square
    End Enum

    Public Enum eStyle
        Office2010Blue
    End Enum

    Public Class ElementColor
        Public Property ColorSchemePart As eColorSchemePart
    End Class

    Public Class ElementStyle
        Public Property Alignment As StringAlignment
        Public ReadOnly Property BackColor1 As New ElementColor
        Public ReadOnly Property BackColor2 As New ElementColor
        Public ReadOnly Property BorderColor As New ElementColor
        Public ReadOnly Property ForeColor As New ElementColor
        Public Property Border As eBorderType
        Public Property GradientAngle As Integer
        Public Property CornerType As eCornerType
    End Class

    Public Class RoundRectangleShapeDescriptor
    End Class

    Public Class OfficeForm
        Inherits Form
        Public Property EnableGlass As Boolean
    End Class

    Public Class PanelEx
        Inherits Panel
        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public Property DisabledBackColor As Color
        Public ReadOnly Property Style As New ElementStyle
    End Class

    Public Class ButtonX
        Inherits Button
        Public Property ColorTable As eButtonColor
        Public Property Shape As RoundRectangleShapeDescriptor
        Public Property Style As eDotNetBarStyle
        Public Property Symbol As String
        Public Property SymbolSize As Single
        Public Property SymbolColor As Color

        ' Mono's Button leaves out a text line that is taller than the room inside its border, as
        ' on the 21-pixel 일자 추가, so such a low button gets its text drawn here.
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If ClientSize.Height < Font.Height + 9 Then
                TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            End If
        End Sub
    End Class

    Public Class LabelX
        Inherits Label
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property FontBold As Boolean
        Public Property Symbol As String
        Public Property SymbolSize As Single
    End Class

    Public Class StyleManager
        Inherits Component
        Public Property ManagerColorTint As Color
        Public Property ManagerStyle As eStyle
        Public Property MetroColorParameters As Metro.ColorTables.MetroColorGeneratorParameters

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
    End Class

End Namespace

Namespace DevComponents.DotNetBar.Controls

    Public Class CheckBoxX
        Inherits CheckBox
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property Style As eDotNetBarStyle
    End Class

    Public Class ComboBoxEx
        Inherits ComboBox
        Public Property Style As eDotNetBarStyle

        ' The designer sets DrawMode to OwnerDrawFixed, so the items are drawn here.
        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 Then
                TextRenderer.DrawText(e.Graphics, GetItemText(Items(e.Index)), e.Font, e.Bounds, e.ForeColor, TextFormatFlags.VerticalCenter)
            End If
            e.DrawFocusRectangle()
            MyBase.OnDrawItem(e)
        End Sub
    End Class

End Namespace

Namespace DevComponents.DotNetBar.Metro.ColorTables

    Public Structure MetroColorGeneratorParameters
        Public ReadOnly CanvasColor As Color
        Public ReadOnly BaseColor As Color

        Public Sub New(canvasColor As Color, baseColor As Color)
            Me.CanvasColor = canvasColor
            Me.BaseColor = baseColor
        End Sub
    End Structure

End Namespace
