' Stand-in for the Krypton toolkit (ComponentFactory.Krypton.Toolkit): no registry serves it. Each
' control is a thin subclass of the matching Windows Forms control; the palette and state objects
' only hold the values that the designer files set.
Namespace ComponentFactory.Krypton.Toolkit

    Public Enum ButtonOrientation
        Auto
        FixedTop
    End Enum

    Public Enum ButtonStyle
        Standalone
    End Enum

    Public Enum LabelStyle
        NormalControl
        BoldControl
        TitlePanel
    End Enum

    Public Enum PaletteBackStyle
        ControlClient
        GridBackgroundSheet
    End Enum

    Public Enum PaletteBorderStyle
        ControlClient
    End Enum

    Public Enum PaletteButtonSpecStyle
        Generic
        Close
    End Enum

    <Flags()> Public Enum PaletteDrawBorders
        None = 0
        Top = 1
        Bottom = 2
        Left = 4
        Right = 8
    End Enum

    Public Enum PaletteModeManager
        ProfessionalSystem
    End Enum

    Public Enum TabBorderStyle
        SquareEqualMedium
        SlantEqualFar
    End Enum

    Public Class PaletteTabDraw
        Public Property BackColor1 As Color
        Public Property BackColor2 As Color
        Public Property BackColor3 As Color
        Public Property BackColor4 As Color
        Public Property BackColor5 As Color
        Public Property TextColor As Color
    End Class

    Public Class PaletteRibbonTab
        Public ReadOnly Property TabDraw As New PaletteTabDraw
    End Class

    Public Class PaletteBorder
        Public Property DrawBorders As PaletteDrawBorders
        Public Property Rounding As Integer
        Public Property Width As Integer
    End Class

    Public Class PaletteState
        Public Property BackStyle As PaletteBackStyle
        Public ReadOnly Property Border As New PaletteBorder
        Public ReadOnly Property BorderEdge As New PaletteBorder
        Public ReadOnly Property RibbonTab As New PaletteRibbonTab
    End Class

    Public Class ImageStates
        Public Property ImageCheckedNormal As Image
        Public Property ImageCheckedPressed As Image
        Public Property ImageCheckedTracking As Image
    End Class

    ''' <summary>
    ''' The values of a label or button. Text is the control's own Text.
    ''' </summary>
    Public Class ContentValues
        Private ReadOnly _owner As Control

        Public Sub New(ByVal owner As Control)
            _owner = owner
        End Sub

        ' The control shows the extra text after the text.
        Private _extraText As String

        Public Property Text As String
            Get
                Return If(String.IsNullOrEmpty(_extraText), _owner.Text, _owner.Text.Remove(_owner.Text.Length - _extraText.Length - 1))
            End Get
            Set(ByVal value As String)
                _owner.Text = If(String.IsNullOrEmpty(_extraText), value, value & " " & _extraText)
            End Set
        End Property

        Public Property ExtraText As String
            Get
                Return _extraText
            End Get
            Set(ByVal value As String)
                Dim shown As String = Text
                _extraText = value
                Text = shown
            End Set
        End Property

        Public Property Image As Image
        Public Property ImageTransparentColor As Color
        Public ReadOnly Property ImageStates As New ImageStates
    End Class

    ''' <summary>
    ''' A button that a form or a navigator shows; the shown button raises Click.
    ''' </summary>
    Public Class ButtonSpec
        Inherits Component

        Public Property ExtraText As String
        Public Property Image As Image
        Public Property Text As String
        Public Property Type As PaletteButtonSpecStyle
        Public Property UniqueName As String
        Public Event Click As EventHandler

        Friend Shared Function CreateStrip(ByVal specs As IEnumerable(Of ButtonSpec)) As FlowLayoutPanel
            Dim strip As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True, .FlowDirection = FlowDirection.RightToLeft}
            For Each spec As ButtonSpec In specs
                Dim btn As New Button With {.Text = If(String.IsNullOrEmpty(spec.Text), spec.Type.ToString, spec.Text), .Image = spec.Image, .Tag = spec, .AutoSize = True, .TextImageRelation = TextImageRelation.ImageBeforeText}
                Dim clicked As ButtonSpec = spec
                AddHandler btn.Click, Sub(sender, e) clicked.OnClick(e)
                strip.Controls.Add(btn)
            Next
            Return strip
        End Function

        Private Sub OnClick(ByVal e As EventArgs)
            RaiseEvent Click(Me, e)
        End Sub
    End Class

    Public Class ButtonSpecAny
        Inherits ButtonSpec
    End Class

    Public Class KryptonForm
        Inherits Form

        Public ReadOnly Property ButtonSpecs As New List(Of ButtonSpecAny)
        Public Property AllowButtonSpecToolTips As Boolean

        ' The button specs show in a strip along the top of the window.
        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            If ButtonSpecs.Count > 0 Then Controls.Add(ButtonSpec.CreateStrip(ButtonSpecs))
            MyBase.OnLoad(e)
        End Sub
    End Class

    Public Class KryptonManager
        Inherits Component

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property GlobalPaletteMode As PaletteModeManager
    End Class

    Public Class KryptonPanel
        Inherits Panel
        Implements ISupportInitialize

        Public Property PanelBackStyle As PaletteBackStyle
        Public ReadOnly Property OverrideFocus As New PaletteState
        Public ReadOnly Property StateCommon As New PaletteState
        Public ReadOnly Property StateDisabled As New PaletteState
        Public ReadOnly Property StateNormal As New PaletteState
        Public ReadOnly Property StatePressed As New PaletteState
        Public ReadOnly Property StateSelected As New PaletteState
        Public ReadOnly Property StateTracking As New PaletteState

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class KryptonLabel
        Inherits Label

        Public Sub New()
            Values = New ContentValues(Me)
            AutoSize = True
        End Sub

        Public ReadOnly Property Values As ContentValues
        Public Property LabelStyle As LabelStyle
    End Class

    ''' <summary>
    ''' A label that raises LinkClicked when it is clicked.
    ''' </summary>
    Public Class KryptonLinkLabel
        Inherits KryptonLabel

        Public Event LinkClicked As EventHandler

        Public Sub New()
            ForeColor = Color.Blue
            Cursor = Cursors.Hand
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            RaiseEvent LinkClicked(Me, e)
        End Sub
    End Class

    Public Class KryptonButton
        Inherits Button

        Public Sub New()
            Values = New ContentValues(Me)
        End Sub

        Public ReadOnly Property Values As ContentValues

        ' Mono closes a modal form as soon as its DialogResult is set, so the button's result would
        ' close it before Click runs. As on .NET, the form holds the result while Click runs and
        ' closes after it, unless Click has set the result back to None.
        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            Dim form As Form = FindForm()
            Dim result As DialogResult = DialogResult
            If form Is Nothing OrElse result = DialogResult.None Then
                MyBase.OnClick(e)
                Return
            End If
            GetType(Form).GetField("dialog_result", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(form, result)
            DialogResult = DialogResult.None
            MyBase.OnClick(e)
            DialogResult = result
            form.DialogResult = form.DialogResult
        End Sub
    End Class

    Public Class KryptonTextBox
        Inherits TextBox

        Public ReadOnly Property StateCommon As New PaletteState
    End Class

    Public Class KryptonBorderEdge
        Inherits Control

        Public Sub New()
            BackColor = SystemColors.ControlDark
        End Sub
    End Class

    Public Class KryptonDataGridView
        Inherits DataGridView

        Public Property HideOuterBorders As Boolean
        Public ReadOnly Property StateCommon As New PaletteState

        ' The item added for the new row, until a cell of it is edited. Until then its row stands
        ' for the new row, as on .NET, and the grid shows no other.
        Private _added As Object

        ' Mono's grid, once the current cell enters the new row, takes that row away while it is
        ' current and binds the added item in its place, which ends the new row again and adds more
        ' items. Here the item is added and the rows are bound afresh, so that it is an ordinary
        ' row under the current cell.
        Protected Overrides Sub OnUserAddedRow(ByVal e As DataGridViewRowEventArgs)
            Dim column As Integer = CurrentCell.ColumnIndex
            Dim manager As CurrencyManager = CType(BindingContext(DataSource, DataMember), CurrencyManager)
            manager.AddNew()
            manager.Refresh()
            CurrentCell = Rows(manager.Position).Cells(column)
            _added = manager.Current
            AllowUserToAddRows = False
        End Sub

        Protected Overrides Sub OnCellValueChanged(ByVal e As DataGridViewCellEventArgs)
            If _added IsNot Nothing AndAlso e.RowIndex >= 0 AndAlso Rows(e.RowIndex).DataBoundItem Is _added Then
                _added = Nothing
                AllowUserToAddRows = True
            End If
            MyBase.OnCellValueChanged(e)
        End Sub

        ' As on .NET, the added item goes again once the current cell leaves its row unedited.
        Protected Overrides Function SetCurrentCellAddressCore(ByVal columnIndex As Integer, ByVal rowIndex As Integer, ByVal setAnchorCellAddress As Boolean, ByVal validateCurrentCell As Boolean, ByVal throughMouseClick As Boolean) As Boolean
            If Not MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick) Then Return False
            If _added IsNot Nothing AndAlso (CurrentRow Is Nothing OrElse CurrentRow.DataBoundItem IsNot _added) Then
                Dim added As Object = _added
                _added = Nothing
                CType(BindingContext(DataSource, DataMember), CurrencyManager).List.Remove(added)
                AllowUserToAddRows = True
            End If
            Return True
        End Function

        ' Each binding hooks the two handlers below to its manager, once.
        Protected Overrides Sub OnDataBindingComplete(ByVal e As DataGridViewBindingCompleteEventArgs)
            Dim manager As CurrencyManager = CType(BindingContext(DataSource, DataMember), CurrencyManager)
            RemoveHandler manager.MetaDataChanged, AddressOf KeepPositionInList
            AddHandler manager.MetaDataChanged, AddressOf KeepPositionInList
            RemoveHandler manager.ItemChanged, AddressOf KeepAddedChangedByProgram
            AddHandler manager.ItemChanged, AddressOf KeepAddedChangedByProgram
            MyBase.OnDataBindingComplete(e)
        End Sub

        ' Mono's grid, when its list is replaced by a shorter one while a row beyond the new list
        ' is current, rebinds its rows on the manager's metadata change while the position still
        ' names that row, and throws. The manager is refreshed first, which moves its position
        ' into the new list.
        Private Sub KeepPositionInList(ByVal sender As Object, ByVal e As EventArgs)
            Dim manager As CurrencyManager = CType(sender, CurrencyManager)
            If manager.Position >= manager.Count Then manager.Refresh()
        End Sub

        ' The added item that the program changes and shows through a reset of the bindings (a built
        ' string) stays, as an edited one does. The manager tells of the reset before the grid
        ' rebinds its rows and moves the current cell.
        Private Sub KeepAddedChangedByProgram(ByVal sender As Object, ByVal e As ItemChangedEventArgs)
            If _added IsNot Nothing AndAlso CType(sender, CurrencyManager).List.Contains(_added) Then
                _added = Nothing
                AllowUserToAddRows = True
            End If
        End Sub
    End Class

    Public Class KryptonDataGridViewButtonColumn
        Inherits DataGridViewButtonColumn
    End Class

End Namespace
