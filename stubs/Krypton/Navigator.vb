' Stand-in for the Krypton navigator (ComponentFactory.Krypton.Navigator): no registry serves it.
' The navigator shows a bar with one check button per page, then its button specs, above the
' selected page; the other objects only hold the values that the designer files set.
Namespace ComponentFactory.Krypton.Navigator

    Public Enum BarItemSizing
        Individual
        SameWidthAndHeight
    End Enum

    Public Enum ButtonDisplay
        Logic
        Hide
    End Enum

    Public Enum ButtonDisplayLogic
        Context
        None
    End Enum

    Public Enum CloseButtonAction
        RemovePage
        HidePage
    End Enum

    Public Enum NavigatorMode
        BarTabGroup
        BarCheckButtonGroupInside
    End Enum

    Public Class ButtonSpecNavigator
        Inherits ButtonSpec
    End Class

    Public Class NavigatorBar
        Public Property ItemOrientation As ButtonOrientation
        Public Property ItemSizing As BarItemSizing
        Public Property TabBorderStyle As TabBorderStyle
    End Class

    Public Class NavigatorButton
        Public Property ButtonDisplayLogic As ButtonDisplayLogic
        Public ReadOnly Property ButtonSpecs As New List(Of ButtonSpecNavigator)
        Public ReadOnly Property CloseButton As New ButtonSpec
        Public ReadOnly Property ContextButton As New ButtonSpec
        Public ReadOnly Property NextButton As New ButtonSpec
        Public ReadOnly Property PreviousButton As New ButtonSpec
        Public Property CloseButtonAction As CloseButtonAction
        Public Property CloseButtonDisplay As ButtonDisplay
    End Class

    Public Class NavigatorGroup
        Public Property GroupBorderStyle As PaletteBorderStyle
    End Class

    Public Class HeaderValues
        Public Property Description As String
        Public Property Heading As String
        Public Property Image As Image
    End Class

    Public Class NavigatorHeader
        Public ReadOnly Property HeaderValuesPrimary As New HeaderValues
        Public ReadOnly Property HeaderValuesSecondary As New HeaderValues
    End Class

    Public Class NavigatorStack
        Public Property CheckButtonStyle As ButtonStyle
    End Class

    Public Class KryptonPage
        Inherits KryptonPanel

        Private _imageSmall As Image

        ' The page's check button in the navigator's bar.
        Friend ReadOnly Tab As New RadioButton With {.Appearance = Appearance.Button, .AutoSize = True, .MinimumSize = New Size(0, 28), .TextImageRelation = TextImageRelation.ImageBeforeText}

        Public Property ToolTipTitle As String
        Public Property UniqueName As String

        Public Property ImageSmall As Image
            Get
                Return _imageSmall
            End Get
            Set(ByVal value As Image)
                _imageSmall = value
                Tab.Image = value
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            Tab.Text = Text
        End Sub
    End Class

    Public Class KryptonPageCollection
        Inherits List(Of KryptonPage)

        Private ReadOnly _owner As KryptonNavigator

        Friend Sub New(ByVal owner As KryptonNavigator)
            _owner = owner
        End Sub

        ''' <summary>
        ''' Only AddRange shows pages in the navigator here; Add, Insert and Remove, inherited from
        ''' List, change the list alone, unlike Krypton, whose page collection updates the navigator
        ''' on every change.
        ''' </summary>
        Public Shadows Sub AddRange(ByVal pages As KryptonPage())
            For Each page As KryptonPage In pages
                Add(page)
                _owner.AddPage(page)
            Next
        End Sub
    End Class

    Public Class KryptonNavigator
        Inherits KryptonPanel

        Private ReadOnly _tabs As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
        Private _selectedPage As KryptonPage

        Public Event SelectedPageChanged As EventHandler

        Public Sub New()
            Pages = New KryptonPageCollection(Me)
            Controls.Add(_tabs)
        End Sub

        Public ReadOnly Property Pages As KryptonPageCollection
        Public ReadOnly Property Bar As New NavigatorBar
        Public ReadOnly Property Button As New NavigatorButton
        Public ReadOnly Property Group As New NavigatorGroup
        Public ReadOnly Property Header As New NavigatorHeader
        Public ReadOnly Property Stack As New NavigatorStack
        ''' <summary>
        ''' The mode is only held here and the layout is always the bar of check buttons, whereas
        ''' Krypton lays the navigator out by its mode.
        ''' </summary>
        Public Property NavigatorMode As NavigatorMode

        Friend Sub AddPage(ByVal page As KryptonPage)
            page.Dock = DockStyle.Fill
            page.Visible = False
            Controls.Add(page)
            page.BringToFront()
            _tabs.Controls.Add(page.Tab)
            AddHandler page.Tab.Click, Sub(sender, e) SelectedPage = page
            If _selectedPage Is Nothing Then SelectedPage = page
        End Sub

        ''' <summary>
        ''' Setting another page shows it alone, checks its button and raises SelectedPageChanged.
        ''' </summary>
        Public Property SelectedPage As KryptonPage
            Get
                Return _selectedPage
            End Get
            Set(ByVal value As KryptonPage)
                If value Is _selectedPage Then Return
                _selectedPage = value
                For Each page As KryptonPage In Pages
                    page.Visible = page Is value
                Next
                value.Tab.Checked = True
                RaiseEvent SelectedPageChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property SelectedIndex As Integer
            Get
                Return Pages.IndexOf(_selectedPage)
            End Get
            Set(ByVal value As Integer)
                SelectedPage = Pages(value)
            End Set
        End Property

        Protected Overrides Sub OnCreateControl()
            ' Button specs are read once, when the control is created; specs added later never
            ' show here, unlike Krypton, which shows them as they are added.
            If Button.ButtonSpecs.Count > 0 Then _tabs.Controls.Add(ButtonSpec.CreateStrip(Button.ButtonSpecs))
            MyBase.OnCreateControl()
        End Sub
    End Class

End Namespace
