' Stand-in for the DotNetBar control library (assembly DevComponents.DotNetBar2), which no
' package registry serves. It holds only the types, members and enum values that the installer's
' window uses, written from those callers on System.Windows.Forms. Styles are kept, not drawn.
Namespace DevComponents.DotNetBar

    Public Enum eCornerType
        Square
        Rounded
    End Enum

    Public Enum eDotNetBarStyle
        OfficeXP
        Office2007
        StyleManagerControlled
    End Enum

    Public Enum eButtonColor
        OrangeWithBackground
    End Enum

    Public Enum ePopupSide
        [Default]
        Top
    End Enum

    Public Enum eColorSchemePart
        PanelBackground
        PanelBackground2
        PanelText
    End Enum

    Public Enum eStyleBorderType
        Solid = 1
    End Enum

    Public Enum eStyleTextAlignment
        Near
        Center
    End Enum

    ' The window sets the next three by number only (CType); the stand-in keeps that number.
    Public Enum eCircularProgressType
        Type3 = 3
    End Enum

    Public Enum eStyle
        Style13 = 13
    End Enum

    Public Enum eTooltipColor
        Color17 = 17
    End Enum

    Public Class ElementStyle
        Public Property BackColor As Color
        Public Property BackColor2SchemePart As eColorSchemePart
        Public Property BackColorGradientAngle As Integer
        Public Property BackColorSchemePart As eColorSchemePart
        Public Property BorderBottom As eStyleBorderType
        Public Property BorderColor As Color
        Public Property BorderLeft As eStyleBorderType
        Public Property BorderLeftWidth As Integer
        Public Property BorderRight As eStyleBorderType
        Public Property BorderTop As eStyleBorderType
        Public Property CornerDiameter As Integer
        Public Property CornerType As eCornerType
        Public Property TextAlignment As eStyleTextAlignment
        Public Property TextColorSchemePart As eColorSchemePart
        Public Property TextLineAlignment As eStyleTextAlignment
    End Class

    Public Class StyleManager
        Inherits Component

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property ManagerStyle As eStyle
        Public Property MetroColorParameters As Metro.ColorTables.MetroColorGeneratorParameters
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
