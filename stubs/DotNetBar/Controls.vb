' Stand-in for DevComponents DotNetBar: its buttons, labels, boxes and form, built on the Windows
' Forms controls themselves, with the extra properties that the designers in src/ set.
Imports System.ComponentModel

Namespace DevComponents.DotNetBar

    ''' <summary>Style settings that the designers set; they change nothing in this stand-in.</summary>
    Public Class ElementStyle
        Public Property [Class] As String = ""
        Public Property Name As String = ""
        Public Property CornerType As eCornerType
        Public Property TextColor As Color
        Public Property BackColor As Color
        Public Property BackColorSchemePart As eColorSchemePart
        Public Property BackColor2SchemePart As eColorSchemePart
        Public Property BackColorGradientAngle As Integer
        Public Property BorderTop As eStyleBorderType
        Public Property BorderTopColorSchemePart As eColorSchemePart
        Public Property BorderTopWidth As Integer
    End Class

    ''' <summary>A small button that an input control shows at its right edge while Visible.</summary>
    Public Class InputButton
        Friend ReadOnly Button As New Button With {.Dock = DockStyle.Right, .Width = 18, .Visible = False, .Cursor = Cursors.Default, .TabStop = False}
        Private m_Visible As Boolean
        Public Property Shortcut As eShortcut

        Public Property Visible As Boolean
            Get
                Return m_Visible
            End Get
            Set(ByVal value As Boolean)
                m_Visible = value
                Button.Visible = value
            End Set
        End Property

        Public Property Image As Image
            Get
                Return Button.Image
            End Get
            Set(ByVal value As Image)
                Button.Image = value
            End Set
        End Property
    End Class

    Public Class ButtonX
        Inherits Button
        Private m_TextAlignment As eButtonTextAlignment = eButtonTextAlignment.Center
        Public Property ColorTable As eButtonColor
        Public Property ImagePosition As eImagePosition
        Public Property PressedImage As Image
        Public Property Style As eDotNetBarStyle

        Public Property TextAlignment As eButtonTextAlignment
            Get
                Return m_TextAlignment
            End Get
            Set(ByVal value As eButtonTextAlignment)
                m_TextAlignment = value
                TextAlign = If(value = eButtonTextAlignment.Left, ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter)
                ImageAlign = TextAlign
                TextImageRelation = TextImageRelation.ImageBeforeText
            End Set
        End Property
    End Class

    Public Class LabelX
        Inherits Label
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property Style As eDotNetBarStyle

        Private m_TextAlignment As StringAlignment

        Public Property TextAlignment As StringAlignment
            Get
                Return m_TextAlignment
            End Get
            Set(ByVal value As StringAlignment)
                m_TextAlignment = value
                TextAlign = {ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight}(value)
            End Set
        End Property
    End Class

    Public Class Office2007Form
        Inherits Form
    End Class

End Namespace

Namespace DevComponents.DotNetBar.Controls

    Public Class CheckBoxX
        Inherits CheckBox
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property Style As eDotNetBarStyle
    End Class

    ''' <summary>A text box with a watermark setting and a custom button at its right edge.</summary>
    Public Class TextBoxX
        Inherits TextBox
        Public Event ButtonCustomClick As EventHandler
        Public Property WatermarkText As String = ""
        Public Property FocusHighlightEnabled As Boolean
        Public ReadOnly Property Border As New ElementStyle
        Public ReadOnly Property ButtonCustom As New InputButton

        Public Sub New()
            Controls.Add(ButtonCustom.Button)
            AddHandler ButtonCustom.Button.Click, Sub(sender, e) RaiseEvent ButtonCustomClick(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>A combo box that shows each item by its text whatever DrawMode the designer asks for.</summary>
    Public Class ComboBoxEx
        Inherits ComboBox
        Public Property Style As eDotNetBarStyle
        Public Property FocusHighlightEnabled As Boolean
        Public Shadows Property DrawMode As DrawMode
    End Class

End Namespace

Namespace DevComponents.DotNetBar.Validator

    ''' <summary>Takes the focus-highlight settings of the designers; it draws no highlight.</summary>
    Public Class Highlighter
        Inherits Component
        Public Property ContainerControl As Control
        Public Property LicenseKey As String = ""

        Public Sub SetHighlightOnFocus(ByVal control As Control, ByVal value As Boolean)
        End Sub
    End Class

End Namespace

Namespace DevComponents.Editors

    ''' <summary>An item of a ComboBoxEx, shown by its text.</summary>
    Public Class ComboItem
        Public Property Text As String = ""

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

End Namespace
