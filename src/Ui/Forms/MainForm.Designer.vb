Namespace Ui.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class MainForm
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()>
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
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.ExitBtn = New System.Windows.Forms.Button()
        Me.ApplyBtn = New System.Windows.Forms.Button()
        Me.MainTab = New System.Windows.Forms.TabControl()
        Me.MainTab_TransportationTpg = New System.Windows.Forms.TabPage()
        Me.Transportation_RailwaysGrp = New System.Windows.Forms.GroupBox()
        Me.Transportation_Railways_TunnelExitsFld = New System.Windows.Forms.CheckBox()
        Me.Transportation_Railways_BridgesFld = New System.Windows.Forms.CheckBox()
        Me.Transportation_Railways_UnderlaysFld = New System.Windows.Forms.CheckBox()
        Me.Transportation_RailwaysFld = New System.Windows.Forms.CheckBox()
        Me.Transportation_RoadsGrp = New System.Windows.Forms.GroupBox()
        Me.Transportation_Roads_Tertiary_TunnelExitsFld = New System.Windows.Forms.CheckBox()
        Me.Transportation_Roads_Secondary_TunnelExitsFld = New System.Windows.Forms.CheckBox()
        Me.Transportation_Roads_Primary_TunnelExitsFld = New System.Windows.Forms.CheckBox()
        Me.Transportation_Roads_Highways_TunnelExitsFld = New System.Windows.Forms.CheckBox()
        Me.Transportation_Roads_Primary_TrafficLightsFld = New System.Windows.Forms.CheckBox()
        Me.Transportation_Roads_Tertiary_BridgesFld = New System.Windows.Forms.CheckBox()
        Me.Transportation_Roads_Tertiary_UnderlaysFld = New System.Windows.Forms.CheckBox()
        Me.Transportation_Roads_TertiaryFld = New System.Windows.Forms.CheckBox()
        Me.Transportation_Roads_Secondary_TrafficFld = New System.Windows.Forms.CheckBox()
        Me.Transportation_Roads_Secondary_BridgesFld = New System.Windows.Forms.CheckBox()
        Me.Transportation_Roads_Secondary_UnderlaysFld = New System.Windows.Forms.CheckBox()
        Me.Transportation_Roads_SecondaryFld = New System.Windows.Forms.CheckBox()
        Me.Transportation_Roads_Primary_TrafficFld = New System.Windows.Forms.CheckBox()
        Me.Transportation_Roads_Primary_BridgesFld = New System.Windows.Forms.CheckBox()
        Me.Transportation_Roads_Primary_UnderlaysFld = New System.Windows.Forms.CheckBox()
        Me.Transportation_Roads_PrimaryFld = New System.Windows.Forms.CheckBox()
        Me.Transportation_Roads_Highways_TrafficFld = New System.Windows.Forms.CheckBox()
        Me.Transportation_Roads_Highways_BridgesFld = New System.Windows.Forms.CheckBox()
        Me.Transportation_Roads_Highways_UnderlaysFld = New System.Windows.Forms.CheckBox()
        Me.Transportation_Roads_HighwaysFld = New System.Windows.Forms.CheckBox()
        Me.MainTab_HydrologyTpg = New System.Windows.Forms.TabPage()
        Me.Water_FrozenSurfaceFld = New System.Windows.Forms.CheckBox()
        Me.Water_StreamsFld = New System.Windows.Forms.CheckBox()
        Me.MainTab_VariousTpg = New System.Windows.Forms.TabPage()
        Me.Various_WetlandsFld = New System.Windows.Forms.CheckBox()
        Me.Various_PowerLinesFld = New System.Windows.Forms.CheckBox()
        Me.Various_ParksFld = New System.Windows.Forms.CheckBox()
        Me.Various_GolfCoursesFld = New System.Windows.Forms.CheckBox()
        Me.Various_BeachesFld = New System.Windows.Forms.CheckBox()
        Me.MainTab_AecTpg = New System.Windows.Forms.TabPage()
        Me.Aec_ManualConfigurationDescriptionLbl = New System.Windows.Forms.Label()
        Me.Aec_ManualTopicLbl = New System.Windows.Forms.Label()
        Me.Aec_AutoBtn = New System.Windows.Forms.Button()
        Me.Aec_AutoSimulatorFld = New System.Windows.Forms.ComboBox()
        Me.Aec_AutoPbr = New System.Windows.Forms.ProgressBar()
        Me.Aec_AutoSimulatorLbl = New System.Windows.Forms.Label()
        Me.Aec_AutoConfigWarningLbl = New System.Windows.Forms.Label()
        Me.Aec_AutoDescriptionLbl = New System.Windows.Forms.Label()
        Me.Aec_AutoTopicLbl = New System.Windows.Forms.Label()
        Me.Aec_DisabledTitleLbl = New System.Windows.Forms.Label()
        Me.Aec_EnabledTitleLbl = New System.Windows.Forms.Label()
        Me.Aec_InactiveFilterFld = New System.Windows.Forms.TextBox()
        Me.Aec_ActiveFilterFld = New System.Windows.Forms.TextBox()
        Me.Aec_EnableBtn = New System.Windows.Forms.Button()
        Me.Aec_DisableBtn = New System.Windows.Forms.Button()
        Me.Aec_AutoWarningPbx = New System.Windows.Forms.PictureBox()
        Me.Aec_InactiveLst = New System.Windows.Forms.ListBox()
        Me.Aec_ActiveLst = New System.Windows.Forms.ListBox()
        Me.MainTab_SettingsTpg = New System.Windows.Forms.TabPage()
        Me.MainTab_SettingsTpg_ValnerelAuRegionFld = New System.Windows.Forms.CheckBox()
        Me.MainTab_SettingsTpg_AddOnsTopicLbl = New System.Windows.Forms.Label()
        Me.StatusPbr = New System.Windows.Forms.ProgressBar()
        Me.SaveProfileBtn = New System.Windows.Forms.Button()
        Me.LoadProfileBtn = New System.Windows.Forms.Button()
        Me.LogoPbx = New System.Windows.Forms.PictureBox()
        Me.SaveDlg = New System.Windows.Forms.SaveFileDialog()
        Me.OpenDlg = New System.Windows.Forms.OpenFileDialog()
        Me.MainTab.SuspendLayout()
        Me.MainTab_TransportationTpg.SuspendLayout()
        Me.Transportation_RailwaysGrp.SuspendLayout()
        Me.Transportation_RoadsGrp.SuspendLayout()
        Me.MainTab_HydrologyTpg.SuspendLayout()
        Me.MainTab_VariousTpg.SuspendLayout()
        Me.MainTab_AecTpg.SuspendLayout()
        CType(Me.Aec_AutoWarningPbx, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainTab_SettingsTpg.SuspendLayout()
        CType(Me.LogoPbx, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ExitBtn
        '
        Me.ExitBtn.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitBtn.Location = New System.Drawing.Point(546, 625)
        Me.ExitBtn.Name = "ExitBtn"
        Me.ExitBtn.Size = New System.Drawing.Size(94, 31)
        Me.ExitBtn.TabIndex = 0
        Me.ExitBtn.Text = "Exit"
        Me.ExitBtn.UseVisualStyleBackColor = True
        '
        'ApplyBtn
        '
        Me.ApplyBtn.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ApplyBtn.Location = New System.Drawing.Point(449, 625)
        Me.ApplyBtn.Name = "ApplyBtn"
        Me.ApplyBtn.Size = New System.Drawing.Size(94, 31)
        Me.ApplyBtn.TabIndex = 1
        Me.ApplyBtn.Text = "Apply"
        Me.ApplyBtn.UseVisualStyleBackColor = True
        '
        'MainTab
        '
        Me.MainTab.Controls.Add(Me.MainTab_TransportationTpg)
        Me.MainTab.Controls.Add(Me.MainTab_HydrologyTpg)
        Me.MainTab.Controls.Add(Me.MainTab_VariousTpg)
        Me.MainTab.Controls.Add(Me.MainTab_AecTpg)
        Me.MainTab.Controls.Add(Me.MainTab_SettingsTpg)
        Me.MainTab.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainTab.Location = New System.Drawing.Point(12, 128)
        Me.MainTab.Name = "MainTab"
        Me.MainTab.SelectedIndex = 0
        Me.MainTab.Size = New System.Drawing.Size(628, 462)
        Me.MainTab.TabIndex = 4
        '
        'MainTab_TransportationTpg
        '
        Me.MainTab_TransportationTpg.Controls.Add(Me.Transportation_RailwaysGrp)
        Me.MainTab_TransportationTpg.Controls.Add(Me.Transportation_RoadsGrp)
        Me.MainTab_TransportationTpg.Location = New System.Drawing.Point(4, 29)
        Me.MainTab_TransportationTpg.Name = "MainTab_TransportationTpg"
        Me.MainTab_TransportationTpg.Padding = New System.Windows.Forms.Padding(10)
        Me.MainTab_TransportationTpg.Size = New System.Drawing.Size(620, 429)
        Me.MainTab_TransportationTpg.TabIndex = 0
        Me.MainTab_TransportationTpg.Text = "Transportation"
        Me.MainTab_TransportationTpg.UseVisualStyleBackColor = True
        '
        'Transportation_RailwaysGrp
        '
        Me.Transportation_RailwaysGrp.Controls.Add(Me.Transportation_Railways_TunnelExitsFld)
        Me.Transportation_RailwaysGrp.Controls.Add(Me.Transportation_Railways_BridgesFld)
        Me.Transportation_RailwaysGrp.Controls.Add(Me.Transportation_Railways_UnderlaysFld)
        Me.Transportation_RailwaysGrp.Controls.Add(Me.Transportation_RailwaysFld)
        Me.Transportation_RailwaysGrp.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Transportation_RailwaysGrp.ForeColor = System.Drawing.Color.SteelBlue
        Me.Transportation_RailwaysGrp.Location = New System.Drawing.Point(344, 13)
        Me.Transportation_RailwaysGrp.Name = "Transportation_RailwaysGrp"
        Me.Transportation_RailwaysGrp.Padding = New System.Windows.Forms.Padding(10)
        Me.Transportation_RailwaysGrp.Size = New System.Drawing.Size(263, 403)
        Me.Transportation_RailwaysGrp.TabIndex = 12
        Me.Transportation_RailwaysGrp.TabStop = False
        Me.Transportation_RailwaysGrp.Text = "Railways"
        '
        'Transportation_Railways_TunnelExitsFld
        '
        Me.Transportation_Railways_TunnelExitsFld.AutoSize = True
        Me.Transportation_Railways_TunnelExitsFld.Font = New System.Drawing.Font("Segoe UI Light", 9.75!)
        Me.Transportation_Railways_TunnelExitsFld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Transportation_Railways_TunnelExitsFld.Location = New System.Drawing.Point(32, 96)
        Me.Transportation_Railways_TunnelExitsFld.Name = "Transportation_Railways_TunnelExitsFld"
        Me.Transportation_Railways_TunnelExitsFld.Size = New System.Drawing.Size(91, 21)
        Me.Transportation_Railways_TunnelExitsFld.TabIndex = 29
        Me.Transportation_Railways_TunnelExitsFld.Text = "Tunnel Exits"
        Me.Transportation_Railways_TunnelExitsFld.UseVisualStyleBackColor = True
        '
        'Transportation_Railways_BridgesFld
        '
        Me.Transportation_Railways_BridgesFld.AutoSize = True
        Me.Transportation_Railways_BridgesFld.Font = New System.Drawing.Font("Segoe UI Light", 9.75!)
        Me.Transportation_Railways_BridgesFld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Transportation_Railways_BridgesFld.Location = New System.Drawing.Point(32, 75)
        Me.Transportation_Railways_BridgesFld.Name = "Transportation_Railways_BridgesFld"
        Me.Transportation_Railways_BridgesFld.Size = New System.Drawing.Size(67, 21)
        Me.Transportation_Railways_BridgesFld.TabIndex = 20
        Me.Transportation_Railways_BridgesFld.Text = "Bridges"
        Me.Transportation_Railways_BridgesFld.UseVisualStyleBackColor = True
        '
        'Transportation_Railways_UnderlaysFld
        '
        Me.Transportation_Railways_UnderlaysFld.AutoSize = True
        Me.Transportation_Railways_UnderlaysFld.Font = New System.Drawing.Font("Segoe UI Light", 9.75!)
        Me.Transportation_Railways_UnderlaysFld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Transportation_Railways_UnderlaysFld.Location = New System.Drawing.Point(32, 54)
        Me.Transportation_Railways_UnderlaysFld.Name = "Transportation_Railways_UnderlaysFld"
        Me.Transportation_Railways_UnderlaysFld.Size = New System.Drawing.Size(80, 21)
        Me.Transportation_Railways_UnderlaysFld.TabIndex = 19
        Me.Transportation_Railways_UnderlaysFld.Text = "Underlays"
        Me.Transportation_Railways_UnderlaysFld.UseVisualStyleBackColor = True
        '
        'Transportation_RailwaysFld
        '
        Me.Transportation_RailwaysFld.AutoSize = True
        Me.Transportation_RailwaysFld.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Transportation_RailwaysFld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Transportation_RailwaysFld.Location = New System.Drawing.Point(13, 31)
        Me.Transportation_RailwaysFld.Name = "Transportation_RailwaysFld"
        Me.Transportation_RailwaysFld.Size = New System.Drawing.Size(76, 21)
        Me.Transportation_RailwaysFld.TabIndex = 4
        Me.Transportation_RailwaysFld.Text = "Railways"
        Me.Transportation_RailwaysFld.UseVisualStyleBackColor = True
        '
        'Transportation_RoadsGrp
        '
        Me.Transportation_RoadsGrp.Controls.Add(Me.Transportation_Roads_Tertiary_TunnelExitsFld)
        Me.Transportation_RoadsGrp.Controls.Add(Me.Transportation_Roads_Secondary_TunnelExitsFld)
        Me.Transportation_RoadsGrp.Controls.Add(Me.Transportation_Roads_Primary_TunnelExitsFld)
        Me.Transportation_RoadsGrp.Controls.Add(Me.Transportation_Roads_Highways_TunnelExitsFld)
        Me.Transportation_RoadsGrp.Controls.Add(Me.Transportation_Roads_Primary_TrafficLightsFld)
        Me.Transportation_RoadsGrp.Controls.Add(Me.Transportation_Roads_Tertiary_BridgesFld)
        Me.Transportation_RoadsGrp.Controls.Add(Me.Transportation_Roads_Tertiary_UnderlaysFld)
        Me.Transportation_RoadsGrp.Controls.Add(Me.Transportation_Roads_TertiaryFld)
        Me.Transportation_RoadsGrp.Controls.Add(Me.Transportation_Roads_Secondary_TrafficFld)
        Me.Transportation_RoadsGrp.Controls.Add(Me.Transportation_Roads_Secondary_BridgesFld)
        Me.Transportation_RoadsGrp.Controls.Add(Me.Transportation_Roads_Secondary_UnderlaysFld)
        Me.Transportation_RoadsGrp.Controls.Add(Me.Transportation_Roads_SecondaryFld)
        Me.Transportation_RoadsGrp.Controls.Add(Me.Transportation_Roads_Primary_TrafficFld)
        Me.Transportation_RoadsGrp.Controls.Add(Me.Transportation_Roads_Primary_BridgesFld)
        Me.Transportation_RoadsGrp.Controls.Add(Me.Transportation_Roads_Primary_UnderlaysFld)
        Me.Transportation_RoadsGrp.Controls.Add(Me.Transportation_Roads_PrimaryFld)
        Me.Transportation_RoadsGrp.Controls.Add(Me.Transportation_Roads_Highways_TrafficFld)
        Me.Transportation_RoadsGrp.Controls.Add(Me.Transportation_Roads_Highways_BridgesFld)
        Me.Transportation_RoadsGrp.Controls.Add(Me.Transportation_Roads_Highways_UnderlaysFld)
        Me.Transportation_RoadsGrp.Controls.Add(Me.Transportation_Roads_HighwaysFld)
        Me.Transportation_RoadsGrp.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Transportation_RoadsGrp.ForeColor = System.Drawing.Color.SteelBlue
        Me.Transportation_RoadsGrp.Location = New System.Drawing.Point(13, 13)
        Me.Transportation_RoadsGrp.Name = "Transportation_RoadsGrp"
        Me.Transportation_RoadsGrp.Padding = New System.Windows.Forms.Padding(10)
        Me.Transportation_RoadsGrp.Size = New System.Drawing.Size(325, 403)
        Me.Transportation_RoadsGrp.TabIndex = 11
        Me.Transportation_RoadsGrp.TabStop = False
        Me.Transportation_RoadsGrp.Text = "Roads"
        '
        'Transportation_Roads_Tertiary_TunnelExitsFld
        '
        Me.Transportation_Roads_Tertiary_TunnelExitsFld.AutoSize = True
        Me.Transportation_Roads_Tertiary_TunnelExitsFld.Font = New System.Drawing.Font("Segoe UI Light", 9.75!)
        Me.Transportation_Roads_Tertiary_TunnelExitsFld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Transportation_Roads_Tertiary_TunnelExitsFld.Location = New System.Drawing.Point(192, 96)
        Me.Transportation_Roads_Tertiary_TunnelExitsFld.Name = "Transportation_Roads_Tertiary_TunnelExitsFld"
        Me.Transportation_Roads_Tertiary_TunnelExitsFld.Size = New System.Drawing.Size(91, 21)
        Me.Transportation_Roads_Tertiary_TunnelExitsFld.TabIndex = 27
        Me.Transportation_Roads_Tertiary_TunnelExitsFld.Text = "Tunnel Exits"
        Me.Transportation_Roads_Tertiary_TunnelExitsFld.UseVisualStyleBackColor = True
        '
        'Transportation_Roads_Secondary_TunnelExitsFld
        '
        Me.Transportation_Roads_Secondary_TunnelExitsFld.AutoSize = True
        Me.Transportation_Roads_Secondary_TunnelExitsFld.Font = New System.Drawing.Font("Segoe UI Light", 9.75!)
        Me.Transportation_Roads_Secondary_TunnelExitsFld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Transportation_Roads_Secondary_TunnelExitsFld.Location = New System.Drawing.Point(33, 374)
        Me.Transportation_Roads_Secondary_TunnelExitsFld.Name = "Transportation_Roads_Secondary_TunnelExitsFld"
        Me.Transportation_Roads_Secondary_TunnelExitsFld.Size = New System.Drawing.Size(91, 21)
        Me.Transportation_Roads_Secondary_TunnelExitsFld.TabIndex = 26
        Me.Transportation_Roads_Secondary_TunnelExitsFld.Text = "Tunnel Exits"
        Me.Transportation_Roads_Secondary_TunnelExitsFld.UseVisualStyleBackColor = True
        '
        'Transportation_Roads_Primary_TunnelExitsFld
        '
        Me.Transportation_Roads_Primary_TunnelExitsFld.AutoSize = True
        Me.Transportation_Roads_Primary_TunnelExitsFld.Font = New System.Drawing.Font("Segoe UI Light", 9.75!)
        Me.Transportation_Roads_Primary_TunnelExitsFld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Transportation_Roads_Primary_TunnelExitsFld.Location = New System.Drawing.Point(33, 257)
        Me.Transportation_Roads_Primary_TunnelExitsFld.Name = "Transportation_Roads_Primary_TunnelExitsFld"
        Me.Transportation_Roads_Primary_TunnelExitsFld.Size = New System.Drawing.Size(91, 21)
        Me.Transportation_Roads_Primary_TunnelExitsFld.TabIndex = 25
        Me.Transportation_Roads_Primary_TunnelExitsFld.Text = "Tunnel Exits"
        Me.Transportation_Roads_Primary_TunnelExitsFld.UseVisualStyleBackColor = True
        '
        'Transportation_Roads_Highways_TunnelExitsFld
        '
        Me.Transportation_Roads_Highways_TunnelExitsFld.AutoSize = True
        Me.Transportation_Roads_Highways_TunnelExitsFld.Font = New System.Drawing.Font("Segoe UI Light", 9.75!)
        Me.Transportation_Roads_Highways_TunnelExitsFld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Transportation_Roads_Highways_TunnelExitsFld.Location = New System.Drawing.Point(33, 118)
        Me.Transportation_Roads_Highways_TunnelExitsFld.Name = "Transportation_Roads_Highways_TunnelExitsFld"
        Me.Transportation_Roads_Highways_TunnelExitsFld.Size = New System.Drawing.Size(91, 21)
        Me.Transportation_Roads_Highways_TunnelExitsFld.TabIndex = 24
        Me.Transportation_Roads_Highways_TunnelExitsFld.Text = "Tunnel Exits"
        Me.Transportation_Roads_Highways_TunnelExitsFld.UseVisualStyleBackColor = True
        '
        'Transportation_Roads_Primary_TrafficLightsFld
        '
        Me.Transportation_Roads_Primary_TrafficLightsFld.AutoSize = True
        Me.Transportation_Roads_Primary_TrafficLightsFld.Font = New System.Drawing.Font("Segoe UI Light", 9.75!)
        Me.Transportation_Roads_Primary_TrafficLightsFld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Transportation_Roads_Primary_TrafficLightsFld.Location = New System.Drawing.Point(33, 236)
        Me.Transportation_Roads_Primary_TrafficLightsFld.Name = "Transportation_Roads_Primary_TrafficLightsFld"
        Me.Transportation_Roads_Primary_TrafficLightsFld.Size = New System.Drawing.Size(95, 21)
        Me.Transportation_Roads_Primary_TrafficLightsFld.TabIndex = 22
        Me.Transportation_Roads_Primary_TrafficLightsFld.Text = "Traffic Lights"
        Me.Transportation_Roads_Primary_TrafficLightsFld.UseVisualStyleBackColor = True
        '
        'Transportation_Roads_Tertiary_BridgesFld
        '
        Me.Transportation_Roads_Tertiary_BridgesFld.AutoSize = True
        Me.Transportation_Roads_Tertiary_BridgesFld.Font = New System.Drawing.Font("Segoe UI Light", 9.75!)
        Me.Transportation_Roads_Tertiary_BridgesFld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Transportation_Roads_Tertiary_BridgesFld.Location = New System.Drawing.Point(192, 75)
        Me.Transportation_Roads_Tertiary_BridgesFld.Name = "Transportation_Roads_Tertiary_BridgesFld"
        Me.Transportation_Roads_Tertiary_BridgesFld.Size = New System.Drawing.Size(67, 21)
        Me.Transportation_Roads_Tertiary_BridgesFld.TabIndex = 18
        Me.Transportation_Roads_Tertiary_BridgesFld.Text = "Bridges"
        Me.Transportation_Roads_Tertiary_BridgesFld.UseVisualStyleBackColor = True
        '
        'Transportation_Roads_Tertiary_UnderlaysFld
        '
        Me.Transportation_Roads_Tertiary_UnderlaysFld.AutoSize = True
        Me.Transportation_Roads_Tertiary_UnderlaysFld.Font = New System.Drawing.Font("Segoe UI Light", 9.75!)
        Me.Transportation_Roads_Tertiary_UnderlaysFld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Transportation_Roads_Tertiary_UnderlaysFld.Location = New System.Drawing.Point(192, 54)
        Me.Transportation_Roads_Tertiary_UnderlaysFld.Name = "Transportation_Roads_Tertiary_UnderlaysFld"
        Me.Transportation_Roads_Tertiary_UnderlaysFld.Size = New System.Drawing.Size(80, 21)
        Me.Transportation_Roads_Tertiary_UnderlaysFld.TabIndex = 17
        Me.Transportation_Roads_Tertiary_UnderlaysFld.Text = "Underlays"
        Me.Transportation_Roads_Tertiary_UnderlaysFld.UseVisualStyleBackColor = True
        '
        'Transportation_Roads_TertiaryFld
        '
        Me.Transportation_Roads_TertiaryFld.AutoSize = True
        Me.Transportation_Roads_TertiaryFld.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Transportation_Roads_TertiaryFld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Transportation_Roads_TertiaryFld.Location = New System.Drawing.Point(172, 31)
        Me.Transportation_Roads_TertiaryFld.Name = "Transportation_Roads_TertiaryFld"
        Me.Transportation_Roads_TertiaryFld.Size = New System.Drawing.Size(111, 21)
        Me.Transportation_Roads_TertiaryFld.TabIndex = 16
        Me.Transportation_Roads_TertiaryFld.Text = "Tertiary Roads"
        Me.Transportation_Roads_TertiaryFld.UseVisualStyleBackColor = True
        '
        'Transportation_Roads_Secondary_TrafficFld
        '
        Me.Transportation_Roads_Secondary_TrafficFld.AutoSize = True
        Me.Transportation_Roads_Secondary_TrafficFld.Font = New System.Drawing.Font("Segoe UI Light", 9.75!)
        Me.Transportation_Roads_Secondary_TrafficFld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Transportation_Roads_Secondary_TrafficFld.Location = New System.Drawing.Point(33, 353)
        Me.Transportation_Roads_Secondary_TrafficFld.Name = "Transportation_Roads_Secondary_TrafficFld"
        Me.Transportation_Roads_Secondary_TrafficFld.Size = New System.Drawing.Size(59, 21)
        Me.Transportation_Roads_Secondary_TrafficFld.TabIndex = 15
        Me.Transportation_Roads_Secondary_TrafficFld.Text = "Traffic"
        Me.Transportation_Roads_Secondary_TrafficFld.UseVisualStyleBackColor = True
        '
        'Transportation_Roads_Secondary_BridgesFld
        '
        Me.Transportation_Roads_Secondary_BridgesFld.AutoSize = True
        Me.Transportation_Roads_Secondary_BridgesFld.Font = New System.Drawing.Font("Segoe UI Light", 9.75!)
        Me.Transportation_Roads_Secondary_BridgesFld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Transportation_Roads_Secondary_BridgesFld.Location = New System.Drawing.Point(33, 332)
        Me.Transportation_Roads_Secondary_BridgesFld.Name = "Transportation_Roads_Secondary_BridgesFld"
        Me.Transportation_Roads_Secondary_BridgesFld.Size = New System.Drawing.Size(67, 21)
        Me.Transportation_Roads_Secondary_BridgesFld.TabIndex = 14
        Me.Transportation_Roads_Secondary_BridgesFld.Text = "Bridges"
        Me.Transportation_Roads_Secondary_BridgesFld.UseVisualStyleBackColor = True
        '
        'Transportation_Roads_Secondary_UnderlaysFld
        '
        Me.Transportation_Roads_Secondary_UnderlaysFld.AutoSize = True
        Me.Transportation_Roads_Secondary_UnderlaysFld.Font = New System.Drawing.Font("Segoe UI Light", 9.75!)
        Me.Transportation_Roads_Secondary_UnderlaysFld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Transportation_Roads_Secondary_UnderlaysFld.Location = New System.Drawing.Point(33, 311)
        Me.Transportation_Roads_Secondary_UnderlaysFld.Name = "Transportation_Roads_Secondary_UnderlaysFld"
        Me.Transportation_Roads_Secondary_UnderlaysFld.Size = New System.Drawing.Size(80, 21)
        Me.Transportation_Roads_Secondary_UnderlaysFld.TabIndex = 13
        Me.Transportation_Roads_Secondary_UnderlaysFld.Text = "Underlays"
        Me.Transportation_Roads_Secondary_UnderlaysFld.UseVisualStyleBackColor = True
        '
        'Transportation_Roads_SecondaryFld
        '
        Me.Transportation_Roads_SecondaryFld.AutoSize = True
        Me.Transportation_Roads_SecondaryFld.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Transportation_Roads_SecondaryFld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Transportation_Roads_SecondaryFld.Location = New System.Drawing.Point(13, 288)
        Me.Transportation_Roads_SecondaryFld.Name = "Transportation_Roads_SecondaryFld"
        Me.Transportation_Roads_SecondaryFld.Size = New System.Drawing.Size(129, 21)
        Me.Transportation_Roads_SecondaryFld.TabIndex = 12
        Me.Transportation_Roads_SecondaryFld.Text = "Secondary Roads"
        Me.Transportation_Roads_SecondaryFld.UseVisualStyleBackColor = True
        '
        'Transportation_Roads_Primary_TrafficFld
        '
        Me.Transportation_Roads_Primary_TrafficFld.AutoSize = True
        Me.Transportation_Roads_Primary_TrafficFld.Font = New System.Drawing.Font("Segoe UI Light", 9.75!)
        Me.Transportation_Roads_Primary_TrafficFld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Transportation_Roads_Primary_TrafficFld.Location = New System.Drawing.Point(33, 216)
        Me.Transportation_Roads_Primary_TrafficFld.Name = "Transportation_Roads_Primary_TrafficFld"
        Me.Transportation_Roads_Primary_TrafficFld.Size = New System.Drawing.Size(59, 21)
        Me.Transportation_Roads_Primary_TrafficFld.TabIndex = 11
        Me.Transportation_Roads_Primary_TrafficFld.Text = "Traffic"
        Me.Transportation_Roads_Primary_TrafficFld.UseVisualStyleBackColor = True
        '
        'Transportation_Roads_Primary_BridgesFld
        '
        Me.Transportation_Roads_Primary_BridgesFld.AutoSize = True
        Me.Transportation_Roads_Primary_BridgesFld.Font = New System.Drawing.Font("Segoe UI Light", 9.75!)
        Me.Transportation_Roads_Primary_BridgesFld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Transportation_Roads_Primary_BridgesFld.Location = New System.Drawing.Point(33, 195)
        Me.Transportation_Roads_Primary_BridgesFld.Name = "Transportation_Roads_Primary_BridgesFld"
        Me.Transportation_Roads_Primary_BridgesFld.Size = New System.Drawing.Size(67, 21)
        Me.Transportation_Roads_Primary_BridgesFld.TabIndex = 10
        Me.Transportation_Roads_Primary_BridgesFld.Text = "Bridges"
        Me.Transportation_Roads_Primary_BridgesFld.UseVisualStyleBackColor = True
        '
        'Transportation_Roads_Primary_UnderlaysFld
        '
        Me.Transportation_Roads_Primary_UnderlaysFld.AutoSize = True
        Me.Transportation_Roads_Primary_UnderlaysFld.Font = New System.Drawing.Font("Segoe UI Light", 9.75!)
        Me.Transportation_Roads_Primary_UnderlaysFld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Transportation_Roads_Primary_UnderlaysFld.Location = New System.Drawing.Point(33, 174)
        Me.Transportation_Roads_Primary_UnderlaysFld.Name = "Transportation_Roads_Primary_UnderlaysFld"
        Me.Transportation_Roads_Primary_UnderlaysFld.Size = New System.Drawing.Size(80, 21)
        Me.Transportation_Roads_Primary_UnderlaysFld.TabIndex = 9
        Me.Transportation_Roads_Primary_UnderlaysFld.Text = "Underlays"
        Me.Transportation_Roads_Primary_UnderlaysFld.UseVisualStyleBackColor = True
        '
        'Transportation_Roads_PrimaryFld
        '
        Me.Transportation_Roads_PrimaryFld.AutoSize = True
        Me.Transportation_Roads_PrimaryFld.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Transportation_Roads_PrimaryFld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Transportation_Roads_PrimaryFld.Location = New System.Drawing.Point(13, 151)
        Me.Transportation_Roads_PrimaryFld.Name = "Transportation_Roads_PrimaryFld"
        Me.Transportation_Roads_PrimaryFld.Size = New System.Drawing.Size(112, 21)
        Me.Transportation_Roads_PrimaryFld.TabIndex = 8
        Me.Transportation_Roads_PrimaryFld.Text = "Primary Roads"
        Me.Transportation_Roads_PrimaryFld.UseVisualStyleBackColor = True
        '
        'Transportation_Roads_Highways_TrafficFld
        '
        Me.Transportation_Roads_Highways_TrafficFld.AutoSize = True
        Me.Transportation_Roads_Highways_TrafficFld.Font = New System.Drawing.Font("Segoe UI Light", 9.75!)
        Me.Transportation_Roads_Highways_TrafficFld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Transportation_Roads_Highways_TrafficFld.Location = New System.Drawing.Point(33, 96)
        Me.Transportation_Roads_Highways_TrafficFld.Name = "Transportation_Roads_Highways_TrafficFld"
        Me.Transportation_Roads_Highways_TrafficFld.Size = New System.Drawing.Size(59, 21)
        Me.Transportation_Roads_Highways_TrafficFld.TabIndex = 7
        Me.Transportation_Roads_Highways_TrafficFld.Text = "Traffic"
        Me.Transportation_Roads_Highways_TrafficFld.UseVisualStyleBackColor = True
        '
        'Transportation_Roads_Highways_BridgesFld
        '
        Me.Transportation_Roads_Highways_BridgesFld.AutoSize = True
        Me.Transportation_Roads_Highways_BridgesFld.Font = New System.Drawing.Font("Segoe UI Light", 9.75!)
        Me.Transportation_Roads_Highways_BridgesFld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Transportation_Roads_Highways_BridgesFld.Location = New System.Drawing.Point(33, 75)
        Me.Transportation_Roads_Highways_BridgesFld.Name = "Transportation_Roads_Highways_BridgesFld"
        Me.Transportation_Roads_Highways_BridgesFld.Size = New System.Drawing.Size(67, 21)
        Me.Transportation_Roads_Highways_BridgesFld.TabIndex = 6
        Me.Transportation_Roads_Highways_BridgesFld.Text = "Bridges"
        Me.Transportation_Roads_Highways_BridgesFld.UseVisualStyleBackColor = True
        '
        'Transportation_Roads_Highways_UnderlaysFld
        '
        Me.Transportation_Roads_Highways_UnderlaysFld.AutoSize = True
        Me.Transportation_Roads_Highways_UnderlaysFld.Font = New System.Drawing.Font("Segoe UI Light", 9.75!)
        Me.Transportation_Roads_Highways_UnderlaysFld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Transportation_Roads_Highways_UnderlaysFld.Location = New System.Drawing.Point(33, 54)
        Me.Transportation_Roads_Highways_UnderlaysFld.Name = "Transportation_Roads_Highways_UnderlaysFld"
        Me.Transportation_Roads_Highways_UnderlaysFld.Size = New System.Drawing.Size(80, 21)
        Me.Transportation_Roads_Highways_UnderlaysFld.TabIndex = 5
        Me.Transportation_Roads_Highways_UnderlaysFld.Text = "Underlays"
        Me.Transportation_Roads_Highways_UnderlaysFld.UseVisualStyleBackColor = True
        '
        'Transportation_Roads_HighwaysFld
        '
        Me.Transportation_Roads_HighwaysFld.AutoSize = True
        Me.Transportation_Roads_HighwaysFld.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Transportation_Roads_HighwaysFld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Transportation_Roads_HighwaysFld.Location = New System.Drawing.Point(13, 31)
        Me.Transportation_Roads_HighwaysFld.Name = "Transportation_Roads_HighwaysFld"
        Me.Transportation_Roads_HighwaysFld.Size = New System.Drawing.Size(82, 21)
        Me.Transportation_Roads_HighwaysFld.TabIndex = 4
        Me.Transportation_Roads_HighwaysFld.Text = "Highways"
        Me.Transportation_Roads_HighwaysFld.UseVisualStyleBackColor = True
        '
        'MainTab_HydrologyTpg
        '
        Me.MainTab_HydrologyTpg.Controls.Add(Me.Water_FrozenSurfaceFld)
        Me.MainTab_HydrologyTpg.Controls.Add(Me.Water_StreamsFld)
        Me.MainTab_HydrologyTpg.Location = New System.Drawing.Point(4, 29)
        Me.MainTab_HydrologyTpg.Name = "MainTab_HydrologyTpg"
        Me.MainTab_HydrologyTpg.Padding = New System.Windows.Forms.Padding(10)
        Me.MainTab_HydrologyTpg.Size = New System.Drawing.Size(620, 429)
        Me.MainTab_HydrologyTpg.TabIndex = 1
        Me.MainTab_HydrologyTpg.Text = "Water Features"
        Me.MainTab_HydrologyTpg.UseVisualStyleBackColor = True
        '
        'Water_FrozenSurfaceFld
        '
        Me.Water_FrozenSurfaceFld.AutoSize = True
        Me.Water_FrozenSurfaceFld.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Water_FrozenSurfaceFld.Location = New System.Drawing.Point(13, 40)
        Me.Water_FrozenSurfaceFld.Name = "Water_FrozenSurfaceFld"
        Me.Water_FrozenSurfaceFld.Size = New System.Drawing.Size(205, 21)
        Me.Water_FrozenSurfaceFld.TabIndex = 12
        Me.Water_FrozenSurfaceFld.Text = "Frozen Surface (in Winter only)"
        Me.Water_FrozenSurfaceFld.UseVisualStyleBackColor = True
        '
        'Water_StreamsFld
        '
        Me.Water_StreamsFld.AutoSize = True
        Me.Water_StreamsFld.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Water_StreamsFld.Location = New System.Drawing.Point(13, 13)
        Me.Water_StreamsFld.Name = "Water_StreamsFld"
        Me.Water_StreamsFld.Size = New System.Drawing.Size(162, 21)
        Me.Water_StreamsFld.TabIndex = 11
        Me.Water_StreamsFld.Text = "Small Rivers && Streams"
        Me.Water_StreamsFld.UseVisualStyleBackColor = True
        '
        'MainTab_VariousTpg
        '
        Me.MainTab_VariousTpg.Controls.Add(Me.Various_WetlandsFld)
        Me.MainTab_VariousTpg.Controls.Add(Me.Various_PowerLinesFld)
        Me.MainTab_VariousTpg.Controls.Add(Me.Various_ParksFld)
        Me.MainTab_VariousTpg.Controls.Add(Me.Various_GolfCoursesFld)
        Me.MainTab_VariousTpg.Controls.Add(Me.Various_BeachesFld)
        Me.MainTab_VariousTpg.Location = New System.Drawing.Point(4, 29)
        Me.MainTab_VariousTpg.Name = "MainTab_VariousTpg"
        Me.MainTab_VariousTpg.Padding = New System.Windows.Forms.Padding(10)
        Me.MainTab_VariousTpg.Size = New System.Drawing.Size(620, 429)
        Me.MainTab_VariousTpg.TabIndex = 2
        Me.MainTab_VariousTpg.Text = "Various Features"
        Me.MainTab_VariousTpg.UseVisualStyleBackColor = True
        '
        'Various_WetlandsFld
        '
        Me.Various_WetlandsFld.AutoSize = True
        Me.Various_WetlandsFld.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Various_WetlandsFld.Location = New System.Drawing.Point(12, 121)
        Me.Various_WetlandsFld.Name = "Various_WetlandsFld"
        Me.Various_WetlandsFld.Size = New System.Drawing.Size(221, 21)
        Me.Various_WetlandsFld.TabIndex = 14
        Me.Various_WetlandsFld.Text = "Wetlands (Swamps, Marshes etc.)"
        Me.Various_WetlandsFld.UseVisualStyleBackColor = True
        '
        'Various_PowerLinesFld
        '
        Me.Various_PowerLinesFld.AutoSize = True
        Me.Various_PowerLinesFld.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Various_PowerLinesFld.Location = New System.Drawing.Point(12, 94)
        Me.Various_PowerLinesFld.Name = "Various_PowerLinesFld"
        Me.Various_PowerLinesFld.Size = New System.Drawing.Size(96, 21)
        Me.Various_PowerLinesFld.TabIndex = 13
        Me.Various_PowerLinesFld.Text = "Power Lines"
        Me.Various_PowerLinesFld.UseVisualStyleBackColor = True
        '
        'Various_ParksFld
        '
        Me.Various_ParksFld.AutoSize = True
        Me.Various_ParksFld.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Various_ParksFld.Location = New System.Drawing.Point(12, 67)
        Me.Various_ParksFld.Name = "Various_ParksFld"
        Me.Various_ParksFld.Size = New System.Drawing.Size(58, 21)
        Me.Various_ParksFld.TabIndex = 12
        Me.Various_ParksFld.Text = "Parks"
        Me.Various_ParksFld.UseVisualStyleBackColor = True
        '
        'Various_GolfCoursesFld
        '
        Me.Various_GolfCoursesFld.AutoSize = True
        Me.Various_GolfCoursesFld.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Various_GolfCoursesFld.Location = New System.Drawing.Point(13, 40)
        Me.Various_GolfCoursesFld.Name = "Various_GolfCoursesFld"
        Me.Various_GolfCoursesFld.Size = New System.Drawing.Size(102, 21)
        Me.Various_GolfCoursesFld.TabIndex = 11
        Me.Various_GolfCoursesFld.Text = "Golf Courses"
        Me.Various_GolfCoursesFld.UseVisualStyleBackColor = True
        '
        'Various_BeachesFld
        '
        Me.Various_BeachesFld.AutoSize = True
        Me.Various_BeachesFld.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Various_BeachesFld.Location = New System.Drawing.Point(13, 13)
        Me.Various_BeachesFld.Name = "Various_BeachesFld"
        Me.Various_BeachesFld.Size = New System.Drawing.Size(74, 21)
        Me.Various_BeachesFld.TabIndex = 10
        Me.Various_BeachesFld.Text = "Beaches"
        Me.Various_BeachesFld.UseVisualStyleBackColor = True
        '
        'MainTab_AecTpg
        '
        Me.MainTab_AecTpg.Controls.Add(Me.Aec_ManualConfigurationDescriptionLbl)
        Me.MainTab_AecTpg.Controls.Add(Me.Aec_ManualTopicLbl)
        Me.MainTab_AecTpg.Controls.Add(Me.Aec_AutoBtn)
        Me.MainTab_AecTpg.Controls.Add(Me.Aec_AutoSimulatorFld)
        Me.MainTab_AecTpg.Controls.Add(Me.Aec_AutoPbr)
        Me.MainTab_AecTpg.Controls.Add(Me.Aec_AutoSimulatorLbl)
        Me.MainTab_AecTpg.Controls.Add(Me.Aec_AutoConfigWarningLbl)
        Me.MainTab_AecTpg.Controls.Add(Me.Aec_AutoDescriptionLbl)
        Me.MainTab_AecTpg.Controls.Add(Me.Aec_AutoTopicLbl)
        Me.MainTab_AecTpg.Controls.Add(Me.Aec_DisabledTitleLbl)
        Me.MainTab_AecTpg.Controls.Add(Me.Aec_EnabledTitleLbl)
        Me.MainTab_AecTpg.Controls.Add(Me.Aec_InactiveFilterFld)
        Me.MainTab_AecTpg.Controls.Add(Me.Aec_ActiveFilterFld)
        Me.MainTab_AecTpg.Controls.Add(Me.Aec_EnableBtn)
        Me.MainTab_AecTpg.Controls.Add(Me.Aec_DisableBtn)
        Me.MainTab_AecTpg.Controls.Add(Me.Aec_AutoWarningPbx)
        Me.MainTab_AecTpg.Controls.Add(Me.Aec_InactiveLst)
        Me.MainTab_AecTpg.Controls.Add(Me.Aec_ActiveLst)
        Me.MainTab_AecTpg.Location = New System.Drawing.Point(4, 29)
        Me.MainTab_AecTpg.Name = "MainTab_AecTpg"
        Me.MainTab_AecTpg.Padding = New System.Windows.Forms.Padding(10)
        Me.MainTab_AecTpg.Size = New System.Drawing.Size(620, 429)
        Me.MainTab_AecTpg.TabIndex = 3
        Me.MainTab_AecTpg.Text = "Airport Elevation Corrections"
        Me.MainTab_AecTpg.UseVisualStyleBackColor = True
        '
        'Aec_ManualConfigurationDescriptionLbl
        '
        Me.Aec_ManualConfigurationDescriptionLbl.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Aec_ManualConfigurationDescriptionLbl.Location = New System.Drawing.Point(31, 205)
        Me.Aec_ManualConfigurationDescriptionLbl.Name = "Aec_ManualConfigurationDescriptionLbl"
        Me.Aec_ManualConfigurationDescriptionLbl.Size = New System.Drawing.Size(574, 34)
        Me.Aec_ManualConfigurationDescriptionLbl.TabIndex = 20
        Me.Aec_ManualConfigurationDescriptionLbl.Text = "This allows you to manually enabled / disable airport elevation corrections. Pleas" &
    "e note, that manual corrections will be overwritten when you run the auto-config" &
    "uration tool."
        '
        'Aec_ManualTopicLbl
        '
        Me.Aec_ManualTopicLbl.AutoSize = True
        Me.Aec_ManualTopicLbl.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Aec_ManualTopicLbl.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Aec_ManualTopicLbl.Location = New System.Drawing.Point(9, 185)
        Me.Aec_ManualTopicLbl.Name = "Aec_ManualTopicLbl"
        Me.Aec_ManualTopicLbl.Size = New System.Drawing.Size(162, 20)
        Me.Aec_ManualTopicLbl.TabIndex = 19
        Me.Aec_ManualTopicLbl.Text = "Manual Configuration"
        '
        'Aec_AutoBtn
        '
        Me.Aec_AutoBtn.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Aec_AutoBtn.Location = New System.Drawing.Point(369, 72)
        Me.Aec_AutoBtn.Name = "Aec_AutoBtn"
        Me.Aec_AutoBtn.Size = New System.Drawing.Size(237, 25)
        Me.Aec_AutoBtn.TabIndex = 18
        Me.Aec_AutoBtn.Text = "Run Auto-Configuration"
        Me.Aec_AutoBtn.UseVisualStyleBackColor = True
        '
        'Aec_AutoSimulatorFld
        '
        Me.Aec_AutoSimulatorFld.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Aec_AutoSimulatorFld.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Aec_AutoSimulatorFld.FormattingEnabled = True
        Me.Aec_AutoSimulatorFld.Location = New System.Drawing.Point(103, 73)
        Me.Aec_AutoSimulatorFld.Name = "Aec_AutoSimulatorFld"
        Me.Aec_AutoSimulatorFld.Size = New System.Drawing.Size(259, 23)
        Me.Aec_AutoSimulatorFld.TabIndex = 17
        '
        'Aec_AutoPbr
        '
        Me.Aec_AutoPbr.Location = New System.Drawing.Point(35, 100)
        Me.Aec_AutoPbr.Name = "Aec_AutoPbr"
        Me.Aec_AutoPbr.Size = New System.Drawing.Size(570, 23)
        Me.Aec_AutoPbr.TabIndex = 16
        '
        'Aec_AutoSimulatorLbl
        '
        Me.Aec_AutoSimulatorLbl.AutoSize = True
        Me.Aec_AutoSimulatorLbl.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Aec_AutoSimulatorLbl.Location = New System.Drawing.Point(31, 76)
        Me.Aec_AutoSimulatorLbl.Name = "Aec_AutoSimulatorLbl"
        Me.Aec_AutoSimulatorLbl.Size = New System.Drawing.Size(66, 17)
        Me.Aec_AutoSimulatorLbl.TabIndex = 15
        Me.Aec_AutoSimulatorLbl.Text = "Simulator:"
        '
        'Aec_AutoConfigWarningLbl
        '
        Me.Aec_AutoConfigWarningLbl.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Aec_AutoConfigWarningLbl.ForeColor = System.Drawing.Color.DimGray
        Me.Aec_AutoConfigWarningLbl.Location = New System.Drawing.Point(54, 125)
        Me.Aec_AutoConfigWarningLbl.Name = "Aec_AutoConfigWarningLbl"
        Me.Aec_AutoConfigWarningLbl.Size = New System.Drawing.Size(553, 37)
        Me.Aec_AutoConfigWarningLbl.TabIndex = 14
        Me.Aec_AutoConfigWarningLbl.Text = "Please note that you should re-run auto configuration after installing, uninstal" &
    "ling, activating, or deactivating add-on scenery."
        '
        'Aec_AutoDescriptionLbl
        '
        Me.Aec_AutoDescriptionLbl.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Aec_AutoDescriptionLbl.Location = New System.Drawing.Point(31, 30)
        Me.Aec_AutoDescriptionLbl.Name = "Aec_AutoDescriptionLbl"
        Me.Aec_AutoDescriptionLbl.Size = New System.Drawing.Size(574, 34)
        Me.Aec_AutoDescriptionLbl.TabIndex = 12
        Me.Aec_AutoDescriptionLbl.Text = "This will automatically scan your scenery.cfg and identify all add-ons that will" &
    " likely cause conflicts with TELLAVIO. Airport elevations affected by this will" &
    " then automatically be disabled."
        '
        'Aec_AutoTopicLbl
        '
        Me.Aec_AutoTopicLbl.AutoSize = True
        Me.Aec_AutoTopicLbl.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Aec_AutoTopicLbl.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Aec_AutoTopicLbl.Location = New System.Drawing.Point(9, 10)
        Me.Aec_AutoTopicLbl.Name = "Aec_AutoTopicLbl"
        Me.Aec_AutoTopicLbl.Size = New System.Drawing.Size(184, 20)
        Me.Aec_AutoTopicLbl.TabIndex = 11
        Me.Aec_AutoTopicLbl.Text = "Automatic Configuration"
        '
        'Aec_DisabledTitleLbl
        '
        Me.Aec_DisabledTitleLbl.AutoSize = True
        Me.Aec_DisabledTitleLbl.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Aec_DisabledTitleLbl.Location = New System.Drawing.Point(430, 251)
        Me.Aec_DisabledTitleLbl.Name = "Aec_DisabledTitleLbl"
        Me.Aec_DisabledTitleLbl.Size = New System.Drawing.Size(131, 15)
        Me.Aec_DisabledTitleLbl.TabIndex = 10
        Me.Aec_DisabledTitleLbl.Text = "AEC IS DISABLED FOR:"
        '
        'Aec_EnabledTitleLbl
        '
        Me.Aec_EnabledTitleLbl.AutoSize = True
        Me.Aec_EnabledTitleLbl.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Aec_EnabledTitleLbl.Location = New System.Drawing.Point(31, 251)
        Me.Aec_EnabledTitleLbl.Name = "Aec_EnabledTitleLbl"
        Me.Aec_EnabledTitleLbl.Size = New System.Drawing.Size(126, 15)
        Me.Aec_EnabledTitleLbl.TabIndex = 9
        Me.Aec_EnabledTitleLbl.Text = "AEC IS ENABLED FOR:"
        '
        'Aec_InactiveFilterFld
        '
        Me.Aec_InactiveFilterFld.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Aec_InactiveFilterFld.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Aec_InactiveFilterFld.Location = New System.Drawing.Point(433, 266)
        Me.Aec_InactiveFilterFld.Name = "Aec_InactiveFilterFld"
        Me.Aec_InactiveFilterFld.Size = New System.Drawing.Size(172, 25)
        Me.Aec_InactiveFilterFld.TabIndex = 8
        '
        'Aec_ActiveFilterFld
        '
        Me.Aec_ActiveFilterFld.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Aec_ActiveFilterFld.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Aec_ActiveFilterFld.Location = New System.Drawing.Point(34, 266)
        Me.Aec_ActiveFilterFld.Name = "Aec_ActiveFilterFld"
        Me.Aec_ActiveFilterFld.Size = New System.Drawing.Size(172, 25)
        Me.Aec_ActiveFilterFld.TabIndex = 7
        '
        'Aec_EnableBtn
        '
        Me.Aec_EnableBtn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Aec_EnableBtn.Location = New System.Drawing.Point(212, 292)
        Me.Aec_EnableBtn.Name = "Aec_EnableBtn"
        Me.Aec_EnableBtn.Size = New System.Drawing.Size(215, 25)
        Me.Aec_EnableBtn.TabIndex = 5
        Me.Aec_EnableBtn.Text = "<< Enable"
        Me.Aec_EnableBtn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Aec_EnableBtn.UseVisualStyleBackColor = True
        '
        'Aec_DisableBtn
        '
        Me.Aec_DisableBtn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Aec_DisableBtn.Location = New System.Drawing.Point(212, 265)
        Me.Aec_DisableBtn.Name = "Aec_DisableBtn"
        Me.Aec_DisableBtn.Size = New System.Drawing.Size(215, 26)
        Me.Aec_DisableBtn.TabIndex = 4
        Me.Aec_DisableBtn.Text = "Disable >>"
        Me.Aec_DisableBtn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Aec_DisableBtn.UseVisualStyleBackColor = True
        '
        'Aec_AutoWarningPbx
        '
        Me.Aec_AutoWarningPbx.Image = Global.TellaVio.Configurator.My.Resources.Resources.Warning
        Me.Aec_AutoWarningPbx.Location = New System.Drawing.Point(37, 128)
        Me.Aec_AutoWarningPbx.Name = "Aec_AutoWarningPbx"
        Me.Aec_AutoWarningPbx.Size = New System.Drawing.Size(16, 16)
        Me.Aec_AutoWarningPbx.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Aec_AutoWarningPbx.TabIndex = 13
        Me.Aec_AutoWarningPbx.TabStop = False
        '
        'Aec_InactiveLst
        '
        Me.Aec_InactiveLst.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Aec_InactiveLst.FormattingEnabled = True
        Me.Aec_InactiveLst.ItemHeight = 17
        Me.Aec_InactiveLst.Location = New System.Drawing.Point(433, 293)
        Me.Aec_InactiveLst.Name = "Aec_InactiveLst"
        Me.Aec_InactiveLst.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.Aec_InactiveLst.Size = New System.Drawing.Size(172, 123)
        Me.Aec_InactiveLst.TabIndex = 3
        '
        'Aec_ActiveLst
        '
        Me.Aec_ActiveLst.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Aec_ActiveLst.FormattingEnabled = True
        Me.Aec_ActiveLst.ItemHeight = 17
        Me.Aec_ActiveLst.Location = New System.Drawing.Point(34, 293)
        Me.Aec_ActiveLst.Name = "Aec_ActiveLst"
        Me.Aec_ActiveLst.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.Aec_ActiveLst.Size = New System.Drawing.Size(172, 123)
        Me.Aec_ActiveLst.TabIndex = 2
        '
        'MainTab_SettingsTpg
        '
        Me.MainTab_SettingsTpg.Controls.Add(Me.MainTab_SettingsTpg_ValnerelAuRegionFld)
        Me.MainTab_SettingsTpg.Controls.Add(Me.MainTab_SettingsTpg_AddOnsTopicLbl)
        Me.MainTab_SettingsTpg.Location = New System.Drawing.Point(4, 29)
        Me.MainTab_SettingsTpg.Name = "MainTab_SettingsTpg"
        Me.MainTab_SettingsTpg.Padding = New System.Windows.Forms.Padding(10)
        Me.MainTab_SettingsTpg.Size = New System.Drawing.Size(620, 429)
        Me.MainTab_SettingsTpg.TabIndex = 4
        Me.MainTab_SettingsTpg.Text = "Settings"
        Me.MainTab_SettingsTpg.UseVisualStyleBackColor = True
        '
        'MainTab_SettingsTpg_ValnerelAuRegionFld
        '
        Me.MainTab_SettingsTpg_ValnerelAuRegionFld.AutoSize = True
        Me.MainTab_SettingsTpg_ValnerelAuRegionFld.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.MainTab_SettingsTpg_ValnerelAuRegionFld.Location = New System.Drawing.Point(29, 33)
        Me.MainTab_SettingsTpg_ValnerelAuRegionFld.Name = "MainTab_SettingsTpg_ValnerelAuRegionFld"
        Me.MainTab_SettingsTpg_ValnerelAuRegionFld.Size = New System.Drawing.Size(195, 21)
        Me.MainTab_SettingsTpg_ValnerelAuRegionFld.TabIndex = 14
        Me.MainTab_SettingsTpg_ValnerelAuRegionFld.Text = "I have VALNEREL Australia installed."
        Me.MainTab_SettingsTpg_ValnerelAuRegionFld.UseVisualStyleBackColor = True
        '
        'MainTab_SettingsTpg_AddOnsTopicLbl
        '
        Me.MainTab_SettingsTpg_AddOnsTopicLbl.AutoSize = True
        Me.MainTab_SettingsTpg_AddOnsTopicLbl.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainTab_SettingsTpg_AddOnsTopicLbl.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.MainTab_SettingsTpg_AddOnsTopicLbl.Location = New System.Drawing.Point(9, 10)
        Me.MainTab_SettingsTpg_AddOnsTopicLbl.Name = "MainTab_SettingsTpg_AddOnsTopicLbl"
        Me.MainTab_SettingsTpg_AddOnsTopicLbl.Size = New System.Drawing.Size(71, 20)
        Me.MainTab_SettingsTpg_AddOnsTopicLbl.TabIndex = 13
        Me.MainTab_SettingsTpg_AddOnsTopicLbl.Text = "Add-Ons"
        '
        'StatusPbr
        '
        Me.StatusPbr.Location = New System.Drawing.Point(12, 596)
        Me.StatusPbr.Name = "StatusPbr"
        Me.StatusPbr.Size = New System.Drawing.Size(628, 23)
        Me.StatusPbr.TabIndex = 5
        '
        'SaveProfileBtn
        '
        Me.SaveProfileBtn.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.SaveProfileBtn.Image = Global.TellaVio.Configurator.My.Resources.Resources.Image_S_Save
        Me.SaveProfileBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SaveProfileBtn.Location = New System.Drawing.Point(146, 625)
        Me.SaveProfileBtn.Name = "SaveProfileBtn"
        Me.SaveProfileBtn.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.SaveProfileBtn.Size = New System.Drawing.Size(146, 31)
        Me.SaveProfileBtn.TabIndex = 65
        Me.SaveProfileBtn.Text = "Save Profile As..."
        Me.SaveProfileBtn.UseVisualStyleBackColor = True
        '
        'LoadProfileBtn
        '
        Me.LoadProfileBtn.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LoadProfileBtn.Image = Global.TellaVio.Configurator.My.Resources.Resources.Image_S_Open
        Me.LoadProfileBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LoadProfileBtn.Location = New System.Drawing.Point(12, 625)
        Me.LoadProfileBtn.Name = "LoadProfileBtn"
        Me.LoadProfileBtn.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LoadProfileBtn.Size = New System.Drawing.Size(130, 31)
        Me.LoadProfileBtn.TabIndex = 64
        Me.LoadProfileBtn.Text = "Load Profile..."
        Me.LoadProfileBtn.UseVisualStyleBackColor = True
        '
        'LogoPbx
        '
        Me.LogoPbx.Image = CType(resources.GetObject("LogoPbx.Image"), System.Drawing.Image)
        Me.LogoPbx.Location = New System.Drawing.Point(0, 0)
        Me.LogoPbx.Name = "LogoPbx"
        Me.LogoPbx.Size = New System.Drawing.Size(652, 113)
        Me.LogoPbx.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LogoPbx.TabIndex = 6
        Me.LogoPbx.TabStop = False
        '
        'SaveDlg
        '
        Me.SaveDlg.Filter = "TELLAVIO Profile (*.vprofile)|*.vprofile"
        '
        'OpenDlg
        '
        Me.OpenDlg.Filter = "TELLAVIO Profile (*.vprofile)|*.vprofile"
        '
        'MainForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(652, 668)
        Me.ControlBox = False
        Me.Controls.Add(Me.SaveProfileBtn)
        Me.Controls.Add(Me.LoadProfileBtn)
        Me.Controls.Add(Me.LogoPbx)
        Me.Controls.Add(Me.StatusPbr)
        Me.Controls.Add(Me.MainTab)
        Me.Controls.Add(Me.ApplyBtn)
        Me.Controls.Add(Me.ExitBtn)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GLOBAL VECTOR Configuration Tool - Version 1.6.7"
        Me.MainTab.ResumeLayout(False)
        Me.MainTab_TransportationTpg.ResumeLayout(False)
        Me.Transportation_RailwaysGrp.ResumeLayout(False)
        Me.Transportation_RailwaysGrp.PerformLayout()
        Me.Transportation_RoadsGrp.ResumeLayout(False)
        Me.Transportation_RoadsGrp.PerformLayout()
        Me.MainTab_HydrologyTpg.ResumeLayout(False)
        Me.MainTab_HydrologyTpg.PerformLayout()
        Me.MainTab_VariousTpg.ResumeLayout(False)
        Me.MainTab_VariousTpg.PerformLayout()
        Me.MainTab_AecTpg.ResumeLayout(False)
        Me.MainTab_AecTpg.PerformLayout()
        CType(Me.Aec_AutoWarningPbx, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainTab_SettingsTpg.ResumeLayout(False)
        Me.MainTab_SettingsTpg.PerformLayout()
        CType(Me.LogoPbx, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

	Friend WithEvents ExitBtn As System.Windows.Forms.Button
	Friend WithEvents ApplyBtn As System.Windows.Forms.Button
	Friend WithEvents MainTab As System.Windows.Forms.TabControl
	Friend WithEvents MainTab_TransportationTpg As System.Windows.Forms.TabPage
	Friend WithEvents Transportation_Roads_HighwaysFld As System.Windows.Forms.CheckBox
	Friend WithEvents MainTab_HydrologyTpg As System.Windows.Forms.TabPage
	Friend WithEvents MainTab_VariousTpg As System.Windows.Forms.TabPage
	Friend WithEvents StatusPbr As System.Windows.Forms.ProgressBar
	Friend WithEvents Various_ParksFld As System.Windows.Forms.CheckBox
	Friend WithEvents Various_GolfCoursesFld As System.Windows.Forms.CheckBox
	Friend WithEvents Various_BeachesFld As System.Windows.Forms.CheckBox
	Friend WithEvents Various_PowerLinesFld As System.Windows.Forms.CheckBox
	Friend WithEvents Various_WetlandsFld As System.Windows.Forms.CheckBox
	Friend WithEvents Water_StreamsFld As System.Windows.Forms.CheckBox
	Friend WithEvents Water_FrozenSurfaceFld As System.Windows.Forms.CheckBox
	Friend WithEvents Transportation_RoadsGrp As System.Windows.Forms.GroupBox
	Friend WithEvents LogoPbx As System.Windows.Forms.PictureBox
	Friend WithEvents Transportation_Roads_Tertiary_BridgesFld As System.Windows.Forms.CheckBox
	Friend WithEvents Transportation_Roads_Tertiary_UnderlaysFld As System.Windows.Forms.CheckBox
	Friend WithEvents Transportation_Roads_TertiaryFld As System.Windows.Forms.CheckBox
	Friend WithEvents Transportation_Roads_Secondary_TrafficFld As System.Windows.Forms.CheckBox
	Friend WithEvents Transportation_Roads_Secondary_BridgesFld As System.Windows.Forms.CheckBox
	Friend WithEvents Transportation_Roads_Secondary_UnderlaysFld As System.Windows.Forms.CheckBox
	Friend WithEvents Transportation_Roads_SecondaryFld As System.Windows.Forms.CheckBox
	Friend WithEvents Transportation_Roads_Primary_TrafficFld As System.Windows.Forms.CheckBox
	Friend WithEvents Transportation_Roads_Primary_BridgesFld As System.Windows.Forms.CheckBox
	Friend WithEvents Transportation_Roads_Primary_UnderlaysFld As System.Windows.Forms.CheckBox
	Friend WithEvents Transportation_Roads_PrimaryFld As System.Windows.Forms.CheckBox
	Friend WithEvents Transportation_Roads_Highways_TrafficFld As System.Windows.Forms.CheckBox
	Friend WithEvents Transportation_Roads_Highways_BridgesFld As System.Windows.Forms.CheckBox
	Friend WithEvents Transportation_Roads_Highways_UnderlaysFld As System.Windows.Forms.CheckBox
	Friend WithEvents Transportation_Roads_Primary_TrafficLightsFld As System.Windows.Forms.CheckBox
	Friend WithEvents Transportation_RailwaysGrp As System.Windows.Forms.GroupBox
	Friend WithEvents Transportation_Railways_BridgesFld As System.Windows.Forms.CheckBox
	Friend WithEvents Transportation_Railways_UnderlaysFld As System.Windows.Forms.CheckBox
	Friend WithEvents Transportation_RailwaysFld As System.Windows.Forms.CheckBox
	Friend WithEvents Transportation_Roads_Highways_TunnelExitsFld As System.Windows.Forms.CheckBox
	Friend WithEvents Transportation_Roads_Primary_TunnelExitsFld As System.Windows.Forms.CheckBox
	Friend WithEvents Transportation_Roads_Secondary_TunnelExitsFld As System.Windows.Forms.CheckBox
	Friend WithEvents Transportation_Roads_Tertiary_TunnelExitsFld As System.Windows.Forms.CheckBox
	Friend WithEvents Transportation_Railways_TunnelExitsFld As System.Windows.Forms.CheckBox
	Friend WithEvents MainTab_AecTpg As System.Windows.Forms.TabPage
	Friend WithEvents Aec_ActiveLst As System.Windows.Forms.ListBox
	Friend WithEvents Aec_InactiveLst As System.Windows.Forms.ListBox
	Friend WithEvents Aec_EnableBtn As System.Windows.Forms.Button
	Friend WithEvents Aec_DisableBtn As System.Windows.Forms.Button
	Friend WithEvents Aec_InactiveFilterFld As System.Windows.Forms.TextBox
	Friend WithEvents Aec_ActiveFilterFld As System.Windows.Forms.TextBox
	Friend WithEvents Aec_DisabledTitleLbl As System.Windows.Forms.Label
	Friend WithEvents Aec_EnabledTitleLbl As System.Windows.Forms.Label
	Friend WithEvents Aec_AutoDescriptionLbl As System.Windows.Forms.Label
	Friend WithEvents Aec_AutoTopicLbl As System.Windows.Forms.Label
	Friend WithEvents Aec_AutoConfigWarningLbl As System.Windows.Forms.Label
	Friend WithEvents Aec_AutoWarningPbx As System.Windows.Forms.PictureBox
	Friend WithEvents Aec_AutoSimulatorLbl As System.Windows.Forms.Label
	Friend WithEvents Aec_AutoPbr As System.Windows.Forms.ProgressBar
	Friend WithEvents Aec_AutoSimulatorFld As System.Windows.Forms.ComboBox
	Friend WithEvents Aec_AutoBtn As System.Windows.Forms.Button
	Friend WithEvents Aec_ManualTopicLbl As System.Windows.Forms.Label
	Friend WithEvents Aec_ManualConfigurationDescriptionLbl As System.Windows.Forms.Label
	Friend WithEvents SaveProfileBtn As System.Windows.Forms.Button
	Friend WithEvents LoadProfileBtn As System.Windows.Forms.Button
	Friend WithEvents SaveDlg As System.Windows.Forms.SaveFileDialog
	Friend WithEvents OpenDlg As System.Windows.Forms.OpenFileDialog
	Friend WithEvents MainTab_SettingsTpg As System.Windows.Forms.TabPage
	Friend WithEvents MainTab_SettingsTpg_ValnerelAuRegionFld As CheckBox
	Friend WithEvents MainTab_SettingsTpg_AddOnsTopicLbl As Label
End Class
End Namespace
