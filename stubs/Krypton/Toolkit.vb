' Stand-in for the Krypton toolkit (ComponentFactory.Krypton.Toolkit), which no registry serves:
' plain Windows Forms controls underneath, with only the members the forms use.
Namespace ComponentFactory.Krypton.Toolkit

    Public Enum VisualOrientation
        Left
    End Enum

    Public Enum ButtonOrientation
        FixedTop
    End Enum

    Public Enum LabelStyle
        TitlePanel
    End Enum

    Public Class KryptonForm
        Inherits Form
    End Class

    ''' <summary>Palette manager; nothing reads it.</summary>
    Public Class KryptonManager
        Inherits Component

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
    End Class

    ''' <summary>Custom palette; nothing reads it.</summary>
    Public Class KryptonPalette
        Inherits Component

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
    End Class

    Public Class KryptonCommand
        Inherits Component

        Public Property Text As String
    End Class

    Public Class KryptonPanel
        Inherits Panel
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The text values of a label; Text is the control's own Text.</summary>
    Public Class LabelValues
        Private ReadOnly owner As Control

        Public Sub New(ByVal owner As Control)
            Me.owner = owner
        End Sub

        Public Property Text As String
            Get
                Return owner.Text
            End Get
            Set(ByVal value As String)
                owner.Text = value
            End Set
        End Property
    End Class

    Public Class KryptonLabel
        Inherits Label

        Public Sub New()
            Values = New LabelValues(Me)
        End Sub

        Public ReadOnly Property Values As LabelValues

        ''' <summary>
        ''' LabelStyle is only stored here and changes nothing on screen, whereas the library
        ''' restyles the label by it.
        ''' </summary>
        Public Property LabelStyle As LabelStyle
    End Class

    Public Class KryptonLinkLabel
        Inherits LinkLabel

        Public Sub New()
            Values = New LabelValues(Me)
        End Sub

        Public ReadOnly Property Values As LabelValues
    End Class

    ''' <summary>The text and image of a button, kept on the button itself.</summary>
    Public Class ButtonValues
        Private ReadOnly owner As Button

        Public Sub New(ByVal owner As Button)
            Me.owner = owner
        End Sub

        Public Property Text As String
            Get
                Return owner.Text
            End Get
            Set(ByVal value As String)
                owner.Text = value
            End Set
        End Property

        Public Property Image As Image
            Get
                Return owner.Image
            End Get
            Set(ByVal value As Image)
                owner.Image = value
            End Set
        End Property
    End Class

    Public Class KryptonButton
        Inherits Button

        Public Sub New()
            Values = New ButtonValues(Me)
        End Sub

        Public ReadOnly Property Values As ButtonValues
    End Class

    Public Class KryptonTextBox
        Inherits TextBox
    End Class

    Public Class KryptonDateTimePicker
        Inherits DateTimePicker
    End Class

    ''' <summary>The heading of a group box: the group box's own Text.</summary>
    Public Class GroupBoxValues
        Private ReadOnly owner As GroupBox

        Public Sub New(ByVal owner As GroupBox)
            Me.owner = owner
        End Sub

        Public Property Heading As String
            Get
                Return owner.Text
            End Get
            Set(ByVal value As String)
                owner.Text = value
            End Set
        End Property
    End Class

    Public Class KryptonGroupBox
        Inherits GroupBox
        Implements ISupportInitialize

        Public Sub New()
            Panel = New Panel With {.Dock = DockStyle.Fill}
            Controls.Add(Panel)
            Values = New GroupBoxValues(Me)
        End Sub

        ''' <summary>The area inside the frame that holds the group's controls.</summary>
        Public ReadOnly Property Panel As Panel

        Public ReadOnly Property Values As GroupBoxValues

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>SplitContainer already has Panel1, Panel2 and ISupportInitialize.</summary>
    Public Class KryptonSplitContainer
        Inherits SplitContainer
    End Class

End Namespace
