<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Configurator
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.KN = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.navConString = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KDGV = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.IsDefault = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ConKeyDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ConStringDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ConState = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.Build = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewButtonColumn()
        Me.ConnectionListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.navApplications = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.btnSave = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cbPIC = New System.Windows.Forms.ComboBox()
        Me.cbPDU = New System.Windows.Forms.ComboBox()
        Me.cbPSM = New System.Windows.Forms.ComboBox()
        Me.cbPBS = New System.Windows.Forms.ComboBox()
        Me.KryptonLabel17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.myStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.status = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TTIONCheckBox = New System.Windows.Forms.CheckBox()
        Me.ErrorProvider2 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.KryptonManager1 = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.btnAbout = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.btsAbout = New ComponentFactory.Krypton.Navigator.ButtonSpecNavigator()
        CType(Me.KN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KN.SuspendLayout()
        CType(Me.navConString, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navConString.SuspendLayout()
        CType(Me.KDGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ConnectionListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navApplications, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navApplications.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KN
        '
        Me.KN.Bar.ItemOrientation = ComponentFactory.Krypton.Toolkit.ButtonOrientation.FixedTop
        Me.KN.Bar.ItemSizing = ComponentFactory.Krypton.Navigator.BarItemSizing.SameWidthAndHeight
        Me.KN.Bar.TabBorderStyle = ComponentFactory.Krypton.Toolkit.TabBorderStyle.SlantEqualFar
        Me.KN.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KN.Button.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Navigator.ButtonSpecNavigator() {Me.btsAbout})
        Me.KN.Button.CloseButton.ExtraText = ""
        Me.KN.Button.CloseButton.Image = Nothing
        Me.KN.Button.CloseButton.Text = ""
        Me.KN.Button.CloseButton.UniqueName = "CC1644FC76CB4B78CC1644FC76CB4B78"
        Me.KN.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.HidePage
        Me.KN.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KN.Button.ContextButton.ExtraText = ""
        Me.KN.Button.ContextButton.Image = Nothing
        Me.KN.Button.ContextButton.Text = ""
        Me.KN.Button.ContextButton.UniqueName = "F59FAA24E6334CC0F59FAA24E6334CC0"
        Me.KN.Button.NextButton.ExtraText = ""
        Me.KN.Button.NextButton.Image = Nothing
        Me.KN.Button.NextButton.Text = ""
        Me.KN.Button.NextButton.UniqueName = "7D466733DED74A707D466733DED74A70"
        Me.KN.Button.PreviousButton.ExtraText = ""
        Me.KN.Button.PreviousButton.Image = Nothing
        Me.KN.Button.PreviousButton.Text = ""
        Me.KN.Button.PreviousButton.UniqueName = "250AA4D08F0043CE250AA4D08F0043CE"
        Me.KN.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KN.Group.GroupBorderStyle = CType(53, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KN.Header.HeaderValuesPrimary.Description = ""
        Me.KN.Header.HeaderValuesPrimary.Heading = "(Empty)"
        Me.KN.Header.HeaderValuesPrimary.Image = Nothing
        Me.KN.Header.HeaderValuesSecondary.Description = ""
        Me.KN.Header.HeaderValuesSecondary.Heading = " "
        Me.KN.Header.HeaderValuesSecondary.Image = Nothing
        Me.KN.Location = New System.Drawing.Point(0, 0)
        Me.KN.Name = "KN"
        Me.KN.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.BarCheckButtonGroupInside
        Me.KN.OverrideFocus.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.KN.OverrideFocus.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.KN.OverrideFocus.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.KN.OverrideFocus.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.KN.OverrideFocus.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.KN.OverrideFocus.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.KN.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.navConString, Me.navApplications})
        Me.KN.SelectedIndex = 0
        Me.KN.Size = New System.Drawing.Size(824, 520)
        Me.KN.Stack.CheckButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.KN.StateCommon.BorderEdge.Width = 0
        Me.KN.StateCommon.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.KN.StateCommon.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.KN.StateCommon.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.KN.StateCommon.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.KN.StateCommon.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.KN.StateCommon.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.KN.StateDisabled.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.KN.StateDisabled.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.KN.StateDisabled.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.KN.StateDisabled.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.KN.StateDisabled.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.KN.StateDisabled.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.KN.StateNormal.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.KN.StateNormal.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.KN.StateNormal.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.KN.StateNormal.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.KN.StateNormal.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.KN.StateNormal.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.KN.StatePressed.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.KN.StatePressed.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.KN.StatePressed.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.KN.StatePressed.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.KN.StatePressed.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.KN.StatePressed.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.KN.StateSelected.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.KN.StateSelected.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.KN.StateSelected.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.KN.StateSelected.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.KN.StateSelected.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.KN.StateSelected.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.KN.StateTracking.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.KN.StateTracking.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.KN.StateTracking.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.KN.StateTracking.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.KN.StateTracking.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.KN.StateTracking.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.KN.TabIndex = 0
        Me.KN.Text = "KryptonNavigator1"
        '
        'navConString
        '
        Me.navConString.Controls.Add(Me.KDGV)
        Me.navConString.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navConString.Name = "navConString"
        Me.navConString.OverrideFocus.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.navConString.OverrideFocus.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.navConString.OverrideFocus.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.navConString.OverrideFocus.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.navConString.OverrideFocus.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.navConString.OverrideFocus.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.navConString.Size = New System.Drawing.Size(822, 475)
        Me.navConString.StateCommon.BorderEdge.Width = 0
        Me.navConString.StateCommon.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.navConString.StateCommon.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.navConString.StateCommon.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.navConString.StateCommon.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.navConString.StateCommon.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.navConString.StateCommon.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.navConString.StateDisabled.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.navConString.StateDisabled.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.navConString.StateDisabled.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.navConString.StateDisabled.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.navConString.StateDisabled.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.navConString.StateDisabled.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.navConString.StateNormal.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.navConString.StateNormal.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.navConString.StateNormal.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.navConString.StateNormal.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.navConString.StateNormal.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.navConString.StateNormal.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.navConString.StatePressed.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.navConString.StatePressed.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.navConString.StatePressed.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.navConString.StatePressed.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.navConString.StatePressed.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.navConString.StatePressed.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.navConString.StateSelected.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.navConString.StateSelected.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.navConString.StateSelected.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.navConString.StateSelected.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.navConString.StateSelected.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.navConString.StateSelected.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.navConString.StateTracking.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.navConString.StateTracking.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.navConString.StateTracking.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.navConString.StateTracking.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.navConString.StateTracking.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.navConString.StateTracking.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.navConString.Text = "Connections"
        Me.navConString.ToolTipTitle = "Page ToolTip"
        Me.navConString.UniqueName = "2A7EB75A7D0F4B8B2A7EB75A7D0F4B8B"
        '
        'KDGV
        '
        Me.KDGV.AutoGenerateColumns = False
        Me.KDGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.KDGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IsDefault, Me.ConKeyDataGridViewTextBoxColumn, Me.ConStringDataGridViewTextBoxColumn, Me.ConState, Me.Build})
        Me.KDGV.DataSource = Me.ConnectionListBindingSource
        Me.KDGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KDGV.HideOuterBorders = True
        Me.KDGV.Location = New System.Drawing.Point(0, 0)
        Me.KDGV.MultiSelect = False
        Me.KDGV.Name = "KDGV"
        Me.KDGV.RowTemplate.Height = 35
        Me.KDGV.Size = New System.Drawing.Size(822, 475)
        Me.KDGV.StateCommon.BackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.KDGV.TabIndex = 0
        '
        'IsDefault
        '
        Me.IsDefault.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.IsDefault.DataPropertyName = "IsDefault"
        Me.IsDefault.HeaderText = "Default"
        Me.IsDefault.Name = "IsDefault"
        Me.IsDefault.ReadOnly = True
        Me.IsDefault.Width = 55
        '
        'ConKeyDataGridViewTextBoxColumn
        '
        Me.ConKeyDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.ConKeyDataGridViewTextBoxColumn.DataPropertyName = "ConKey"
        Me.ConKeyDataGridViewTextBoxColumn.HeaderText = "Key"
        Me.ConKeyDataGridViewTextBoxColumn.MinimumWidth = 100
        Me.ConKeyDataGridViewTextBoxColumn.Name = "ConKeyDataGridViewTextBoxColumn"
        '
        'ConStringDataGridViewTextBoxColumn
        '
        Me.ConStringDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ConStringDataGridViewTextBoxColumn.DataPropertyName = "ConString"
        Me.ConStringDataGridViewTextBoxColumn.HeaderText = "Connection String"
        Me.ConStringDataGridViewTextBoxColumn.Name = "ConStringDataGridViewTextBoxColumn"
        '
        'ConState
        '
        Me.ConState.DataPropertyName = "ConState"
        Me.ConState.HeaderText = "Test"
        Me.ConState.Name = "ConState"
        Me.ConState.ReadOnly = True
        Me.ConState.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ConState.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Build
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Build.DefaultCellStyle = DataGridViewCellStyle1
        Me.Build.HeaderText = "Build"
        Me.Build.Name = "Build"
        Me.Build.Text = "Build"
        Me.Build.UseColumnTextForButtonValue = True
        '
        'ConnectionListBindingSource
        '
        Me.ConnectionListBindingSource.DataSource = GetType([LIB].ConnectionStr)
        Me.ConnectionListBindingSource.Sort = ""
        '
        'navApplications
        '
        Me.navApplications.Controls.Add(Me.btnSave)
        Me.navApplications.Controls.Add(Me.cbPIC)
        Me.navApplications.Controls.Add(Me.cbPDU)
        Me.navApplications.Controls.Add(Me.cbPSM)
        Me.navApplications.Controls.Add(Me.cbPBS)
        Me.navApplications.Controls.Add(Me.KryptonLabel17)
        Me.navApplications.Controls.Add(Me.KryptonLabel15)
        Me.navApplications.Controls.Add(Me.KryptonLabel14)
        Me.navApplications.Controls.Add(Me.KryptonLabel13)
        Me.navApplications.Margin = New System.Windows.Forms.Padding(2)
        Me.navApplications.MinimumSize = New System.Drawing.Size(38, 41)
        Me.navApplications.Name = "navApplications"
        Me.navApplications.OverrideFocus.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.navApplications.OverrideFocus.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.navApplications.OverrideFocus.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.navApplications.OverrideFocus.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.navApplications.OverrideFocus.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.navApplications.OverrideFocus.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.navApplications.Size = New System.Drawing.Size(822, 492)
        Me.navApplications.StateCommon.BorderEdge.Width = 0
        Me.navApplications.StateCommon.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.navApplications.StateCommon.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.navApplications.StateCommon.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.navApplications.StateCommon.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.navApplications.StateCommon.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.navApplications.StateCommon.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.navApplications.StateDisabled.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.navApplications.StateDisabled.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.navApplications.StateDisabled.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.navApplications.StateDisabled.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.navApplications.StateDisabled.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.navApplications.StateDisabled.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.navApplications.StateNormal.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.navApplications.StateNormal.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.navApplications.StateNormal.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.navApplications.StateNormal.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.navApplications.StateNormal.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.navApplications.StateNormal.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.navApplications.StatePressed.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.navApplications.StatePressed.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.navApplications.StatePressed.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.navApplications.StatePressed.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.navApplications.StatePressed.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.navApplications.StatePressed.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.navApplications.StateSelected.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.navApplications.StateSelected.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.navApplications.StateSelected.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.navApplications.StateSelected.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.navApplications.StateSelected.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.navApplications.StateSelected.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.navApplications.StateTracking.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.navApplications.StateTracking.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.navApplications.StateTracking.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.navApplications.StateTracking.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.navApplications.StateTracking.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.navApplications.StateTracking.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.navApplications.Text = "Applications"
        Me.navApplications.ToolTipTitle = "Page ToolTip"
        Me.navApplications.UniqueName = "E686CB3F39174CC6E686CB3F39174CC6"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(510, 370)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(95, 36)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "Save"
        Me.btnSave.Values.ExtraText = ""
        Me.btnSave.Values.Image = Nothing
        Me.btnSave.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnSave.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnSave.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnSave.Values.Text = "Save"
        '
        'cbPIC
        '
        Me.cbPIC.FormattingEnabled = True
        Me.cbPIC.Location = New System.Drawing.Point(302, 183)
        Me.cbPIC.Margin = New System.Windows.Forms.Padding(2)
        Me.cbPIC.Name = "cbPIC"
        Me.cbPIC.Size = New System.Drawing.Size(170, 21)
        Me.cbPIC.TabIndex = 1
        '
        'cbPDU
        '
        Me.cbPDU.FormattingEnabled = True
        Me.cbPDU.Location = New System.Drawing.Point(302, 137)
        Me.cbPDU.Margin = New System.Windows.Forms.Padding(2)
        Me.cbPDU.Name = "cbPDU"
        Me.cbPDU.Size = New System.Drawing.Size(170, 21)
        Me.cbPDU.TabIndex = 1
        '
        'cbPSM
        '
        Me.cbPSM.FormattingEnabled = True
        Me.cbPSM.Location = New System.Drawing.Point(302, 92)
        Me.cbPSM.Margin = New System.Windows.Forms.Padding(2)
        Me.cbPSM.Name = "cbPSM"
        Me.cbPSM.Size = New System.Drawing.Size(170, 21)
        Me.cbPSM.TabIndex = 1
        '
        'cbPBS
        '
        Me.cbPBS.FormattingEnabled = True
        Me.cbPBS.Location = New System.Drawing.Point(302, 51)
        Me.cbPBS.Margin = New System.Windows.Forms.Padding(2)
        Me.cbPBS.Name = "cbPBS"
        Me.cbPBS.Size = New System.Drawing.Size(170, 21)
        Me.cbPBS.TabIndex = 1
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.Location = New System.Drawing.Point(34, 186)
        Me.KryptonLabel17.Margin = New System.Windows.Forms.Padding(2)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.Size = New System.Drawing.Size(188, 22)
        Me.KryptonLabel17.TabIndex = 0
        Me.KryptonLabel17.Text = "Lanletec Internet Communicator"
        Me.KryptonLabel17.Values.ExtraText = ""
        Me.KryptonLabel17.Values.Image = Nothing
        Me.KryptonLabel17.Values.Text = "Lanletec Internet Communicator"
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(34, 141)
        Me.KryptonLabel15.Margin = New System.Windows.Forms.Padding(2)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(121, 22)
        Me.KryptonLabel15.TabIndex = 0
        Me.KryptonLabel15.Text = "Document Uploader"
        Me.KryptonLabel15.Values.ExtraText = ""
        Me.KryptonLabel15.Values.Image = Nothing
        Me.KryptonLabel15.Values.Text = "Document Uploader"
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(34, 95)
        Me.KryptonLabel14.Margin = New System.Windows.Forms.Padding(2)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(174, 22)
        Me.KryptonLabel14.TabIndex = 0
        Me.KryptonLabel14.Text = "Lanletec School Management"
        Me.KryptonLabel14.Values.ExtraText = ""
        Me.KryptonLabel14.Values.Image = Nothing
        Me.KryptonLabel14.Values.Text = "Lanletec School Management"
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(34, 54)
        Me.KryptonLabel13.Margin = New System.Windows.Forms.Padding(2)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(164, 22)
        Me.KryptonLabel13.TabIndex = 0
        Me.KryptonLabel13.Text = "Lanletec Management Suite"
        Me.KryptonLabel13.Values.ExtraText = ""
        Me.KryptonLabel13.Values.Image = Nothing
        Me.KryptonLabel13.Values.Text = "Lanletec Management Suite"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.myStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 520)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.Size = New System.Drawing.Size(824, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'myStatus
        '
        Me.myStatus.Name = "myStatus"
        Me.myStatus.Size = New System.Drawing.Size(16, 17)
        Me.myStatus.Text = "..."
        '
        'status
        '
        Me.status.Name = "status"
        Me.status.Size = New System.Drawing.Size(36, 17)
        Me.status.Text = "Ready"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'TTIONCheckBox
        '
        Me.TTIONCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.TTIONCheckBox.Location = New System.Drawing.Point(196, 228)
        Me.TTIONCheckBox.Name = "TTIONCheckBox"
        Me.TTIONCheckBox.Size = New System.Drawing.Size(61, 24)
        Me.TTIONCheckBox.TabIndex = 5
        Me.TTIONCheckBox.UseVisualStyleBackColor = False
        '
        'ErrorProvider2
        '
        Me.ErrorProvider2.ContainerControl = Me
        Me.ErrorProvider2.DataSource = Me.ConnectionListBindingSource
        '
        'KryptonManager1
        '
        Me.KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.ProfessionalSystem
        '
        'btnAbout
        '
        Me.btnAbout.ExtraText = ""
        Me.btnAbout.Image = Nothing
        Me.btnAbout.Text = "About"
        Me.btnAbout.UniqueName = "5319F8091E6A40035319F8091E6A4003"
        '
        'btsAbout
        '
        Me.btsAbout.ExtraText = ""
        Me.btsAbout.Image = My.Resources.Resources.ico_Jalrato
        Me.btsAbout.Text = "About"
        Me.btsAbout.UniqueName = "B0E1F1333FA24A2AB0E1F1333FA24A2A"
        '
        'Configurator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.btnAbout})
        Me.ClientSize = New System.Drawing.Size(824, 542)
        Me.Controls.Add(Me.KN)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "Configurator"
        Me.Text = "TellaDex"
        CType(Me.KN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KN.ResumeLayout(False)
        CType(Me.navConString, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navConString.ResumeLayout(False)
        CType(Me.KDGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ConnectionListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navApplications, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navApplications.ResumeLayout(False)
        Me.navApplications.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents KN As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents navConString As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents status As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ConnectionListBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TTIONCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents KDGV As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents myStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ErrorProvider2 As System.Windows.Forms.ErrorProvider
    Friend WithEvents KryptonManager1 As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents btnAbout As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents IsDefault As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ConKeyDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ConStringDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ConState As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents Build As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewButtonColumn
    Friend WithEvents navApplications As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents cbPIC As System.Windows.Forms.ComboBox
    Friend WithEvents cbPDU As System.Windows.Forms.ComboBox
    Friend WithEvents cbPSM As System.Windows.Forms.ComboBox
    Friend WithEvents cbPBS As System.Windows.Forms.ComboBox
    Friend WithEvents KryptonLabel17 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnSave As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btsAbout As ComponentFactory.Krypton.Navigator.ButtonSpecNavigator
End Class
