' Stand-in for the DotNetBar control library: the labels, progress circles and panel that the
' installer's window is made of (see Styles.vb).
Imports System.Text.RegularExpressions

Namespace DevComponents.DotNetBar

    ''' <summary>A label whose Image stands left of its Text, ImageTextSpacing apart.</summary>
    Public Class LabelX
        Inherits Control

        Private _Image As Image
        Private _ImageTextSpacing As Integer

        Public ReadOnly Property BackgroundStyle As New ElementStyle()
        Public Property TextLineAlignment As StringAlignment

        Public Property Image As Image
            Get
                Return _Image
            End Get
            Set(value As Image)
                _Image = value
                FitSize()
            End Set
        End Property

        Public Property ImageTextSpacing As Integer
            Get
                Return _ImageTextSpacing
            End Get
            Set(value As Integer)
                _ImageTextSpacing = value
                FitSize()
            End Set
        End Property

        Public Overrides Property AutoSize As Boolean
            Get
                Return MyBase.AutoSize
            End Get
            Set(value As Boolean)
                MyBase.AutoSize = value
                FitSize()
            End Set
        End Property

        ''' <summary>The text without its markup tags (br, font, u), which are not rendered.</summary>
        Friend Shared Function PlainText(text As String) As String
            Return Regex.Replace(text, "<[^>]*>", "")
        End Function

        Public Overrides Function GetPreferredSize(proposedSize As Size) As Size
            Dim textSize As Size = TextRenderer.MeasureText(PlainText(Text), Font)
            If _Image Is Nothing Then Return textSize
            Return New Size(_Image.Width + _ImageTextSpacing + textSize.Width, Math.Max(_Image.Height, textSize.Height))
        End Function

        Private Sub FitSize()
            If AutoSize Then Size = GetPreferredSize(Size.Empty)
            Invalidate()
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            FitSize()
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            FitSize()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim textLeft As Integer = 0
            If _Image IsNot Nothing Then
                e.Graphics.DrawImage(_Image, 0, (Height - _Image.Height) \ 2, _Image.Width, _Image.Height)
                textLeft = _Image.Width + _ImageTextSpacing
            End If
            TextRenderer.DrawText(e.Graphics, PlainText(Text), Font, New Rectangle(textLeft, 0, Width - textLeft, Height),
                                  If(Enabled, ForeColor, SystemColors.GrayText), TextFormatFlags.VerticalCenter)
        End Sub
    End Class

End Namespace

Namespace DevComponents.DotNetBar.Controls

    ''' <summary>Draws Value (0 to 100) as an arc, with the value written in its middle.</summary>
    Public Class CircularProgress
        Inherits Control

        Private _Value As Integer

        Public ReadOnly Property BackgroundStyle As New ElementStyle()
        ''' <summary>
        ''' ProgressBarType is kept but never read, so OnPaint always draws the same plain arc,
        ''' unlike DotNetBar, which draws the look that the chosen type names.
        ''' </summary>
        Public Property ProgressBarType As eCircularProgressType
        Public Property ProgressColor As Color
        Public Property ProgressTextFormat As String = "{0}"
        Public Property ProgressTextVisible As Boolean
        Public Property Style As eDotNetBarStyle

        Public Property Value As Integer
            Get
                Return _Value
            End Get
            Set(value As Integer)
                _Value = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            If _Value > 0 Then
                Using pen As New Pen(ProgressColor, 4)
                    e.Graphics.DrawArc(pen, 2, 2, Width - 5, Height - 5, -90, _Value * 360.0F / 100)
                End Using
            End If
            If ProgressTextVisible Then
                TextRenderer.DrawText(e.Graphics, String.Format(ProgressTextFormat, _Value), Font, ClientRectangle, ForeColor,
                                      TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            End If
        End Sub
    End Class

    ''' <summary>A panel that draws its Style's border colour.</summary>
    Public Class GroupPanel
        Inherits Panel

        ''' <summary>
        ''' Only Style.BorderColor is painted; corner type, background colours and the mouse-over
        ''' and mouse-down styles have no effect in this stub, whereas DotNetBar's GroupPanel paints
        ''' them.
        ''' </summary>
        Public ReadOnly Property Style As New ElementStyle()
        Public ReadOnly Property StyleMouseDown As New ElementStyle()
        Public ReadOnly Property StyleMouseOver As New ElementStyle()
        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public Property DisabledBackColor As Color

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Using pen As New Pen(Style.BorderColor)
                e.Graphics.DrawRectangle(pen, 0, 0, Width - 1, Height - 1)
            End Using
        End Sub
    End Class

End Namespace
