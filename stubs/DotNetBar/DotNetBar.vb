' Stand-in for DevComponents DotNetBar (stubs/): only the types and members that Frm_wiz and its
' designer use, built on the standard Windows Forms controls. The style properties are kept but
' draw nothing of their own.
Namespace DevComponents.DotNetBar

    Public Enum eButtonColor
        OrangeWithBackground
    End Enum

    Public Enum eColorSchemePart
        PanelBackground
        PanelBackground2
        PanelBorder
        PanelText
    End Enum

    Public Enum eCornerType
        Square
        Rounded
    End Enum

    Public Enum eDotNetBarStyle
        Office2007
        StyleManagerControlled
    End Enum

    Public Enum eStyleBorderType
        Solid
    End Enum

    Public Enum eStyleTextAlignment
        Near
        Center
    End Enum

    ''' <summary>The look of an element, as the designer sets it.</summary>
    Public Class ElementStyle
        Public Property [Class] As String
        Public Property CornerType As eCornerType
        Public Property CornerDiameter As Integer
        Public Property BackColorSchemePart As eColorSchemePart
        Public Property BackColor2SchemePart As eColorSchemePart
        Public Property BackColorGradientAngle As Integer
        Public Property BorderColorSchemePart As eColorSchemePart
        Public Property BorderTop As eStyleBorderType
        Public Property BorderBottom As eStyleBorderType
        Public Property BorderLeft As eStyleBorderType
        Public Property BorderRight As eStyleBorderType
        Public Property BorderTopWidth As Integer
        Public Property BorderBottomWidth As Integer
        Public Property BorderLeftWidth As Integer
        Public Property BorderRightWidth As Integer
        Public Property TextAlignment As eStyleTextAlignment
        Public Property TextLineAlignment As eStyleTextAlignment
        Public Property TextColorSchemePart As eColorSchemePart
    End Class

    Public Class Office2007Form
        Inherits Form
    End Class

    Public Class ButtonX
        Inherits Button
        Public Property ColorTable As eButtonColor
        Public Property Style As eDotNetBarStyle

        Public Property FocusCuesEnabled As Boolean = True

        Protected Overrides ReadOnly Property ShowFocusCues As Boolean
            Get
                Return FocusCuesEnabled AndAlso MyBase.ShowFocusCues
            End Get
        End Property
    End Class

    Public Class LabelX
        Inherits Label
        Public Property AntiAlias As Boolean
        Public ReadOnly Property BackgroundStyle As New ElementStyle
    End Class

    Public Class MessageBoxEx
        Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function
    End Class

End Namespace

Namespace DevComponents.DotNetBar.Controls

    ''' <summary>A text box that takes FocusHighlightColor as its background while it has the focus.</summary>
    Public Class TextBoxX
        Inherits TextBox
        Private normalBackColor As Color
        Public ReadOnly Property Border As New ElementStyle
        Public Property FocusHighlightColor As Color
        Public Property FocusHighlightEnabled As Boolean

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            MyBase.OnEnter(e)
            normalBackColor = BackColor
            If FocusHighlightEnabled Then BackColor = FocusHighlightColor
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            MyBase.OnLeave(e)
            If FocusHighlightEnabled Then BackColor = normalBackColor
        End Sub
    End Class

    ''' <summary>
    ''' A group box whose title stands above the area that its controls' locations count from:
    ''' when the panel is made, its controls move down by the title's height.
    ''' </summary>
    Public Class GroupPanel
        Inherits GroupBox
        Public Property AntiAlias As Boolean
        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public ReadOnly Property Style As New ElementStyle
        Public ReadOnly Property StyleMouseDown As New ElementStyle
        Public ReadOnly Property StyleMouseOver As New ElementStyle

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            For Each child As Control In Controls
                child.Top += Font.Height
            Next
        End Sub
    End Class

End Namespace
