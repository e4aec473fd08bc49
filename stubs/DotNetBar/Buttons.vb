' Stand-in for the DotNetBar control library: buttons, their drop-down items and the tooltips
' (see Styles.vb).
Imports System.Collections.ObjectModel

Namespace DevComponents.DotNetBar

    ''' <summary>A button that, with AutoExpandOnClick, pops up its visible sub-items as a menu.</summary>
    Public Class ButtonX
        Inherits Button

        Private Popup As ContextMenuStrip

        Public ReadOnly Property SubItems As New SubItemCollection()
        Public Property AutoExpandOnClick As Boolean
        Public Property ColorTable As eButtonColor
        Public Property PopupSide As ePopupSide
        Public Property Style As eDotNetBarStyle
        Public Property SubItemsExpandWidth As Integer

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            If Not AutoExpandOnClick Then Exit Sub

            Popup?.Dispose()
            Popup = New ContextMenuStrip()
            For Each item As ButtonItem In SubItems
                If Not item.Visible Then Continue For
                If item.BeginGroup AndAlso Popup.Items.Count > 0 Then Popup.Items.Add(New ToolStripSeparator())
                Popup.Items.Add(New ToolStripMenuItem(item.Text, item.Image, Sub() item.RaiseClick()) With {.Checked = item.Checked})
            Next
            If PopupSide = ePopupSide.Top Then
                Popup.Show(Me, Point.Empty, ToolStripDropDownDirection.AboveRight)
            Else
                Popup.Show(Me, New Point(0, Height))
            End If
        End Sub
    End Class

    Public Class SubItemCollection
        Inherits Collection(Of BaseItem)

        Public Sub AddRange(items As BaseItem())
            For Each item As BaseItem In items
                item.Siblings = Me
                Add(item)
            Next
        End Sub
    End Class

    Public MustInherit Class BaseItem
        Inherits Component

        ''' <summary>The collection the item stands in, whose option groups it shares.</summary>
        Friend Siblings As SubItemCollection
    End Class

    Public Class ButtonItem
        Inherits BaseItem

        Public Property Name As String
        Public Property Text As String
        Public Property Image As Image
        Public Property Visible As Boolean = True
        Public Property BeginGroup As Boolean
        Public Property Checked As Boolean
        Public Property AutoCheckOnClick As Boolean
        Public Property OptionGroup As String

        Public Event Click As EventHandler

        ''' <summary>Does what a click does: checks the item, unchecking the rest of its OptionGroup.</summary>
        Public Sub RaiseClick()
            If AutoCheckOnClick Then
                For Each other As ButtonItem In Siblings
                    If other.OptionGroup = OptionGroup Then other.Checked = False
                Next
                Checked = True
            End If
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>Shows each control's header and body, tags dropped, as its tooltip.</summary>
    Public Class SuperTooltip
        Inherits Component

        Private ReadOnly Tip As New ToolTip() With {.ShowAlways = True}

        Public Property DefaultFont As Font
        Public Property DefaultTooltipSettings As SuperTooltipInfo
        ''' <summary>Nothing reads it: the stand-in neither checks a licence nor grants one.</summary>
        Public Property LicenseKey As String

        ''' <summary>How long a tooltip stays, in seconds.</summary>
        Public Property TooltipDuration As Integer
            Get
                Return Tip.AutoPopDelay \ 1000
            End Get
            Set(value As Integer)
                Tip.AutoPopDelay = value * 1000
            End Set
        End Property

        Public Sub SetSuperTooltip(control As Control, info As SuperTooltipInfo)
            Tip.SetToolTip(control, LabelX.PlainText(info.HeaderText & vbCrLf & info.BodyText))
        End Sub
    End Class

    Public Class SuperTooltipInfo
        Friend ReadOnly HeaderText As String
        Friend ReadOnly BodyText As String

        ''' <summary>
        ''' footerText, bodyImage, footerImage and color are dropped here, so the tooltip carries
        ''' only the header and body text, whereas DotNetBar's SuperTooltip also shows the footer
        ''' and images in a coloured frame.
        ''' </summary>
        Public Sub New(headerText As String, footerText As String, bodyText As String, bodyImage As Image, footerImage As Image, color As eTooltipColor)
            Me.HeaderText = headerText
            Me.BodyText = bodyText
        End Sub

        Public Sub New(headerText As String, footerText As String, bodyText As String, bodyImage As Image, footerImage As Image, color As eTooltipColor,
                       headerVisible As Boolean, footerVisible As Boolean, customSize As Size)
            ' headerVisible, footerVisible and customSize are ignored in this stub: the header
            ' always shows and the size follows the text, unlike DotNetBar, where these hide the
            ' header or footer and fix the tooltip's size.
            Me.New(headerText, footerText, bodyText, bodyImage, footerImage, color)
        End Sub
    End Class

End Namespace
