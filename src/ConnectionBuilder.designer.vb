<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConnectionBuilder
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
        Me.components = New System.ComponentModel.Container
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.SQLPage = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cbNet = New System.Windows.Forms.ComboBox
        Me.cbServer = New System.Windows.Forms.ComboBox
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cbDatabase = New System.Windows.Forms.ComboBox
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtUid = New System.Windows.Forms.TextBox
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtTimeout = New System.Windows.Forms.TextBox
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonBorderEdge1 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.KryptonBorderEdge2 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
        Me.LoginInfo = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ODBCPage = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.ODBCComboBox = New System.Windows.Forms.ComboBox
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ODBCUIDTextBox = New System.Windows.Forms.TextBox
        Me.ODBCPWDTextBox = New System.Windows.Forms.TextBox
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonPanel2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.btnTest = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.txtStatus = New System.Windows.Forms.TextBox
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.SQLPage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SQLPage.SuspendLayout()
        CType(Me.ODBCPage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ODBCPage.SuspendLayout()
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel2.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.KryptonNavigator1)
        Me.KryptonPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.PanelBackStyle = CType(16, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonPanel1.Size = New System.Drawing.Size(617, 387)
        Me.KryptonPanel1.TabIndex = 0
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Bar.ItemSizing = ComponentFactory.Krypton.Navigator.BarItemSizing.SameWidthAndHeight
        Me.KryptonNavigator1.Bar.TabBorderStyle = ComponentFactory.Krypton.Toolkit.TabBorderStyle.SquareEqualMedium
        Me.KryptonNavigator1.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator1.Button.CloseButton.ExtraText = ""
        Me.KryptonNavigator1.Button.CloseButton.Image = Nothing
        Me.KryptonNavigator1.Button.CloseButton.Text = ""
        Me.KryptonNavigator1.Button.CloseButton.UniqueName = "910E95F8028D4965910E95F8028D4965"
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Button.ContextButton.ExtraText = ""
        Me.KryptonNavigator1.Button.ContextButton.Image = Nothing
        Me.KryptonNavigator1.Button.ContextButton.Text = ""
        Me.KryptonNavigator1.Button.ContextButton.UniqueName = "EE024F1817274932EE024F1817274932"
        Me.KryptonNavigator1.Button.NextButton.ExtraText = ""
        Me.KryptonNavigator1.Button.NextButton.Image = Nothing
        Me.KryptonNavigator1.Button.NextButton.Text = ""
        Me.KryptonNavigator1.Button.NextButton.UniqueName = "AEE26C8287C04EA2AEE26C8287C04EA2"
        Me.KryptonNavigator1.Button.PreviousButton.ExtraText = ""
        Me.KryptonNavigator1.Button.PreviousButton.Image = Nothing
        Me.KryptonNavigator1.Button.PreviousButton.Text = ""
        Me.KryptonNavigator1.Button.PreviousButton.UniqueName = "CF838160652744AACF838160652744AA"
        Me.KryptonNavigator1.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonNavigator1.Header.HeaderValuesPrimary.Description = ""
        Me.KryptonNavigator1.Header.HeaderValuesPrimary.Heading = "(Empty)"
        Me.KryptonNavigator1.Header.HeaderValuesPrimary.Image = Nothing
        Me.KryptonNavigator1.Header.HeaderValuesSecondary.Description = ""
        Me.KryptonNavigator1.Header.HeaderValuesSecondary.Heading = " "
        Me.KryptonNavigator1.Header.HeaderValuesSecondary.Image = Nothing
        Me.KryptonNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.OverrideFocus.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.OverrideFocus.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.OverrideFocus.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.OverrideFocus.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.OverrideFocus.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.OverrideFocus.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.SQLPage, Me.ODBCPage})
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(617, 384)
        Me.KryptonNavigator1.StateCommon.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StateCommon.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StateCommon.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StateCommon.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StateCommon.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StateCommon.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StateDisabled.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StateDisabled.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StateDisabled.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StateDisabled.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StateDisabled.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StateDisabled.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StateNormal.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StateNormal.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StateNormal.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StateNormal.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StateNormal.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StateNormal.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StatePressed.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StatePressed.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StatePressed.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StatePressed.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StatePressed.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StatePressed.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StateSelected.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StateSelected.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StateSelected.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StateSelected.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StateSelected.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StateSelected.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StateTracking.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StateTracking.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StateTracking.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StateTracking.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StateTracking.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.KryptonNavigator1.StateTracking.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.KryptonNavigator1.TabIndex = 9
        Me.KryptonNavigator1.Text = "SQL Native"
        '
        'SQLPage
        '
        Me.SQLPage.Controls.Add(Me.KryptonLabel1)
        Me.SQLPage.Controls.Add(Me.cbNet)
        Me.SQLPage.Controls.Add(Me.cbServer)
        Me.SQLPage.Controls.Add(Me.KryptonLabel2)
        Me.SQLPage.Controls.Add(Me.cbDatabase)
        Me.SQLPage.Controls.Add(Me.KryptonLabel6)
        Me.SQLPage.Controls.Add(Me.txtUid)
        Me.SQLPage.Controls.Add(Me.KryptonLabel5)
        Me.SQLPage.Controls.Add(Me.txtPassword)
        Me.SQLPage.Controls.Add(Me.KryptonLabel4)
        Me.SQLPage.Controls.Add(Me.txtTimeout)
        Me.SQLPage.Controls.Add(Me.KryptonLabel3)
        Me.SQLPage.Controls.Add(Me.KryptonBorderEdge1)
        Me.SQLPage.Controls.Add(Me.KryptonBorderEdge2)
        Me.SQLPage.Controls.Add(Me.LoginInfo)
        Me.SQLPage.MinimumSize = New System.Drawing.Size(50, 50)
        Me.SQLPage.Name = "SQLPage"
        Me.SQLPage.OverrideFocus.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.SQLPage.OverrideFocus.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.SQLPage.OverrideFocus.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.SQLPage.OverrideFocus.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.SQLPage.OverrideFocus.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.SQLPage.OverrideFocus.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.SQLPage.Size = New System.Drawing.Size(615, 359)
        Me.SQLPage.StateCommon.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.SQLPage.StateCommon.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.SQLPage.StateCommon.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.SQLPage.StateCommon.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.SQLPage.StateCommon.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.SQLPage.StateCommon.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.SQLPage.StateDisabled.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.SQLPage.StateDisabled.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.SQLPage.StateDisabled.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.SQLPage.StateDisabled.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.SQLPage.StateDisabled.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.SQLPage.StateDisabled.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.SQLPage.StateNormal.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.SQLPage.StateNormal.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.SQLPage.StateNormal.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.SQLPage.StateNormal.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.SQLPage.StateNormal.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.SQLPage.StateNormal.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.SQLPage.StatePressed.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.SQLPage.StatePressed.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.SQLPage.StatePressed.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.SQLPage.StatePressed.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.SQLPage.StatePressed.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.SQLPage.StatePressed.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.SQLPage.StateSelected.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.SQLPage.StateSelected.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.SQLPage.StateSelected.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.SQLPage.StateSelected.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.SQLPage.StateSelected.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.SQLPage.StateSelected.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.SQLPage.StateTracking.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.SQLPage.StateTracking.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.SQLPage.StateTracking.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.SQLPage.StateTracking.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.SQLPage.StateTracking.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.SQLPage.StateTracking.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.SQLPage.Text = "SQL Native"
        Me.SQLPage.ToolTipTitle = "Page ToolTip"
        Me.SQLPage.UniqueName = "3E642982CD2247673E642982CD224767"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel1.Location = New System.Drawing.Point(24, 4)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(294, 30)
        Me.KryptonLabel1.TabIndex = 6
        Me.KryptonLabel1.TabStop = False
        Me.KryptonLabel1.Text = "SQL Server Name\Instance"
        Me.KryptonLabel1.Values.ExtraText = ""
        Me.KryptonLabel1.Values.Image = Nothing
        Me.KryptonLabel1.Values.Text = "SQL Server Name\Instance"
        '
        'cbNet
        '
        Me.cbNet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbNet.FormattingEnabled = True
        Me.cbNet.Location = New System.Drawing.Point(202, 290)
        Me.cbNet.Name = "cbNet"
        Me.cbNet.Size = New System.Drawing.Size(316, 24)
        Me.cbNet.TabIndex = 8
        '
        'cbServer
        '
        Me.cbServer.FormattingEnabled = True
        Me.cbServer.Location = New System.Drawing.Point(202, 47)
        Me.cbServer.Margin = New System.Windows.Forms.Padding(4)
        Me.cbServer.Name = "cbServer"
        Me.cbServer.Size = New System.Drawing.Size(316, 24)
        Me.cbServer.TabIndex = 0
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(44, 290)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(90, 20)
        Me.KryptonLabel2.TabIndex = 7
        Me.KryptonLabel2.TabStop = False
        Me.KryptonLabel2.Text = "Net Protocol"
        Me.KryptonLabel2.Values.ExtraText = ""
        Me.KryptonLabel2.Values.Image = Nothing
        Me.KryptonLabel2.Values.Text = "Net Protocol"
        '
        'cbDatabase
        '
        Me.cbDatabase.FormattingEnabled = True
        Me.cbDatabase.Location = New System.Drawing.Point(202, 208)
        Me.cbDatabase.Margin = New System.Windows.Forms.Padding(4)
        Me.cbDatabase.Name = "cbDatabase"
        Me.cbDatabase.Size = New System.Drawing.Size(316, 24)
        Me.cbDatabase.TabIndex = 3
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(42, 260)
        Me.KryptonLabel6.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(101, 20)
        Me.KryptonLabel6.TabIndex = 7
        Me.KryptonLabel6.TabStop = False
        Me.KryptonLabel6.Text = "Timeout"
        Me.KryptonLabel6.Values.ExtraText = "(sec)"
        Me.KryptonLabel6.Values.Image = Nothing
        Me.KryptonLabel6.Values.Text = "Timeout"
        '
        'txtUid
        '
        Me.txtUid.Location = New System.Drawing.Point(202, 138)
        Me.txtUid.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUid.Name = "txtUid"
        Me.txtUid.Size = New System.Drawing.Size(316, 22)
        Me.txtUid.TabIndex = 1
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(44, 210)
        Me.KryptonLabel5.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(73, 20)
        Me.KryptonLabel5.TabIndex = 7
        Me.KryptonLabel5.TabStop = False
        Me.KryptonLabel5.Text = "Database"
        Me.KryptonLabel5.Values.ExtraText = ""
        Me.KryptonLabel5.Values.Image = Nothing
        Me.KryptonLabel5.Values.Text = "Database"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(202, 176)
        Me.txtPassword.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(88)
        Me.txtPassword.Size = New System.Drawing.Size(316, 22)
        Me.txtPassword.TabIndex = 2
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(44, 177)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(74, 20)
        Me.KryptonLabel4.TabIndex = 7
        Me.KryptonLabel4.TabStop = False
        Me.KryptonLabel4.Text = "Password"
        Me.KryptonLabel4.Values.ExtraText = ""
        Me.KryptonLabel4.Values.Image = Nothing
        Me.KryptonLabel4.Values.Text = "Password"
        '
        'txtTimeout
        '
        Me.txtTimeout.Location = New System.Drawing.Point(202, 258)
        Me.txtTimeout.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Size = New System.Drawing.Size(132, 22)
        Me.txtTimeout.TabIndex = 4
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(44, 138)
        Me.KryptonLabel3.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(90, 20)
        Me.KryptonLabel3.TabIndex = 7
        Me.KryptonLabel3.TabStop = False
        Me.KryptonLabel3.Text = "SQL User Id"
        Me.KryptonLabel3.Values.ExtraText = ""
        Me.KryptonLabel3.Values.Image = Nothing
        Me.KryptonLabel3.Values.Text = "SQL User Id"
        '
        'KryptonBorderEdge1
        '
        Me.KryptonBorderEdge1.Location = New System.Drawing.Point(18, 118)
        Me.KryptonBorderEdge1.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonBorderEdge1.Name = "KryptonBorderEdge1"
        Me.KryptonBorderEdge1.Size = New System.Drawing.Size(559, 1)
        Me.KryptonBorderEdge1.TabIndex = 5
        Me.KryptonBorderEdge1.TabStop = False
        Me.KryptonBorderEdge1.Text = "KryptonBorderEdge1"
        '
        'KryptonBorderEdge2
        '
        Me.KryptonBorderEdge2.Location = New System.Drawing.Point(18, 36)
        Me.KryptonBorderEdge2.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonBorderEdge2.Name = "KryptonBorderEdge2"
        Me.KryptonBorderEdge2.Size = New System.Drawing.Size(559, 1)
        Me.KryptonBorderEdge2.TabIndex = 5
        Me.KryptonBorderEdge2.TabStop = False
        Me.KryptonBorderEdge2.Text = "KryptonBorderEdge1"
        '
        'LoginInfo
        '
        Me.LoginInfo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.LoginInfo.Location = New System.Drawing.Point(24, 82)
        Me.LoginInfo.Margin = New System.Windows.Forms.Padding(4)
        Me.LoginInfo.Name = "LoginInfo"
        Me.LoginInfo.Size = New System.Drawing.Size(115, 30)
        Me.LoginInfo.TabIndex = 6
        Me.LoginInfo.TabStop = False
        Me.LoginInfo.Text = "Login Info"
        Me.LoginInfo.Values.ExtraText = ""
        Me.LoginInfo.Values.Image = Nothing
        Me.LoginInfo.Values.Text = "Login Info"
        '
        'ODBCPage
        '
        Me.ODBCPage.Controls.Add(Me.ODBCComboBox)
        Me.ODBCPage.Controls.Add(Me.KryptonLabel9)
        Me.ODBCPage.Controls.Add(Me.ODBCUIDTextBox)
        Me.ODBCPage.Controls.Add(Me.ODBCPWDTextBox)
        Me.ODBCPage.Controls.Add(Me.KryptonLabel7)
        Me.ODBCPage.Controls.Add(Me.KryptonLabel8)
        Me.ODBCPage.MinimumSize = New System.Drawing.Size(50, 50)
        Me.ODBCPage.Name = "ODBCPage"
        Me.ODBCPage.OverrideFocus.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.ODBCPage.OverrideFocus.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.ODBCPage.OverrideFocus.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.ODBCPage.OverrideFocus.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.ODBCPage.OverrideFocus.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.ODBCPage.OverrideFocus.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.ODBCPage.Size = New System.Drawing.Size(615, 359)
        Me.ODBCPage.StateCommon.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.ODBCPage.StateCommon.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.ODBCPage.StateCommon.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.ODBCPage.StateCommon.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.ODBCPage.StateCommon.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.ODBCPage.StateCommon.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.ODBCPage.StateDisabled.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.ODBCPage.StateDisabled.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.ODBCPage.StateDisabled.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.ODBCPage.StateDisabled.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.ODBCPage.StateDisabled.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.ODBCPage.StateDisabled.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.ODBCPage.StateNormal.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.ODBCPage.StateNormal.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.ODBCPage.StateNormal.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.ODBCPage.StateNormal.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.ODBCPage.StateNormal.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.ODBCPage.StateNormal.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.ODBCPage.StatePressed.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.ODBCPage.StatePressed.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.ODBCPage.StatePressed.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.ODBCPage.StatePressed.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.ODBCPage.StatePressed.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.ODBCPage.StatePressed.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.ODBCPage.StateSelected.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.ODBCPage.StateSelected.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.ODBCPage.StateSelected.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.ODBCPage.StateSelected.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.ODBCPage.StateSelected.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.ODBCPage.StateSelected.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.ODBCPage.StateTracking.RibbonTab.TabDraw.BackColor1 = System.Drawing.Color.Empty
        Me.ODBCPage.StateTracking.RibbonTab.TabDraw.BackColor2 = System.Drawing.Color.Empty
        Me.ODBCPage.StateTracking.RibbonTab.TabDraw.BackColor3 = System.Drawing.Color.Empty
        Me.ODBCPage.StateTracking.RibbonTab.TabDraw.BackColor4 = System.Drawing.Color.Empty
        Me.ODBCPage.StateTracking.RibbonTab.TabDraw.BackColor5 = System.Drawing.Color.Empty
        Me.ODBCPage.StateTracking.RibbonTab.TabDraw.TextColor = System.Drawing.Color.Empty
        Me.ODBCPage.Text = "ODBC"
        Me.ODBCPage.ToolTipTitle = "Page ToolTip"
        Me.ODBCPage.UniqueName = "B247D7B8B7274EE0B247D7B8B7274EE0"
        '
        'ODBCComboBox
        '
        Me.ODBCComboBox.FormattingEnabled = True
        Me.ODBCComboBox.Location = New System.Drawing.Point(203, 63)
        Me.ODBCComboBox.Margin = New System.Windows.Forms.Padding(4)
        Me.ODBCComboBox.Name = "ODBCComboBox"
        Me.ODBCComboBox.Size = New System.Drawing.Size(316, 24)
        Me.ODBCComboBox.TabIndex = 12
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(28, 67)
        Me.KryptonLabel9.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(87, 20)
        Me.KryptonLabel9.TabIndex = 13
        Me.KryptonLabel9.TabStop = False
        Me.KryptonLabel9.Text = "ODBC DSN"
        Me.KryptonLabel9.Values.ExtraText = ""
        Me.KryptonLabel9.Values.Image = Nothing
        Me.KryptonLabel9.Values.Text = "ODBC DSN"
        '
        'ODBCUIDTextBox
        '
        Me.ODBCUIDTextBox.Location = New System.Drawing.Point(203, 124)
        Me.ODBCUIDTextBox.Margin = New System.Windows.Forms.Padding(4)
        Me.ODBCUIDTextBox.Name = "ODBCUIDTextBox"
        Me.ODBCUIDTextBox.Size = New System.Drawing.Size(316, 22)
        Me.ODBCUIDTextBox.TabIndex = 8
        '
        'ODBCPWDTextBox
        '
        Me.ODBCPWDTextBox.Location = New System.Drawing.Point(203, 162)
        Me.ODBCPWDTextBox.Margin = New System.Windows.Forms.Padding(4)
        Me.ODBCPWDTextBox.Name = "ODBCPWDTextBox"
        Me.ODBCPWDTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(88)
        Me.ODBCPWDTextBox.Size = New System.Drawing.Size(316, 22)
        Me.ODBCPWDTextBox.TabIndex = 9
        Me.ODBCPWDTextBox.UseSystemPasswordChar = True
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(28, 165)
        Me.KryptonLabel7.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(74, 20)
        Me.KryptonLabel7.TabIndex = 11
        Me.KryptonLabel7.TabStop = False
        Me.KryptonLabel7.Text = "Password"
        Me.KryptonLabel7.Values.ExtraText = ""
        Me.KryptonLabel7.Values.Image = Nothing
        Me.KryptonLabel7.Values.Text = "Password"
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(28, 126)
        Me.KryptonLabel8.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(57, 20)
        Me.KryptonLabel8.TabIndex = 10
        Me.KryptonLabel8.TabStop = False
        Me.KryptonLabel8.Text = "User Id"
        Me.KryptonLabel8.Values.ExtraText = ""
        Me.KryptonLabel8.Values.Image = Nothing
        Me.KryptonLabel8.Values.Text = "User Id"
        '
        'KryptonPanel2
        '
        Me.KryptonPanel2.Controls.Add(Me.btnTest)
        Me.KryptonPanel2.Controls.Add(Me.btnOK)
        Me.KryptonPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.KryptonPanel2.Location = New System.Drawing.Point(0, 466)
        Me.KryptonPanel2.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonPanel2.Name = "KryptonPanel2"
        Me.KryptonPanel2.PanelBackStyle = CType(7, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonPanel2.Size = New System.Drawing.Size(617, 43)
        Me.KryptonPanel2.TabIndex = 1
        '
        'btnTest
        '
        Me.btnTest.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnTest.Location = New System.Drawing.Point(334, 0)
        Me.btnTest.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(168, 43)
        Me.btnTest.TabIndex = 1
        Me.btnTest.Text = "Test Connection"
        Me.btnTest.Values.ExtraText = ""
        Me.btnTest.Values.Image = Nothing
        Me.btnTest.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnTest.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnTest.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnTest.Values.Text = "Test Connection"
        '
        'btnOK
        '
        Me.btnOK.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnOK.Location = New System.Drawing.Point(502, 0)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(115, 43)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.Values.ExtraText = ""
        Me.btnOK.Values.Image = Nothing
        Me.btnOK.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.btnOK.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.btnOK.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.btnOK.Values.Text = "OK"
        '
        'txtStatus
        '
        Me.txtStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtStatus.Location = New System.Drawing.Point(0, 387)
        Me.txtStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtStatus.Multiline = True
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtStatus.Size = New System.Drawing.Size(617, 79)
        Me.txtStatus.TabIndex = 8
        Me.txtStatus.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'ConnectionBuilder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(617, 509)
        Me.Controls.Add(Me.txtStatus)
        Me.Controls.Add(Me.KryptonPanel2)
        Me.Controls.Add(Me.KryptonPanel1)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "ConnectionBuilder"
        Me.Text = "ConnectionBuilder"
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.SQLPage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SQLPage.ResumeLayout(False)
        Me.SQLPage.PerformLayout()
        CType(Me.ODBCPage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ODBCPage.ResumeLayout(False)
        Me.ODBCPage.PerformLayout()
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel2.ResumeLayout(False)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonPanel2 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonBorderEdge2 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents LoginInfo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonBorderEdge1 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents txtTimeout As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtUid As System.Windows.Forms.TextBox
    Friend WithEvents cbDatabase As System.Windows.Forms.ComboBox
    Friend WithEvents cbServer As System.Windows.Forms.ComboBox
    Friend WithEvents btnTest As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents cbNet As System.Windows.Forms.ComboBox
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents SQLPage As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents ODBCPage As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents ODBCUIDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ODBCPWDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ODBCComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
