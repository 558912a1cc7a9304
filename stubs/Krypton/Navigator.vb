' Stand-in for the Krypton navigator (ComponentFactory.Krypton.Navigator), which no registry
' serves: a TabControl whose pages are TabPages, with only the members the forms use.
Namespace ComponentFactory.Krypton.Navigator

    Public Enum CloseButtonAction
        None
    End Enum

    Public Enum ButtonDisplay
        Hide
    End Enum

    ''' <summary>Two colours of a background; kept, nothing draws them.</summary>
    Public Class PaletteBack
        Public Property Color1 As Color
        Public Property Color2 As Color
    End Class

    Public Class PaletteButton
        Public ReadOnly Property Back As New PaletteBack
    End Class

    Public Class PaletteNavigatorState
        Public ReadOnly Property OverflowButton As New PaletteButton
        Public ReadOnly Property Page As New PaletteBack
        Public ReadOnly Property Panel As New PaletteBack
    End Class

    Public Class NavigatorBar
        Public Property BarOrientation As VisualOrientation
        Public Property ItemOrientation As ButtonOrientation
    End Class

    Public Class NavigatorButton
        Public Property CloseButtonAction As CloseButtonAction
        Public Property CloseButtonDisplay As ButtonDisplay
    End Class

    Public Class KryptonPage
        Inherits TabPage
        Implements ISupportInitialize

        Public Property TextTitle As String
        Public Property TextDescription As String
        Public Property ToolTipTitle As String
        Public Property UniqueName As String
        Public Property Flags As Integer
        Public Property LastVisibleSet As Boolean
        Public Property AutoHiddenSlideSize As Size
        Public ReadOnly Property StateCommon As New PaletteNavigatorState

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The navigator's pages: its tab pages.</summary>
    Public Class KryptonPageCollection
        Private ReadOnly owner As TabControl

        Public Sub New(ByVal owner As TabControl)
            Me.owner = owner
        End Sub

        Public Sub AddRange(ByVal pages As KryptonPage())
            owner.TabPages.AddRange(pages)
        End Sub
    End Class

    Public Class KryptonNavigator
        Inherits TabControl
        Implements ISupportInitialize

        Public Sub New()
            Pages = New KryptonPageCollection(Me)
        End Sub

        ''' <summary>
        ''' Pages here offers only AddRange, which hands the pages straight to the TabControl's
        ''' TabPages. The library's KryptonPageCollection is a full collection that can also add,
        ''' remove, count and index pages.
        ''' </summary>
        Public ReadOnly Property Pages As KryptonPageCollection
        Public Property AllowPageReorder As Boolean
        Public ReadOnly Property Bar As New NavigatorBar
        Public ReadOnly Property Button As New NavigatorButton
        Public ReadOnly Property StateCommon As New PaletteNavigatorState

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
