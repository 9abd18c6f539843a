' Enables and disables scenery add-on files by renaming them between ".bgl" and ".inactive", and
' moves a fixed set of region tile files into and out of a "Disabled" folder. On load the form
' resolves the base folder, repairs misspelled extensions, lists detected simulators and reads the
' disk state into checkboxes and two airport code lists. The user edits that pending state by
' hand, from a saved profile, or through an embedded utility that picks airport codes
' automatically. Apply turns the state into one source-to-target map of file moves and rolls it
' back if any move fails. Command-line switches run a profile and Apply without user interaction.
#Region " Namespaces "

Imports System.IO

#End Region

Namespace Ui.Forms

''' <summary>
''' Owns all state as plain fields and lists. Nothing touches the scenery folders except Apply, the
''' load-time extension repair and the temporary renames made by the auto-configuration button.
''' </summary>
Public Class MainForm

#Region " Constructor "

	Public Sub New()

		' This call is required by the InitializeComponent method.
		InitializeComponent()

	End Sub

#End Region

#Region " Properties: Global "

	#Region " Layer Type Constants "

	''' <summary>
	''' Airport codes whose files should be active after the next Apply. RefreshStatus fills this
	''' list from disk, and the enable/disable buttons, LoadProfile and auto-configuration edit it.
	''' Those edits move a code between this list and the inactive one rather than copying it, so
	''' each code is meant to sit in only one list.
	''' </summary>
	Private m_ActiveIcaos As New List(Of String)
	''' <summary>
	''' Counterpart of the active list: codes whose airport files Apply should switch to
	''' ".inactive", and the only code list a saved profile stores.
	''' </summary>
	Private m_InactiveIcaos As New List(Of String)

	''' <summary>
	''' GetPathByLayerType lowercases its argument before the Select Case, so these tokens must stay
	''' lowercase or no case would ever match.
	''' </summary>
	Private ReadOnly TYPE_OBJ As String = "obj"
	Private ReadOnly TYPE_CVX As String = "cvx"

	''' <summary>
	''' Each layer key starts with "*", so appending ".bgl" or ".inactive" gives a wildcard pattern
	''' such as "*RDS_Roads_Highway.bgl". That pattern matches every tile file ending in that
	''' suffix, not one fixed file name.
	''' </summary>
	Private ReadOnly LAYER_ROAD_HIGHWAY As String = "*RDS_Roads_Highway"
	Private ReadOnly LAYER_ROAD_HIGHWAY_UNDERLAY As String = "*RDS_RoadUnderlays_Highway"
	Private ReadOnly LAYER_ROAD_HIGHWAY_TRAFFIC As String = "*RDS_RoadTraffic_Highway"
	Private ReadOnly LAYER_ROAD_HIGHWAY_BRIDGE As String = "*OBJ_ExtrusionBridges_Highway"
	Private ReadOnly LAYER_ROAD_HIGHWAY_TUNNELEXITS As String = "*OBJ_Tunnels_Highway"
	Private ReadOnly LAYER_ROAD_PRIMARY As String = "*RDS_Roads_Primary"
	Private ReadOnly LAYER_ROAD_PRIMARY_UNDERLAY As String = "*RDS_RoadUnderlays_Primary"
	Private ReadOnly LAYER_ROAD_PRIMARY_TRAFFIC As String = "*RDS_RoadTraffic_Primary"
	Private ReadOnly LAYER_ROAD_PRIMARY_BRIDGE As String = "*OBJ_ExtrusionBridges_Primary"
	Private ReadOnly LAYER_ROAD_PRIMARY_TRAFFICLIGHT As String = "*OBJ_TrafficLights"
	Private ReadOnly LAYER_ROAD_PRIMARY_TUNNELEXITS As String = "*OBJ_Tunnels_Primary"
	Private ReadOnly LAYER_ROAD_SECONDARY As String = "*RDS_Roads_Secondary"
	Private ReadOnly LAYER_ROAD_SECONDARY_UNDERLAY As String = "*RDS_RoadUnderlays_Secondary"
	Private ReadOnly LAYER_ROAD_SECONDARY_TRAFFIC As String = "*RDS_RoadTraffic_Secondary"
	Private ReadOnly LAYER_ROAD_SECONDARY_BRIDGE As String = "*OBJ_ExtrusionBridges_Secondary"
	Private ReadOnly LAYER_ROAD_SECONDARY_TUNNELEXITS As String = "*OBJ_Tunnels_Secondary"
	Private ReadOnly LAYER_ROAD_TERTIARY As String = "*RDS_Roads_Tertiary"
	Private ReadOnly LAYER_ROAD_TERTIARY_UNDERLAY As String = "*RDS_RoadUnderlays_Tertiary"
	Private ReadOnly LAYER_ROAD_TERTIARY_BRIDGE As String = "*OBJ_ExtrusionBridges_Tertiary"
	Private ReadOnly LAYER_ROAD_TERTIARY_TUNNELEXITS As String = "*OBJ_Tunnels_Tertiary"
	Private ReadOnly LAYER_ROAD_UNCLASSIFIED As String = "*RDS_Roads_Unclassified"
	Private ReadOnly LAYER_ROAD_UNCLASSIFIED_UNDERLAY As String = "*RDS_RoadUnderlays_Unclassified"
	Private ReadOnly LAYER_ROAD_UNCLASSIFIED_BRIDGE As String = "*OBJ_ExtrusionBridges_Unclassified"
	Private ReadOnly LAYER_ROAD_UNCLASSIFIED_TUNNELEXITS As String = "*OBJ_Tunnels_Unclassified"
	Private ReadOnly LAYER_RAILWAY As String = "*RLW_Railways"
	Private ReadOnly LAYER_RAILWAY_UNDERLAY As String = "*RLW_RailwayUnderlays"
	Private ReadOnly LAYER_RAILWAY_BRIDGE As String = "*OBJ_ExtrusionBridges_Railway"
	Private ReadOnly LAYER_RAILWAY_TUNNELEXITS As String = "*OBJ_Tunnels_Railway"
	Private ReadOnly LAYER_AREA_BEACHES As String = "*LCP_Beaches"
	Private ReadOnly LAYER_AREA_GOLFCOURSES As String = "*LCP_GolfCourses"
	Private ReadOnly LAYER_AREA_PARKS As String = "*LCP_Parks"
	Private ReadOnly LAYER_AREA_WETLANDS As String = "*LCP_Wetlands"
	Private ReadOnly LAYER_UTY_POWERLINES As String = "*UTY_Powerlines"
	Private ReadOnly LAYER_WTR_WATERLINES As String = "*WTR_Waterlines"
	Private ReadOnly LAYER_WTR_ICE As String = "*WTR_Ice"

	#End Region

	''' <summary>
	''' Entry in the simulator drop-down. Path is the install folder with no trailing backslash,
	''' Slug becomes the first argument passed to the embedded utility, and Caption is the text
	''' shown.
	''' </summary>
	Public Class ListItem

#Region " Properties "

		Public Property Path() As String = String.Empty
		Public Property Caption() As String = String.Empty
		Public Property Slug() As String = String.Empty

#End Region

#Region " Constructor "

		Public Sub New(ByVal pCaption As String, ByVal pPath As String, ByVal pSlug As String)

			Me.Caption = pCaption
			Me.Path = pPath
			Me.Slug = pSlug

		End Sub

#End Region

#Region " Methods "

		''' <summary>
		''' A ComboBox displays each item's ToString, so returning Caption is what puts the readable
		''' title in the drop-down.
		''' </summary>
		Public Overrides Function ToString() As String

			Return Me.Caption

		End Function

#End Region

	End Class

	''' <summary>
	''' Root folder that every scenery path is built from by appending a "\"-prefixed subfolder.
	''' MainForm_Load sets it before anything else runs, either to the working directory or to a
	''' "path=" argument.
	''' </summary>
	Private Property BasePath As String = ""
	''' <summary>
	''' Returns the same list instance each time, so callers that Add or Remove through this
	''' property change the form's shared state directly.
	''' </summary>
	Private ReadOnly Property ActiveIcaos As List(Of String)
		Get
			Return Me.m_ActiveIcaos
		End Get
	End Property
	Private ReadOnly Property InactiveIcaos As List(Of String)
		Get
			Return Me.m_InactiveIcaos
		End Get
	End Property
	''' <summary>
	''' Suppresses only the success message boxes, so the command-line modes can run without clicks.
	''' Apply's error box is still shown when this is set.
	''' </summary>
	Private Property SilentMode As Boolean = False
	''' <summary>
	''' Set by each Apply: whether its renames failed and were walked back.
	''' </summary>
	Private Property HasApplyErr As Boolean = False

#End Region

#Region " Methods "

	''' <summary>
	''' Probes the registry once per supported install and adds an entry when its recorded folder
	''' exists. An entry is selected when its executable is present, and later probes override
	''' earlier selections. A final pass lets an entry containing the base folder win. With no
	''' entries at all, the process ends.
	''' </summary>
	Private Sub LoadSimulators()

		Dim mValue As String = String.Empty
		Dim mTitle As String = String.Empty

		' Clear simulator dropdown box...
		Me.Aec_AutoSimulatorFld.Items.Clear()

		#Region " Microsoft Flight Simulator X "

		mTitle = "Microsoft FSX"

		Try
			' OpenSubKey returns Nothing for a missing key, so the next chained call raises
			' NullReferenceException. The Catch turns any missing key or value into an empty
			' string, which the block reads as "not installed".
			mValue = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software").OpenSubKey("Microsoft").OpenSubKey("Microsoft Games").OpenSubKey("Flight Simulator").OpenSubKey("10.0").GetValue("SetupPath").ToString()
		Catch ex As Exception
			mValue = String.Empty
		End Try

		If (mValue <> String.Empty) Then
			' Trims one trailing backslash so Path compares consistently in the base-folder test
			' below. This also keeps the quoted argument for the utility from ending in a
			' backslash right before the closing quote, which Windows argument parsing treats as
			' an escaped quote.
			If (mValue.EndsWith("\")) Then mValue = mValue.Substring(0, mValue.Length - 1)
			If (System.IO.Directory.Exists(mValue)) Then
				Me.Aec_AutoSimulatorFld.Items.Add(New ListItem(mTitle, mValue, "fsx"))
				' Selection follows probe order: when two installs both have their executable, the
				' later block's entry stays selected. An install whose folder exists without the
				' executable is listed but not selected.
				If (System.IO.File.Exists(System.IO.Path.Combine(mValue, "FSX.exe"))) Then Me.Aec_AutoSimulatorFld.SelectedItem = Me.Aec_AutoSimulatorFld.Items(Me.Aec_AutoSimulatorFld.Items.Count - 1)
			End If
		End If

		#End Region

		#Region " Microsoft Flight Simulator X Steam Edition "

		mTitle = "Microsoft FSX"

		Try
			' Same pattern against a different key and value name. The caption gets a suffix so it
			' can be told apart from the first entry, whose title text is identical.
			mValue = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software").OpenSubKey("DovetailGames").OpenSubKey("FSX").OpenSubKey("10.0").GetValue("Install_Path").ToString()
		Catch ex As Exception
			mValue = String.Empty
		End Try

		If (mValue <> String.Empty) Then
            If (mValue.EndsWith("\")) Then mValue = mValue.Substring(0, mValue.Length - 1)
			If (System.IO.Directory.Exists(mValue)) Then
				Me.Aec_AutoSimulatorFld.Items.Add(New ListItem(mTitle & " (Steam)", mValue, "fsxse"))
				If (System.IO.File.Exists(System.IO.Path.Combine(mValue, "FSX.exe"))) Then Me.Aec_AutoSimulatorFld.SelectedItem = Me.Aec_AutoSimulatorFld.Items(Me.Aec_AutoSimulatorFld.Items.Count - 1)
			End If
		End If

		#End Region

		#Region " Lockheed Martin Prepar3D v1 "

		mTitle = "Lockheed Martin Prepar3D V1.4"

		Try
			mValue = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software").OpenSubKey("LockheedMartin").OpenSubKey("Prepar3D").GetValue("SetupPath").ToString()
		Catch ex As Exception
			mValue = String.Empty
		End Try

		If (mValue <> String.Empty) Then
            If (mValue.EndsWith("\")) Then mValue = mValue.Substring(0, mValue.Length - 1)
            If (System.IO.Directory.Exists(mValue)) Then
				Me.Aec_AutoSimulatorFld.Items.Add(New ListItem(mTitle, mValue, "p3dv1"))
                If (System.IO.File.Exists(System.IO.Path.Combine(mValue, "Prepar3D.exe"))) Then Me.Aec_AutoSimulatorFld.SelectedItem = Me.Aec_AutoSimulatorFld.Items(Me.Aec_AutoSimulatorFld.Items.Count - 1)
			End If
		End If

		#End Region

		#Region " Lockheed Martin Prepar3D v2 "

		mTitle = "Lockheed Martin Prepar3D V2.x"

		Try
			mValue = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software").OpenSubKey("Lockheed Martin").OpenSubKey("Prepar3D v2").GetValue("SetupPath").ToString()
		Catch ex As Exception
			mValue = String.Empty
		End Try

		If (mValue <> String.Empty) Then
            If (mValue.EndsWith("\")) Then mValue = mValue.Substring(0, mValue.Length - 1)
            If (System.IO.Directory.Exists(mValue)) Then
				Me.Aec_AutoSimulatorFld.Items.Add(New ListItem(mTitle, mValue, "p3dv2"))
                If (System.IO.File.Exists(System.IO.Path.Combine(mValue, "Prepar3D.exe"))) Then Me.Aec_AutoSimulatorFld.SelectedItem = Me.Aec_AutoSimulatorFld.Items(Me.Aec_AutoSimulatorFld.Items.Count - 1)
			End If
		End If

		#End Region

        #Region " Lockheed Martin Prepar3D v3 "

        mTitle = "Lockheed Martin Prepar3D V3.x"

        Try
            mValue = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software").OpenSubKey("Lockheed Martin").OpenSubKey("Prepar3D v3").GetValue("SetupPath").ToString()
        Catch ex As Exception
            mValue = String.Empty
        End Try

        If (mValue <> String.Empty) Then
            If (mValue.EndsWith("\")) Then mValue = mValue.Substring(0, mValue.Length - 1)
            If (System.IO.Directory.Exists(mValue)) Then
                Me.Aec_AutoSimulatorFld.Items.Add(New ListItem(mTitle, mValue, "p3dv3"))
                If (System.IO.File.Exists(System.IO.Path.Combine(mValue, "Prepar3D.exe"))) Then Me.Aec_AutoSimulatorFld.SelectedItem = Me.Aec_AutoSimulatorFld.Items(Me.Aec_AutoSimulatorFld.Items.Count - 1)
            End If
        End If

        #End Region


        #Region " Lockheed Martin Prepar3D v4 "

        mTitle = "Lockheed Martin Prepar3D V4.x"

        Try
            ' Unlike the probes above, this one opens the 64-bit registry view explicitly and uses
            ' one combined subkey path. The other probes use the process's default view, which for
            ' a 32-bit process is redirected to the WOW6432Node branch.
            mValue = Microsoft.Win32.RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, Microsoft.Win32.RegistryView.Registry64).OpenSubKey("SOFTWARE\Lockheed Martin\Prepar3D v4").GetValue("SetupPath").ToString()
        Catch ex As Exception
            mValue = String.Empty
        End Try

        If (mValue <> String.Empty) Then
            If (mValue.EndsWith("\")) Then mValue = mValue.Substring(0, mValue.Length - 1)
            If (System.IO.Directory.Exists(mValue)) Then
                Me.Aec_AutoSimulatorFld.Items.Add(New ListItem(mTitle, mValue, "p3dv4"))
                If (System.IO.File.Exists(System.IO.Path.Combine(mValue, "Prepar3D.exe"))) Then Me.Aec_AutoSimulatorFld.SelectedItem = Me.Aec_AutoSimulatorFld.Items(Me.Aec_AutoSimulatorFld.Items.Count - 1)
            End If
        End If

        #End Region

        #Region " Others "

        ' Final override: any entry whose Path is a substring of BasePath is selected, and the
        ' last match wins. For example, BasePath "D:\Sim\Addons" selects an entry with Path
        ' "D:\Sim". Contains is case-sensitive, so paths that differ only in letter case do not
        ' match.
        For Each tItem As ListItem In Me.Aec_AutoSimulatorFld.Items
			If (Me.BasePath.Contains(tItem.Path)) Then

				Me.Aec_AutoSimulatorFld.SelectedItem = tItem

			End If
		Next

		#End Region

		' With an empty list the auto-configuration has nothing to target. End stops the process
		' at once, without the normal form-closing sequence.
		If (Me.Aec_AutoSimulatorFld.Items.Count = 0) Then

			MessageBox.Show("No installed simulator was found on your system! TELLAVIO Configurator will now exit!", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

			End

		End If

	End Sub

	''' <summary>
	''' Rebuilds the whole pending state from disk: one checkbox per layer, the region box, and both
	''' airport code lists. It runs on load and again after a failed Apply, so the form always ends
	''' up matching the files that actually exist, and any unapplied edits are discarded.
	''' </summary>
	Private Sub RefreshStatus()

		Dim mPath As String = String.Empty
		Dim mIcao As String = ""

		' Configurator - Layer / Road Highways.
		Me.Transportation_Roads_HighwaysFld.Checked = Me.GetStatus(TYPE_CVX, LAYER_ROAD_HIGHWAY)
		' Assigning Checked raises CheckedChanged. Each group's parent box is assigned first; when
		' it is off, its handler disables and clears the children. The child assignments that
		' follow still set them from disk, so a child can end up checked while disabled.
		Me.Transportation_Roads_Highways_UnderlaysFld.Checked = Me.GetStatus(TYPE_CVX, LAYER_ROAD_HIGHWAY_UNDERLAY)
		Me.Transportation_Roads_Highways_BridgesFld.Checked = Me.GetStatus(TYPE_OBJ, LAYER_ROAD_HIGHWAY_BRIDGE)
		Me.Transportation_Roads_Highways_TrafficFld.Checked = Me.GetStatus(TYPE_CVX, LAYER_ROAD_HIGHWAY_TRAFFIC)
		Me.Transportation_Roads_Highways_TunnelExitsFld.Checked = Me.GetStatus(TYPE_OBJ, LAYER_ROAD_HIGHWAY_TUNNELEXITS)

		' Configurator - Layer / Road Primary.
		Me.Transportation_Roads_PrimaryFld.Checked = Me.GetStatus(TYPE_CVX, LAYER_ROAD_PRIMARY)
		Me.Transportation_Roads_Primary_UnderlaysFld.Checked = Me.GetStatus(TYPE_CVX, LAYER_ROAD_PRIMARY_UNDERLAY)
		Me.Transportation_Roads_Primary_BridgesFld.Checked = Me.GetStatus(TYPE_OBJ, LAYER_ROAD_PRIMARY_BRIDGE)
		Me.Transportation_Roads_Primary_TrafficFld.Checked = Me.GetStatus(TYPE_CVX, LAYER_ROAD_PRIMARY_TRAFFIC)
		Me.Transportation_Roads_Primary_TrafficLightsFld.Checked = Me.GetStatus(TYPE_OBJ, LAYER_ROAD_PRIMARY_TRAFFICLIGHT)
		Me.Transportation_Roads_Primary_TunnelExitsFld.Checked = Me.GetStatus(TYPE_OBJ, LAYER_ROAD_PRIMARY_TUNNELEXITS)

		' Configurator - Layer / Road Secondary.
		Me.Transportation_Roads_SecondaryFld.Checked = Me.GetStatus(TYPE_CVX, LAYER_ROAD_SECONDARY)
		Me.Transportation_Roads_Secondary_UnderlaysFld.Checked = Me.GetStatus(TYPE_CVX, LAYER_ROAD_SECONDARY_UNDERLAY)
		Me.Transportation_Roads_Secondary_BridgesFld.Checked = Me.GetStatus(TYPE_OBJ, LAYER_ROAD_SECONDARY_BRIDGE)
		Me.Transportation_Roads_Secondary_TrafficFld.Checked = Me.GetStatus(TYPE_CVX, LAYER_ROAD_SECONDARY_TRAFFIC)
		Me.Transportation_Roads_Secondary_TunnelExitsFld.Checked = Me.GetStatus(TYPE_OBJ, LAYER_ROAD_SECONDARY_TUNNELEXITS)

		' Configurator - Layer / Road Tertiary.
		Me.Transportation_Roads_TertiaryFld.Checked = Me.GetStatus(TYPE_CVX, LAYER_ROAD_TERTIARY)
		Me.Transportation_Roads_Tertiary_UnderlaysFld.Checked = Me.GetStatus(TYPE_CVX, LAYER_ROAD_TERTIARY_UNDERLAY)
		Me.Transportation_Roads_Tertiary_BridgesFld.Checked = Me.GetStatus(TYPE_OBJ, LAYER_ROAD_TERTIARY_BRIDGE)
		Me.Transportation_Roads_Tertiary_TunnelExitsFld.Checked = Me.GetStatus(TYPE_OBJ, LAYER_ROAD_TERTIARY_TUNNELEXITS)

		' Configurator - Layer / Railways.
		Me.Transportation_RailwaysFld.Checked = Me.GetStatus(TYPE_CVX, LAYER_RAILWAY)
		Me.Transportation_Railways_UnderlaysFld.Checked = Me.GetStatus(TYPE_CVX, LAYER_RAILWAY_UNDERLAY)
		Me.Transportation_Railways_BridgesFld.Checked = Me.GetStatus(TYPE_OBJ, LAYER_RAILWAY_BRIDGE)
		Me.Transportation_Railways_TunnelExitsFld.Checked = Me.GetStatus(TYPE_OBJ, LAYER_RAILWAY_TUNNELEXITS)

		' Configurator - Layer / Waterlines + Ice.
		Me.Water_StreamsFld.Checked = Me.GetStatus(TYPE_CVX, LAYER_WTR_WATERLINES)
		Me.Water_FrozenSurfaceFld.Checked = Me.GetStatus(TYPE_CVX, LAYER_WTR_ICE)

		' Configurator - Layer / Miscellaneous.
		Me.Various_BeachesFld.Checked = Me.GetStatus(TYPE_CVX, LAYER_AREA_BEACHES)
		Me.Various_GolfCoursesFld.Checked = Me.GetStatus(TYPE_CVX, LAYER_AREA_GOLFCOURSES)
		Me.Various_ParksFld.Checked = Me.GetStatus(TYPE_CVX, LAYER_AREA_PARKS)
		Me.Various_PowerLinesFld.Checked = Me.GetStatus(TYPE_CVX, LAYER_UTY_POWERLINES)
		Me.Various_WetlandsFld.Checked = Me.GetStatus(TYPE_CVX, LAYER_AREA_WETLANDS)

		' Configurator - Layer / Settings.
		Me.MainTab_SettingsTpg_ValnerelAuRegionFld.Checked = Me.GetValnerelAustraliaInstalledStatus()

		' The code lists are rebuilt purely from file names on each refresh, so codes added or
		' moved in the form but not yet applied are lost here.
		Me.ActiveIcaos.Clear()

		For Each mPath In System.IO.Directory.GetFiles(Me.BasePath & "\TELLAVIO_AEC\scenery", "AEC_*.bgl")

			' Example: "AEC_EGLL.bgl" becomes "EGLL.bgl" after Substring(4), then "EGLL" after
			' cutting at the first dot. A code containing a dot would therefore be cut short.
			mIcao = System.IO.Path.GetFileName(mPath)
			mIcao = mIcao.Substring(4)
			mIcao = mIcao.Substring(0, mIcao.IndexOf("."))

			Me.ActiveIcaos.Add(mIcao)

		Next

		Me.InactiveIcaos.Clear()

		' Disabled airport correction files keep the same prefix with an ".inactive" extension,
		' and the same two-step parse yields their code.
		For Each mPath In System.IO.Directory.GetFiles(Me.BasePath & "\TELLAVIO_AEC\scenery", "AEC_*.inactive")

			mIcao = System.IO.Path.GetFileName(mPath)
			mIcao = mIcao.Substring(4)
			mIcao = mIcao.Substring(0, mIcao.IndexOf("."))

			Me.InactiveIcaos.Add(mIcao)

		Next

		' Repopulates both list boxes from the freshly read lists, applying whatever filter text
		' is already typed.
		Me.RefreshUi_ActiveAirports()
		Me.RefreshUi_InactiveAirports()

	End Sub

	''' <summary>
	''' Rebuilds the visible active list from ActiveIcaos in list order, so an unsorted list shows
	''' unsorted. The filter is trimmed and lowercased and compared as a prefix: " eg" shows "EGLL"
	''' and "EGKK" but not "LEGE".
	''' </summary>
	Private Sub RefreshUi_ActiveAirports()

		Dim mFilter As String = String.Empty

		Me.Aec_InactiveLst.SuspendLayout()

		' Clear active list...
		Me.Aec_ActiveLst.Items.Clear()

		' Get filter value...
		mFilter = Me.Aec_ActiveFilterFld.Text.Trim().ToLower()

		' An empty filter, including one made only of spaces, shows every code.
		If (mFilter.Length = 0) Then

			For Each tIcao As String In Me.ActiveIcaos

				Me.Aec_ActiveLst.Items.Add(tIcao)

			Next

		Else

			For Each tIcao As String In Me.ActiveIcaos

				If (tIcao.ToLower().StartsWith(mFilter)) Then

					Me.Aec_ActiveLst.Items.Add(tIcao)

				End If

			Next

		End If

		Me.Aec_InactiveLst.ResumeLayout()

	End Sub

	''' <summary>
	''' Same logic as the active refresh, driven by InactiveIcaos and the inactive filter box.
	''' </summary>
	Private Sub RefreshUi_InactiveAirports()

		Dim mFilter As String = String.Empty

		Me.Aec_InactiveLst.SuspendLayout()

		' Clear inactive list...
		Me.Aec_InactiveLst.Items.Clear()

		' Get filter value...
		mFilter = Me.Aec_InactiveFilterFld.Text.Trim().ToLower()

		If (mFilter.Length = 0) Then

			For Each tIcao As String In Me.InactiveIcaos

				Me.Aec_InactiveLst.Items.Add(tIcao)

			Next

		Else

			For Each tIcao As String In Me.InactiveIcaos

				If (tIcao.ToLower().StartsWith(mFilter)) Then

					Me.Aec_InactiveLst.Items.Add(tIcao)

				End If

			Next

		End If

		Me.Aec_InactiveLst.ResumeLayout()

	End Sub

	''' <summary>
	''' Maps a type token to its scenery folder under BasePath. Input is lowercased first, so "OBJ"
	''' also works. Any other token returns an empty string, which Directory.GetFiles rejects with
	''' an ArgumentException.
	''' </summary>
	Private Function GetPathByLayerType(ByVal pLayerType As String) As String

		Select Case pLayerType.ToLower()

			Case TYPE_OBJ : Return Me.BasePath & "\TELLAVIO_OBJ\scenery"
			Case TYPE_CVX : Return Me.BasePath & "\TELLAVIO_CVX\scenery"

		End Select

		Return String.Empty

	End Function

	''' <summary>
	''' Returns True only when the disabled region folder exists and holds at least one ".bgl" file
	''' anywhere beneath it. A checked box therefore means the region tiles currently sit moved out
	''' of the scenery folders.
	''' </summary>
	Private Function GetValnerelAustraliaInstalledStatus() As Boolean

		Dim tPath As String = Me.BasePath & "\Disabled\VALNEREL Australia"

		If (Not System.IO.Directory.Exists(tPath)) Then

			Return False

		Else

			If (System.IO.Directory.GetFiles(tPath, "*.bgl", SearchOption.AllDirectories).Length > 0) Then

				Return True

			Else

				Return False

			End If

		End If

	End Function

	''' <summary>
	''' Builds the tile names from eleven inclusive ranges, 99 names in total; for example, 7839 To
	''' 7844 gives six names. The move code matches each name as a file-name prefix followed by an
	''' underscore.
	''' </summary>
	Private Function GetValnerelAustraliaTiles() As IEnumerable(Of String)

		Dim tTiles As New List(Of String)

		For i As Integer = 7839 To 7844
			tTiles.Add(i.ToString())
		Next

		For i As Integer = 7939 To 7944
			tTiles.Add(i.ToString())
		Next

		For i As Integer = 8037 To 8044
			tTiles.Add(i.ToString())
		Next

		For i As Integer = 8136 To 8144
			tTiles.Add(i.ToString())
		Next

		For i As Integer = 8235 To 8243
			tTiles.Add(i.ToString())
		Next

		For i As Integer = 8335 To 8344
			tTiles.Add(i.ToString())
		Next

		For i As Integer = 8435 To 8444
			tTiles.Add(i.ToString())
		Next

		For i As Integer = 8535 To 8545
			tTiles.Add(i.ToString())
		Next

		For i As Integer = 8635 To 8647
			tTiles.Add(i.ToString())
		Next

		For i As Integer = 8738 To 8747
			tTiles.Add(i.ToString())
		Next

		For i As Integer = 8839 To 8845
			tTiles.Add(i.ToString())
		Next

		Return tTiles

	End Function

	''' <summary>
	''' A layer counts as on when at least one file in its folder matches the "&lt;key&gt;.bgl"
	''' wildcard. A layer with some tiles active and others inactive therefore shows as checked.
	''' </summary>
	Private Function GetStatus(ByVal pLayerType As String, ByVal pLayerKey As String) As Boolean

		If (System.IO.Directory.GetFiles(Me.GetPathByLayerType(pLayerType), pLayerKey & ".bgl").Length = 0) Then

			Return False

		Else

			Return True

		End If

	End Function

	''' <summary>
	''' Returns a source-to-target map for one layer, listing only files currently in the opposite
	''' state. Asking for the state already on disk returns an empty map, so re-applying unchanged
	''' settings renames nothing.
	''' </summary>
	Private Function GetFilesToRename(ByVal pLayerType As String, ByVal pLayerKey As String, ByVal pNewStatus As Boolean) As Dictionary(Of String, String)

		Dim tPath As String = Me.GetPathByLayerType(pLayerType)
		Dim tFile As String = ""
		Dim tFiles As New Dictionary(Of String, String)

		If (Not pNewStatus) Then

			For Each mPath As String In System.IO.Directory.GetFiles(tPath, pLayerKey & ".bgl")

				tFile = System.IO.Path.GetFileName(mPath)
				' LastIndexOf strips only the final extension. "N1_RDS_Roads_Highway.bgl" becomes
				' "N1_RDS_Roads_Highway" and then ".inactive" is added, and the target stays in
				' the same folder as the source.
				tFile = tFile.Substring(0, tFile.LastIndexOf("."))

				tFiles.Add(mPath, tPath & "\" & tFile & ".inactive")

			Next

		Else

			For Each mPath As String In System.IO.Directory.GetFiles(tPath, pLayerKey & ".inactive")

				tFile = System.IO.Path.GetFileName(mPath)
				tFile = tFile.Substring(0, tFile.LastIndexOf("."))

				tFiles.Add(mPath, tPath & "\" & tFile & ".bgl")

			Next

		End If

		Return tFiles

	End Function

	''' <summary>
	''' With True, files named "&lt;tile&gt;_*" in the three scenery folders map to matching
	''' subfolders of the disabled region folder, keeping their file names. With False, every file
	''' in those subfolders maps back, whatever its tile. Files already moved are gone from the
	''' scenery folders, so repeating a True apply lists nothing new.
	''' </summary>
	Private Function GetValnerelAustraliaFilesToMove(ByVal pNewStatus As Boolean) As Dictionary(Of String, String)

		Dim tFiles As New Dictionary(Of String, String)

		If (pNewStatus) Then

			For Each tTile As String In Me.GetValnerelAustraliaTiles()

				' Get CVX files...
				For Each mPath As String In System.IO.Directory.GetFiles(Me.BasePath & "\TELLAVIO_CVX\scenery", tTile & "_*.*")
					' The pattern needs the underscore right after the tile name, so "7839_x.bgl"
					' matches tile 7839 while "78390_x.bgl" does not.
					tFiles.Add(mPath, Me.BasePath & "\Disabled\VALNEREL Australia\CVX\" & System.IO.Path.GetFileName(mPath))
				Next

				' Get OBJ files...
				For Each mPath As String In System.IO.Directory.GetFiles(Me.BasePath & "\TELLAVIO_OBJ\scenery", tTile & "_*.*")
					tFiles.Add(mPath, Me.BasePath & "\Disabled\VALNEREL Australia\OBJ\" & System.IO.Path.GetFileName(mPath))
				Next

				' Get EXX files...
				For Each mPath As String In System.IO.Directory.GetFiles(Me.BasePath & "\TELLAVIO_EXX\scenery", tTile & "_*.*")
					tFiles.Add(mPath, Me.BasePath & "\Disabled\VALNEREL Australia\EXX\" & System.IO.Path.GetFileName(mPath))
				Next

			Next

		Else

			' Get CVX files...
			For Each mPath As String In System.IO.Directory.GetFiles(Me.BasePath & "\Disabled\VALNEREL Australia\CVX\", "*.*")
				tFiles.Add(mPath, Me.BasePath & "\TELLAVIO_CVX\scenery\" & System.IO.Path.GetFileName(mPath))
			Next

			' Get OBJ files...
			For Each mPath As String In System.IO.Directory.GetFiles(Me.BasePath & "\Disabled\VALNEREL Australia\OBJ\", "*.*")
				tFiles.Add(mPath, Me.BasePath & "\TELLAVIO_OBJ\scenery\" & System.IO.Path.GetFileName(mPath))
			Next

			' Get EXX files...
			For Each mPath As String In System.IO.Directory.GetFiles(Me.BasePath & "\Disabled\VALNEREL Australia\EXX\", "*.*")
				tFiles.Add(mPath, Me.BasePath & "\TELLAVIO_EXX\scenery\" & System.IO.Path.GetFileName(mPath))
			Next

		End If

		Return tFiles

	End Function

	''' <summary>
	''' Builds the airport renames. For an active code, its inactive correction, beacon and airport
	''' files become ".bgl" and its default beacon becomes ".inactive"; for an inactive code, the
	''' reverse. The default beacon is thus always switched opposite to the code's own beacon file.
	''' </summary>
	Private Function GetAirportFilesToRename() As Dictionary(Of String, String)

		Dim tResult As New Dictionary(Of String, String)
		Dim tInactiveIcaos As New List(Of String)
		Dim tActiveIcaos As New List(Of String)
		Dim tCounter As Integer = 0

		For Each mIcao As String In Me.ActiveIcaos

			' Tracks codes already handled: a code listed twice would produce the same keys again,
			' and Dictionary.Add would throw on the second one.
			If (Not tActiveIcaos.Contains(mIcao)) Then

				' AEC airports.
				If (System.IO.File.Exists(Me.BasePath & "\TELLAVIO_AEC\scenery\AEC_" & mIcao & ".inactive")) Then
					tResult.Add(Me.BasePath & "\TELLAVIO_AEC\scenery\AEC_" & mIcao & ".inactive", Me.BasePath & "\TELLAVIO_AEC\scenery\AEC_" & mIcao & ".bgl")
				End If

				' Airport beacon ABP...
				If (System.IO.File.Exists(Me.BasePath & "\TELLAVIO_APT\scenery\ABP_" & mIcao & ".inactive")) Then
					tResult.Add(Me.BasePath & "\TELLAVIO_APT\scenery\ABP_" & mIcao & ".inactive", Me.BasePath & "\TELLAVIO_APT\scenery\ABP_" & mIcao & ".bgl")
				End If

				' Default ABP...
				If (System.IO.File.Exists(Me.BasePath & "\TELLAVIO_APT\scenery\ABP_" & mIcao & "_Default.bgl")) Then
					tResult.Add(Me.BasePath & "\TELLAVIO_APT\scenery\ABP_" & mIcao & "_Default.bgl", Me.BasePath & "\TELLAVIO_APT\scenery\ABP_" & mIcao & "_Default.inactive")
				End If

				' APT files...
				If (System.IO.File.Exists(Me.BasePath & "\TELLAVIO_APT\scenery\APT_" & mIcao & ".inactive")) Then
					tResult.Add(Me.BasePath & "\TELLAVIO_APT\scenery\APT_" & mIcao & ".inactive", Me.BasePath & "\TELLAVIO_APT\scenery\APT_" & mIcao & ".bgl")
				End If

				tActiveIcaos.Add(mIcao)

				tCounter = tCounter + 1

				' The counter is shared by both loops. Messages are pumped at every 500th code
				' (500, 1000, and so on) so the window keeps repainting during long scans.
				If (tCounter Mod 500 = 0) Then Application.DoEvents()

			End If

		Next

		For Each mIcao As String In Me.InactiveIcaos

			If (Not tInactiveIcaos.Contains(mIcao)) Then

				' AEC airports.
				If (System.IO.File.Exists(Me.BasePath & "\TELLAVIO_AEC\scenery\AEC_" & mIcao & ".bgl")) Then
					tResult.Add(Me.BasePath & "\TELLAVIO_AEC\scenery\AEC_" & mIcao & ".bgl", Me.BasePath & "\TELLAVIO_AEC\scenery\AEC_" & mIcao & ".inactive")
				End If

				' Airport beacon ABP...
				If (System.IO.File.Exists(Me.BasePath & "\TELLAVIO_APT\scenery\ABP_" & mIcao & ".bgl")) Then
					tResult.Add(Me.BasePath & "\TELLAVIO_APT\scenery\ABP_" & mIcao & ".bgl", Me.BasePath & "\TELLAVIO_APT\scenery\ABP_" & mIcao & ".inactive")
				End If

				' Default ABP...
				If (System.IO.File.Exists(Me.BasePath & "\TELLAVIO_APT\scenery\ABP_" & mIcao & "_Default.inactive")) Then
					tResult.Add(Me.BasePath & "\TELLAVIO_APT\scenery\ABP_" & mIcao & "_Default.inactive", Me.BasePath & "\TELLAVIO_APT\scenery\ABP_" & mIcao & "_Default.bgl")
				End If

				' APT files...
				If (System.IO.File.Exists(Me.BasePath & "\TELLAVIO_APT\scenery\APT_" & mIcao & ".bgl")) Then
					tResult.Add(Me.BasePath & "\TELLAVIO_APT\scenery\APT_" & mIcao & ".bgl", Me.BasePath & "\TELLAVIO_APT\scenery\APT_" & mIcao & ".inactive")
				End If

				tInactiveIcaos.Add(mIcao)

				tCounter = tCounter + 1

				If (tCounter Mod 500 = 0) Then Application.DoEvents()

			End If

		Next

		Return tResult

	End Function

	''' <summary>
	''' Copies a profile's flags into the checkboxes and redistributes the airport codes between the
	''' two lists. Nothing on disk is renamed here; only the next Apply acts on the result.
	''' </summary>
	Private Sub LoadProfile(ByVal pFilePath As String)

		Dim tProfile As Profile = Profile.Load(pFilePath)

		With tProfile

			' Each parent is assigned before its children. If the parent is off, its handler
			' clears the children first, and the child values from the profile are then applied on
			' top.
			Me.Transportation_Roads_HighwaysFld.Checked = .Highways
			Me.Transportation_Roads_Highways_BridgesFld.Checked = .Highways_Bridges
			Me.Transportation_Roads_Highways_TrafficFld.Checked = .Highways_Traffic
			Me.Transportation_Roads_Highways_TunnelExitsFld.Checked = .Highways_Tunnels
			Me.Transportation_Roads_Highways_UnderlaysFld.Checked = .Highways_Underlays
			Me.Transportation_Roads_PrimaryFld.Checked = .Primary
			Me.Transportation_Roads_Primary_BridgesFld.Checked = .Primary_Bridges
			Me.Transportation_Roads_Primary_TrafficFld.Checked = .Primary_Traffic
			Me.Transportation_Roads_Primary_TrafficLightsFld.Checked = .Primary_TrafficLights
			Me.Transportation_Roads_Primary_TunnelExitsFld.Checked = .Primary_Tunnels
			Me.Transportation_Roads_Primary_UnderlaysFld.Checked = .Primary_Underlays
			Me.Transportation_Roads_SecondaryFld.Checked = .Secondary
			Me.Transportation_Roads_Secondary_BridgesFld.Checked = .Secondary_Bridges
			Me.Transportation_Roads_Secondary_TrafficFld.Checked = .Secondary_Traffic
			Me.Transportation_Roads_Secondary_TunnelExitsFld.Checked = .Secondary_Tunnels
			Me.Transportation_Roads_Secondary_UnderlaysFld.Checked = .Secondary_Underlays
			Me.Transportation_Roads_TertiaryFld.Checked = .Tertiary
			Me.Transportation_Roads_Tertiary_BridgesFld.Checked = .Tertiary_Bridges
			Me.Transportation_Roads_Tertiary_TunnelExitsFld.Checked = .Tertiary_Tunnels
			Me.Transportation_Roads_Tertiary_UnderlaysFld.Checked = .Tertiary_Underlays

			Me.Transportation_RailwaysFld.Checked = .Railways
			Me.Transportation_Railways_BridgesFld.Checked = .Railways_Bridges
			Me.Transportation_Railways_TunnelExitsFld.Checked = .Railways_Tunnels
			Me.Transportation_Railways_UnderlaysFld.Checked = .Railways_Underlays

			Me.Water_StreamsFld.Checked = .Water_Streams
			Me.Water_FrozenSurfaceFld.Checked = .Water_Ice

			Me.Various_BeachesFld.Checked = .Various_Beaches
			Me.Various_GolfCoursesFld.Checked = .Various_GolfCourses
			Me.Various_ParksFld.Checked = .Various_Parks
			Me.Various_PowerLinesFld.Checked = .Various_Powerlines
			Me.Various_WetlandsFld.Checked = .Various_Wetlands

			Me.MainTab_SettingsTpg_ValnerelAuRegionFld.Checked = .Settings_HasValnerelAustraliaInstalled

		End With

		' AECs...
		Me.ActiveIcaos.AddRange(Me.InactiveIcaos)
		' All known codes are first merged into the active list, so the profile alone decides
		' which codes end up inactive.
		Me.InactiveIcaos.Clear()

		' Only codes already present on this disk are moved. A code named in the profile but not
		' found among the current files is ignored, and one listed twice moves once.
		For Each mIcao As String In tProfile.InactiveAecs

			If (Me.ActiveIcaos.Contains(mIcao)) Then

				Me.ActiveIcaos.Remove(mIcao)
				Me.InactiveIcaos.Add(mIcao)

			End If

		Next
		Me.RefreshUi_ActiveAirports()
		Me.RefreshUi_InactiveAirports()

		tProfile = Nothing

		' In silent mode the confirmation is skipped; the command-line modes call Apply right
		' after this.
		If (Not Me.SilentMode) Then MessageBox.Show("Profile was loaded successfully! Please don't forget to click APPLY in order to submit the changes to your simulator!", "Done!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

	End Sub

	''' <summary>
	''' Snapshots the checkbox states and the inactive code list. Active codes are not stored, so
	''' loading this profile later makes every known code not listed here active.
	''' </summary>
	Private Sub SaveProfile(ByVal pFilePath As String)

		Dim tProfile As New Profile

		With tProfile

			.Highways = Me.Transportation_Roads_HighwaysFld.Checked
			.Highways_Bridges = Me.Transportation_Roads_Highways_BridgesFld.Checked
			.Highways_Traffic = Me.Transportation_Roads_Highways_TrafficFld.Checked
			.Highways_Tunnels = Me.Transportation_Roads_Highways_TunnelExitsFld.Checked
			.Highways_Underlays = Me.Transportation_Roads_Highways_UnderlaysFld.Checked
			.Primary = Me.Transportation_Roads_PrimaryFld.Checked
			.Primary_Bridges = Me.Transportation_Roads_Primary_BridgesFld.Checked
			.Primary_Traffic = Me.Transportation_Roads_Primary_TrafficFld.Checked
			.Primary_TrafficLights = Me.Transportation_Roads_Primary_TrafficLightsFld.Checked
			.Primary_Tunnels = Me.Transportation_Roads_Primary_TunnelExitsFld.Checked
			.Primary_Underlays = Me.Transportation_Roads_Primary_UnderlaysFld.Checked
			.Secondary = Me.Transportation_Roads_SecondaryFld.Checked
			.Secondary_Bridges = Me.Transportation_Roads_Secondary_BridgesFld.Checked
			.Secondary_Traffic = Me.Transportation_Roads_Secondary_TrafficFld.Checked
			.Secondary_Tunnels = Me.Transportation_Roads_Secondary_TunnelExitsFld.Checked
			.Secondary_Underlays = Me.Transportation_Roads_Secondary_UnderlaysFld.Checked
			.Tertiary = Me.Transportation_Roads_TertiaryFld.Checked
			.Tertiary_Bridges = Me.Transportation_Roads_Tertiary_BridgesFld.Checked
			.Tertiary_Tunnels = Me.Transportation_Roads_Tertiary_TunnelExitsFld.Checked
			.Tertiary_Underlays = Me.Transportation_Roads_Tertiary_UnderlaysFld.Checked

			.Railways = Me.Transportation_RailwaysFld.Checked
			.Railways_Bridges = Me.Transportation_Railways_BridgesFld.Checked
			.Railways_Tunnels = Me.Transportation_Railways_TunnelExitsFld.Checked
			.Railways_Underlays = Me.Transportation_Railways_UnderlaysFld.Checked

			.Water_Streams = Me.Water_StreamsFld.Checked
			.Water_Ice = Me.Water_FrozenSurfaceFld.Checked

			.Various_Beaches = Me.Various_BeachesFld.Checked
			.Various_GolfCourses = Me.Various_GolfCoursesFld.Checked
			.Various_Parks = Me.Various_ParksFld.Checked
			.Various_Powerlines = Me.Various_PowerLinesFld.Checked
			.Various_Wetlands = Me.Various_WetlandsFld.Checked

			.Settings_HasValnerelAustraliaInstalled = Me.MainTab_SettingsTpg_ValnerelAuRegionFld.Checked

		End With

		' AECs...
		For Each mIcao As String In Me.InactiveIcaos
			' Stores codes in the inactive list's current order; nothing is sorted or checked for
			' duplicates.
			tProfile.InactiveAecs.Add(mIcao)
		Next

		tProfile.Save(pFilePath)
		tProfile = Nothing

		If (Not Me.SilentMode) Then MessageBox.Show("Profile was successfully saved!", "Done!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

	End Sub

#End Region

#Region " Events "

	''' <summary>
	''' Load order matters: the base folder is set first, then the folders the region moves need,
	''' then extensions are repaired, simulators listed and disk state read. Only after all that can
	''' a command-line mode run.
	''' </summary>
	Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

		Dim mPath As String = String.Empty

		' Get base path...
		Me.BasePath = System.IO.Directory.GetCurrentDirectory()

		For Each tArg As String In My.Application.CommandLineArgs

			If (tArg.StartsWith("path=")) Then

				' Takes only the text between the first and second "=". A later "path=" argument
				' overrides an earlier one, and the prefix test is case-sensitive.
				Me.BasePath = tArg.Split("="c)(1)

			End If

		Next

		' Make sure that we have a directory for disabled items...
		If (Not System.IO.Directory.Exists(Me.BasePath & "\Disabled\VALNEREL Australia\CVX")) Then
			' Created up front because the region move code lists files in these three subfolders.
			' CreateDirectory also creates any missing parent folders.
			System.IO.Directory.CreateDirectory(Me.BasePath & "\Disabled\VALNEREL Australia\CVX")
		End If

		If (Not System.IO.Directory.Exists(Me.BasePath & "\Disabled\VALNEREL Australia\OBJ")) Then
			System.IO.Directory.CreateDirectory(Me.BasePath & "\Disabled\VALNEREL Australia\OBJ")
		End If

		If (Not System.IO.Directory.Exists(Me.BasePath & "\Disabled\VALNEREL Australia\EXX")) Then
			System.IO.Directory.CreateDirectory(Me.BasePath & "\Disabled\VALNEREL Australia\EXX")
		End If

		' Look for mis-named files...
		For Each tPath As String In System.IO.Directory.GetFiles(Me.BasePath, "*.incative", SearchOption.AllDirectories)

			' A file with the misspelled extension gets the correct one. An existing correctly
			' spelled file is deleted first because File.Move throws when the destination exists,
			' so the misspelled copy takes its place.
			mPath = tPath.Replace(".incative", ".inactive")

			If (System.IO.File.Exists(mPath)) Then
				System.IO.File.Delete(mPath)
			End If

			System.IO.File.Move(tPath, mPath)

		Next

		' Load list of installed simulators...
		Me.LoadSimulators()

		' Refresh configuration status...
		Me.RefreshStatus()

		' Command-line modes run after the disk state is loaded. enableall saves the current state
		' to backup.dat in the working directory, applies the bundled profile and exits. restore
		' applies backup.dat if present, deletes it unless Apply failed, and exits. Without a backup
		' it reapplies the current state, which renames nothing.
		For Each mArg As String In My.Application.CommandLineArgs

			' Switches are compared in lowercase. Each case ends the process with End, so only the
			' first recognised switch runs.
			Select Case mArg.ToLower()

				Case "enableall"
					Me.SilentMode = True
					' The bundled profile is written to disk from an embedded resource because
					' LoadProfile reads by path. The backup is saved before loading it, so that
					' restore can later return to the state that existed before this switch.
					System.IO.File.WriteAllBytes(System.IO.Directory.GetCurrentDirectory & "\enableall.dat", My.Resources.enableall)
					Me.SaveProfile(System.IO.Directory.GetCurrentDirectory & "\backup.dat")
					Me.LoadProfile(System.IO.Directory.GetCurrentDirectory & "\enableall.dat")
					' Calls the Apply handler directly; it ignores sender and e, so passing
					' Nothing for the event arguments is harmless.
					Me.ApplyBtn_Click(Me, Nothing)
					System.IO.File.Delete(System.IO.Directory.GetCurrentDirectory & "\enableall.dat")
					Me.Close()
					End

				Case "restore"
					Me.SilentMode = True

					If (System.IO.File.Exists(System.IO.Directory.GetCurrentDirectory & "\backup.dat")) Then

						Me.LoadProfile(System.IO.Directory.GetCurrentDirectory & "\backup.dat")

					End If

					Me.ApplyBtn_Click(Me, Nothing)
					' The backup is kept when Apply failed, so a later restore run can try again
					' from the same file.
					If (Not Me.HasApplyErr) Then System.IO.File.Delete(System.IO.Directory.GetCurrentDirectory & "\backup.dat")
					Me.Close()
					End

			End Select

		Next

	End Sub

	''' <summary>
	''' Collects every pending rename into one dictionary, executes them in insertion order with a
	''' progress bar, and on the first exception moves completed files back. It then records the
	''' outcome in HasApplyErr.
	''' </summary>
	Private Sub ApplyBtn_Click(sender As Object, e As EventArgs) Handles ApplyBtn.Click

		Dim tFiles As New Dictionary(Of String, String)
		Dim tErr As Exception = Nothing
		Dim tHasErr As Boolean = False
		Dim tHasRevertErr As Boolean = False

		' Only the form's own cursor shows the wait state; the application-wide wait cursor stays
		' off.
		Application.UseWaitCursor = False
		Me.Cursor = Cursors.WaitCursor

		Me.StatusPbr.Value = 0

		' Move files for VALNEREL Australia region...
		For Each tKvp As KeyValuePair(Of String, String) In Me.GetValnerelAustraliaFilesToMove(Me.MainTab_SettingsTpg_ValnerelAuRegionFld.Checked)
			' Region moves go in first with a plain Add. Every later layer entry is skipped when
			' its key already exists, so the first mapping for a file wins: a region tile already
			' scheduled to leave the folder is not also renamed in place.
			tFiles.Add(tKvp.Key, tKvp.Value)
		Next

		' Rename CVX files for Highways...
		For Each tKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_CVX, LAYER_ROAD_HIGHWAY, Me.Transportation_Roads_HighwaysFld.Checked)
			If (Not tFiles.ContainsKey(tKvp.Key)) Then tFiles.Add(tKvp.Key, tKvp.Value)
		Next

		' Rename OBJ files for Highways - Bridges...
		For Each tKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_OBJ, LAYER_ROAD_HIGHWAY_BRIDGE, Me.Transportation_Roads_Highways_BridgesFld.Checked)
			If (Not tFiles.ContainsKey(tKvp.Key)) Then tFiles.Add(tKvp.Key, tKvp.Value)
		Next

		' Rename CVX files for Highways - Underlays...
		For Each tKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_CVX, LAYER_ROAD_HIGHWAY_UNDERLAY, Me.Transportation_Roads_Highways_UnderlaysFld.Checked)
			If (Not tFiles.ContainsKey(tKvp.Key)) Then tFiles.Add(tKvp.Key, tKvp.Value)
		Next


		' Rename CVX files for Highways - Traffic...
		For Each tKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_CVX, LAYER_ROAD_HIGHWAY_TRAFFIC, Me.Transportation_Roads_Highways_TrafficFld.Checked)
			If (Not tFiles.ContainsKey(tKvp.Key)) Then tFiles.Add(tKvp.Key, tKvp.Value)
		Next

		' Rename OBJ files for Highway Exits...
		For Each tKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_OBJ, LAYER_ROAD_HIGHWAY_TUNNELEXITS, Me.Transportation_Roads_Highways_TunnelExitsFld.Checked)
			If (Not tFiles.ContainsKey(tKvp.Key)) Then tFiles.Add(tKvp.Key, tKvp.Value)
		Next

		' Rename CVX files for Primaries...
		For Each tKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_CVX, LAYER_ROAD_PRIMARY, Me.Transportation_Roads_PrimaryFld.Checked)
			If (Not tFiles.ContainsKey(tKvp.Key)) Then tFiles.Add(tKvp.Key, tKvp.Value)
		Next

		' Rename OBJ files for Primaries - Bridges...
		For Each tKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_OBJ, LAYER_ROAD_PRIMARY_BRIDGE, Me.Transportation_Roads_Primary_BridgesFld.Checked)
			If (Not tFiles.ContainsKey(tKvp.Key)) Then tFiles.Add(tKvp.Key, tKvp.Value)
		Next

		' Rename CVX files for Primaries - Underlays...
		For Each tKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_CVX, LAYER_ROAD_PRIMARY_UNDERLAY, Me.Transportation_Roads_Primary_UnderlaysFld.Checked)
			If (Not tFiles.ContainsKey(tKvp.Key)) Then tFiles.Add(tKvp.Key, tKvp.Value)
		Next

		' Rename CVX files for Primaries - Traffic...
		For Each tKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_CVX, LAYER_ROAD_PRIMARY_TRAFFIC, Me.Transportation_Roads_Primary_TrafficFld.Checked)
			If (Not tFiles.ContainsKey(tKvp.Key)) Then tFiles.Add(tKvp.Key, tKvp.Value)
		Next

		' Rename OBJ files for Primary Exits...
		For Each tKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_OBJ, LAYER_ROAD_PRIMARY_TUNNELEXITS, Me.Transportation_Roads_Primary_TunnelExitsFld.Checked)
			If (Not tFiles.ContainsKey(tKvp.Key)) Then tFiles.Add(tKvp.Key, tKvp.Value)
		Next

		' Rename OBJ files for Primary Traffic Lights...
		For Each tKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_OBJ, LAYER_ROAD_PRIMARY_TRAFFICLIGHT, Me.Transportation_Roads_Primary_TrafficLightsFld.Checked)
			If (Not tFiles.ContainsKey(tKvp.Key)) Then tFiles.Add(tKvp.Key, tKvp.Value)
		Next

		' Rename CVX files for Secondaries...
		For Each tKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_CVX, LAYER_ROAD_SECONDARY, Me.Transportation_Roads_SecondaryFld.Checked)
			If (Not tFiles.ContainsKey(tKvp.Key)) Then tFiles.Add(tKvp.Key, tKvp.Value)
		Next

		' Rename OBJ files for Secondaries - Bridges...
		For Each tKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_OBJ, LAYER_ROAD_SECONDARY_BRIDGE, Me.Transportation_Roads_Secondary_BridgesFld.Checked)
			If (Not tFiles.ContainsKey(tKvp.Key)) Then tFiles.Add(tKvp.Key, tKvp.Value)
		Next

		' Rename CVX files for Secondaries - Underlays...
		For Each tKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_CVX, LAYER_ROAD_SECONDARY_UNDERLAY, Me.Transportation_Roads_Secondary_UnderlaysFld.Checked)
			If (Not tFiles.ContainsKey(tKvp.Key)) Then tFiles.Add(tKvp.Key, tKvp.Value)
		Next

		' Rename CVX files for Secondaries - Traffic...
		For Each tKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_CVX, LAYER_ROAD_SECONDARY_TRAFFIC, Me.Transportation_Roads_Secondary_TrafficFld.Checked)
			If (Not tFiles.ContainsKey(tKvp.Key)) Then tFiles.Add(tKvp.Key, tKvp.Value)
		Next

		' Rename OBJ files for Secondary Exits...
		For Each tKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_OBJ, LAYER_ROAD_SECONDARY_TUNNELEXITS, Me.Transportation_Roads_Secondary_TunnelExitsFld.Checked)
			If (Not tFiles.ContainsKey(tKvp.Key)) Then tFiles.Add(tKvp.Key, tKvp.Value)
		Next

		' Rename CVX files for Tertiaries...
		For Each tKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_CVX, LAYER_ROAD_TERTIARY, Me.Transportation_Roads_TertiaryFld.Checked)
			If (Not tFiles.ContainsKey(tKvp.Key)) Then tFiles.Add(tKvp.Key, tKvp.Value)
		Next

		' Rename OBJ files for Tertiaries - Bridges...
		For Each tKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_OBJ, LAYER_ROAD_TERTIARY_BRIDGE, Me.Transportation_Roads_Tertiary_BridgesFld.Checked)
			If (Not tFiles.ContainsKey(tKvp.Key)) Then tFiles.Add(tKvp.Key, tKvp.Value)
		Next

		' Rename CVX files for Tertiary - Underlays...
		For Each tKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_CVX, LAYER_ROAD_TERTIARY_UNDERLAY, Me.Transportation_Roads_Tertiary_UnderlaysFld.Checked)
			If (Not tFiles.ContainsKey(tKvp.Key)) Then tFiles.Add(tKvp.Key, tKvp.Value)
		Next

		' Rename OBJ files for Tertiary Exits...
		For Each tKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_OBJ, LAYER_ROAD_TERTIARY_TUNNELEXITS, Me.Transportation_Roads_Tertiary_TunnelExitsFld.Checked)
			If (Not tFiles.ContainsKey(tKvp.Key)) Then tFiles.Add(tKvp.Key, tKvp.Value)
		Next

		' Rename CVX files for Railways...
		For Each tKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_CVX, LAYER_RAILWAY, Me.Transportation_RailwaysFld.Checked)
			If (Not tFiles.ContainsKey(tKvp.Key)) Then tFiles.Add(tKvp.Key, tKvp.Value)
		Next

		' Rename OBJ files for Railways - Bridges...
		For Each tKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_OBJ, LAYER_RAILWAY_BRIDGE, Me.Transportation_Railways_BridgesFld.Checked)
			If (Not tFiles.ContainsKey(tKvp.Key)) Then tFiles.Add(tKvp.Key, tKvp.Value)
		Next

		' Rename CVX files for Railway - Underlays...
		For Each tKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_CVX, LAYER_RAILWAY_UNDERLAY, Me.Transportation_Railways_UnderlaysFld.Checked)
			If (Not tFiles.ContainsKey(tKvp.Key)) Then tFiles.Add(tKvp.Key, tKvp.Value)
		Next

		' Rename OBJ files for Railway Exits...
		For Each tKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_OBJ, LAYER_RAILWAY_TUNNELEXITS, Me.Transportation_Railways_TunnelExitsFld.Checked)
			If (Not tFiles.ContainsKey(tKvp.Key)) Then tFiles.Add(tKvp.Key, tKvp.Value)
		Next

		' Rename CVX files for WaterLine (Other waterlines)...
		For Each tKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_CVX, LAYER_WTR_WATERLINES, Me.Water_StreamsFld.Checked)
			If (Not tFiles.ContainsKey(tKvp.Key)) Then tFiles.Add(tKvp.Key, tKvp.Value)
		Next

		' Rename CVX files for Ice (can appear as water in winter time)...
		For Each mKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_CVX, LAYER_WTR_ICE, Me.Water_FrozenSurfaceFld.Checked)
			If (Not tFiles.ContainsKey(mKvp.Key)) Then tFiles.Add(mKvp.Key, mKvp.Value)
		Next

		' Layer / Area: Sandy & Beaches...
		For Each mKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_CVX, LAYER_AREA_BEACHES, Me.Various_BeachesFld.Checked)
			If (Not tFiles.ContainsKey(mKvp.Key)) Then tFiles.Add(mKvp.Key, mKvp.Value)
		Next

		' Layer / Area: Golfcourses...
		For Each mKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_CVX, LAYER_AREA_GOLFCOURSES, Me.Various_GolfCoursesFld.Checked)
			If (Not tFiles.ContainsKey(mKvp.Key)) Then tFiles.Add(mKvp.Key, mKvp.Value)
		Next

		' Layer / Area: Parks...
		For Each mKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_CVX, LAYER_AREA_PARKS, Me.Various_ParksFld.Checked)
			If (Not tFiles.ContainsKey(mKvp.Key)) Then tFiles.Add(mKvp.Key, mKvp.Value)
		Next

		' Layer / Area: Powerlines...
		For Each mKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_CVX, LAYER_UTY_POWERLINES, Me.Various_PowerLinesFld.Checked)
			If (Not tFiles.ContainsKey(mKvp.Key)) Then tFiles.Add(mKvp.Key, mKvp.Value)
		Next

		' Layer / Area: Wetlands...
		For Each mKvp As KeyValuePair(Of String, String) In Me.GetFilesToRename(TYPE_CVX, LAYER_AREA_WETLANDS, Me.Various_WetlandsFld.Checked)
			If (Not tFiles.ContainsKey(mKvp.Key)) Then tFiles.Add(mKvp.Key, mKvp.Value)
		Next

		' Airport elevation corrections...
		For Each mKvp As KeyValuePair(Of String, String) In Me.GetAirportFilesToRename()
			' Airport entries come last, so any file already claimed by an earlier mapping keeps
			' that mapping.
			If (Not tFiles.ContainsKey(mKvp.Key)) Then tFiles.Add(mKvp.Key, mKvp.Value)
		Next

		' Create progress bar...
		Me.StatusPbr.Maximum = tFiles.Count

		' Any exception inside the loop, from Delete or Move, ends the execution and starts the
		' revert below.
		Try

			' Execute operation...
			For Each mKvp As KeyValuePair(Of String, String) In tFiles

				' The destination is deleted first because File.Move throws when the target
				' exists. When both "X.bgl" and "X.inactive" are present, disabling overwrites the
				' older ".inactive" copy.
				If (System.IO.File.Exists(mKvp.Value)) Then System.IO.File.Delete(mKvp.Value)

				System.IO.File.Move(mKvp.Key, mKvp.Value)
				Me.StatusPbr.Value = Me.StatusPbr.Value + 1
				Application.DoEvents()

			Next

		Catch ex As Exception

			' Kept so the final message can name the exception type and its text.
			tErr = ex

			Me.StatusPbr.Value = 0
			Me.StatusPbr.Maximum = tFiles.Count

			' Revert operation...
			For Each mKvp As KeyValuePair(Of String, String) In tFiles

				' Every entry whose destination exists is moved back. For entries never reached,
				' the source still exists, so that move throws, and the handler below does not
				' count it as a failure.
				If (System.IO.File.Exists(mKvp.Value)) Then

					Try
						System.IO.File.Move(mKvp.Value, mKvp.Key)
					Catch ex2 As Exception
						' A source that still exists was never moved; one that is gone stays renamed.
						If (Not System.IO.File.Exists(mKvp.Key)) Then tHasRevertErr = True
					End Try

				End If
				Me.StatusPbr.Value = Me.StatusPbr.Value + 1
				Application.DoEvents()

			Next

			' Re-reads the disk so the checkboxes and lists show what the rollback actually left,
			' discarding the user's pending choices.
			Me.RefreshStatus()
			tHasErr = True

		End Try

		Application.UseWaitCursor = False
		Me.Cursor = Cursors.Default
		' Published for the restore switch, which keeps its backup file whenever this is True.
		Me.HasApplyErr = tHasErr

		If (tHasErr = False) Then

			If (Not Me.SilentMode) Then MessageBox.Show("TELLAVIO changes applied successfully!", "Done!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

		Else

			' Shown even in silent mode. The second sentence depends on whether any reverted file
			' was left renamed.
			MessageBox.Show("An error occured (" & tErr.GetType.Name & ": " & tErr.Message & "). " & If(tHasRevertErr, "Some changes could not be undone!", "No changes were made!"), "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)

		End If

		Me.StatusPbr.Value = 0

	End Sub

	''' <summary>
	''' End terminates at once without raising the form's closing events.
	''' </summary>
	Private Sub ExitBtn_Click(sender As Object, e As EventArgs) Handles ExitBtn.Click

		End

	End Sub

	''' <summary>
	''' Moves the selected codes from the active list to the inactive one. Only the backing lists
	''' change during the loop, not the ListBox items, so enumerating SelectedItems stays valid
	''' until the refresh rebuilds both boxes.
	''' </summary>
	Private Sub Aec_DisableBtn_Click(sender As Object, e As EventArgs) Handles Aec_DisableBtn.Click

		If (Me.Aec_ActiveLst.SelectedItems.Count = 0) Then

			MessageBox.Show("You have to select at least one airport ICAO code to disable!", "Validation Message!", MessageBoxButtons.OK, MessageBoxIcon.Warning)

			Exit Sub

		End If

		For Each mIcao As Object In Me.Aec_ActiveLst.SelectedItems

			' List.Remove returns False for a missing code rather than throwing, and the Contains
			' guard keeps a code from appearing twice in the target list.
			Me.ActiveIcaos.Remove(CStr(mIcao))

			If (Not Me.InactiveIcaos.Contains(CStr(mIcao))) Then

				Me.InactiveIcaos.Add(CStr(mIcao))

			End If

		Next

		Me.RefreshUi_ActiveAirports()
		Me.RefreshUi_InactiveAirports()

	End Sub

	''' <summary>
	''' Mirror of the disable handler: moves the selected inactive codes back to the active list
	''' without creating duplicates.
	''' </summary>
	Private Sub Aec_EnableBtn_Click(sender As Object, e As EventArgs) Handles Aec_EnableBtn.Click

		If (Me.Aec_InactiveLst.SelectedItems.Count = 0) Then

			MessageBox.Show("You have to select at least one airport ICAO code to enable!", "Validation Message!", MessageBoxButtons.OK, MessageBoxIcon.Warning)

			Exit Sub

		End If

		For Each mIcao As Object In Me.Aec_InactiveLst.SelectedItems

			Me.InactiveIcaos.Remove(CStr(mIcao))

			If (Not Me.ActiveIcaos.Contains(CStr(mIcao))) Then

				Me.ActiveIcaos.Add(CStr(mIcao))

			End If

		Next

		Me.RefreshUi_ActiveAirports()
		Me.RefreshUi_InactiveAirports()

	End Sub

	''' <summary>
	''' Temporarily activates every airport file, runs an embedded utility against the selected
	''' install, and reads the codes it writes to a list file. It marks those codes that exist in
	''' this pack as inactive and every other code as active, then puts the temporarily renamed
	''' files back.
	''' </summary>
	Private Sub Aec_AutoBtn_Click(sender As Object, e As EventArgs) Handles Aec_AutoBtn.Click

		Dim tGuid As Guid = Guid.NewGuid()
		Dim tPath As String = String.Empty
		Dim tWorkingDirectory As String = System.IO.Directory.GetCurrentDirectory & "\Temp"
		Dim tArguments As String = String.Empty
		Dim tRemoveFiles As New List(Of String)
		Dim tCandidates As New List(Of String)
		Dim tResults As IEnumerable(Of String)
		Dim tFinalResults As New List(Of String)
		Dim tRenames As New Dictionary(Of String, String)
		Dim tIcaoListFile As String = tWorkingDirectory & "\icaos.txt"

		If (Me.Aec_AutoSimulatorFld.SelectedItem Is Nothing) Then

			MessageBox.Show("Please select a simulator from the drop-down first!", "Validation Message!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

			Exit Sub

		End If

		MessageBox.Show("Please note, that this process may take a few minutes, especially if you have many add-ons installed!", "Important!", MessageBoxButtons.OK, MessageBoxIcon.Information)

		' Each "APT_*.inactive" file becomes ".bgl" for the duration of the run. tRenames records
		' active-to-inactive pairs, for example "APT_KSEA.bgl" to "APT_KSEA.inactive", so both the
		' failure path and the normal path can undo them.
		For Each tPath In System.IO.Directory.GetFiles(Me.BasePath & "\TELLAVIO_APT\scenery", "APT_*.inactive")
			If (System.IO.File.Exists(tPath.Replace(".inactive", ".bgl"))) Then System.IO.File.Delete(tPath.Replace(".inactive", ".bgl"))
			System.IO.File.Move(tPath, tPath.Replace(".inactive", ".bgl"))
			tRenames.Add(tPath.Replace(".inactive", ".bgl"), tPath)
		Next

		Application.UseWaitCursor = False
		Me.Cursor = Cursors.WaitCursor

		If (Not System.IO.Directory.Exists(tWorkingDirectory)) Then
			System.IO.Directory.CreateDirectory(tWorkingDirectory)
		End If

		' The selected entry supplies both arguments. Slug "p3dv4" and path "D:\Sim" give: p3dv4
		' "D:\Sim". The quotes keep a path with spaces as one argument.
		tPath = CType(Me.Aec_AutoSimulatorFld.SelectedItem, ListItem).Path

		' Build arguments for Better Runways utility.
		tArguments = CType(Me.Aec_AutoSimulatorFld.SelectedItem, ListItem).Slug & " """ & tPath & """"

		' 1. Remove old list of ICAOs.

		tRemoveFiles.Add(tIcaoListFile)

		' An old list file is removed so the polling loop cannot mistake it for fresh output.
		' File.Delete does not throw when the file is missing.
		For Each tItem As String In tRemoveFiles
			System.IO.File.Delete(tItem)
		Next

		' 2. Extract Better Runways utility to the temp folder.
		System.IO.File.WriteAllBytes(tWorkingDirectory & "\" & tGuid.ToString & ".exe", My.Resources.BetterRunways)

		' 3. Run Better Runways utility.
		Me.Aec_AutoPbr.Style = ProgressBarStyle.Marquee

		Application.DoEvents()

		Using tProcess As New System.Diagnostics.Process()

			' A new GUID names the extracted executable on every run, so an earlier copy left in
			' the temporary folder is never overwritten.
			tProcess.StartInfo.FileName = tWorkingDirectory & "\" & tGuid.ToString & ".exe"
			tProcess.StartInfo.Arguments = tArguments
			tProcess.StartInfo.UseShellExecute = False
			tProcess.StartInfo.WorkingDirectory = tWorkingDirectory
			tProcess.StartInfo.CreateNoWindow = True
			tProcess.Start()

			' Polls until the list file appears or the process exits, pumping messages to keep the
			' window alive. Leaving the Using block releases the Process object but does not stop
			' the process.
			Do

				If (System.IO.File.Exists(tIcaoListFile)) Then Exit Do
				If (tProcess.HasExited) Then Exit Do

				Application.DoEvents()

			Loop

		End Using

		' Read list of ICAOs (if file exists)...
		Try

			Application.DoEvents()
			' The one-second pause after the file appears gives the writer time to finish.
			' ReadAllLines throws if the process exited without writing the file, which sends
			' control to the Catch.
			Threading.Thread.Sleep(1000)
			tCandidates = File.ReadAllLines(tIcaoListFile).ToList()

		Catch ex As Exception

			' Rename files back to *.inactive...
			For Each tItem As KeyValuePair(Of String, String) In tRenames
				' Deleting any existing ".inactive" twin first keeps File.Move from throwing while
				' the names are restored.
				If (System.IO.File.Exists(tItem.Value)) Then System.IO.File.Delete(tItem.Value)
				System.IO.File.Move(tItem.Key, tItem.Value)
			Next

			Application.UseWaitCursor = False
			Me.Cursor = Cursors.Default
			MessageBox.Show("Auto-Configuration has failed to complete.", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)

			Exit Sub

		Finally

			' Finally also runs on the Exit Sub inside the Catch, so the progress bar is reset and
			' the temporary folder removed on both paths. Deletion errors, such as a file still in
			' use, are ignored.
			Me.Aec_AutoPbr.Style = ProgressBarStyle.Blocks
			Me.Aec_AutoPbr.Value = 0

			Try
				System.IO.Directory.Delete(tWorkingDirectory, recursive:=True)
			Catch ex As Exception
			End Try

		End Try

		' Get airports that exist in the current pack...
		tResults = Directory.GetFiles(Path.Combine(Me.BasePath, "TELLAVIO_APT", "scenery")) _
			.Select(Function(f) Path.GetFileName(f)) _
			.Where(Function(s) Not s.Contains(".inactive")) _
			.Where(Function(s) s.Contains("APT")) _
			.Select(Function(f) f.Substring(4)) _
			.Select(Function(f) f.Split("."c).First())

		' Keep only candidates that exist in the current pack...
		tFinalResults = tCandidates.Intersect(tResults).ToList()

		' Sort...
		tFinalResults.Sort()

		' Remove duplicates from Active...
		Me.ActiveIcaos.AddRange(Me.InactiveIcaos)
		' The file-name query above is lazy and runs inside Intersect, while the airport files are
		' still temporarily ".bgl", so it sees every airport in the pack; "APT_KSEA.bgl" yields
		' "KSEA". Intersect also drops duplicate candidates. Here all codes are merged as active
		' before the matches are moved.
		Me.InactiveIcaos.Clear()
		For Each tItem As String In tFinalResults
			' Remove deletes only the first occurrence, which is enough because the merge puts
			' each code in once.
			Me.ActiveIcaos.Remove(tItem)
		Next
		Me.InactiveIcaos.AddRange(tFinalResults)

		' Refresh UI...
		Me.RefreshUi_ActiveAirports()
		Me.RefreshUi_InactiveAirports()

		' Rename files back to *.inactive...
		For Each tItem As KeyValuePair(Of String, String) In tRenames
			' File names are restored only after the lists are updated; the lists alone carry the
			' result until Apply.
			If (System.IO.File.Exists(tItem.Value)) Then System.IO.File.Delete(tItem.Value)
			System.IO.File.Move(tItem.Key, tItem.Value)
		Next

		Application.UseWaitCursor = False
		Me.Cursor = Cursors.Default
		' Nothing has been renamed permanently at this point, which is why the message reminds the
		' user to apply.
		MessageBox.Show("Auto-Configuration has finished successfully! Don't forget to click APPLY in order to submit your changes to the simulator!", "Information!", MessageBoxButtons.OK, MessageBoxIcon.Information)

	End Sub

	Private Sub SaveProfileBtn_Click(sender As Object, e As EventArgs) Handles SaveProfileBtn.Click

		' Both dialogs start in the working directory, the same folder the command-line modes use
		' for their profile files.
		Me.SaveDlg.InitialDirectory = System.IO.Directory.GetCurrentDirectory()

		If (Me.SaveDlg.ShowDialog() = DialogResult.OK) Then

			Me.SaveProfile(Me.SaveDlg.FileName)

		End If

	End Sub

	Private Sub LoadProfileBtn_Click(sender As Object, e As EventArgs) Handles LoadProfileBtn.Click

		Me.OpenDlg.InitialDirectory = System.IO.Directory.GetCurrentDirectory()

		If (Me.OpenDlg.ShowDialog() = DialogResult.OK) Then

			Me.LoadProfile(Me.OpenDlg.FileName)

		End If

	End Sub

	''' <summary>
	''' Turning the parent off disables and unchecks every child, so the next Apply disables their
	''' files too. Turning it back on re-enables the children but leaves them unchecked.
	''' </summary>
	Private Sub Transportation_Roads_HighwaysFld_CheckedChanged(sender As Object, e As EventArgs) Handles Transportation_Roads_HighwaysFld.CheckedChanged

		Dim tMode As Boolean = Me.Transportation_Roads_HighwaysFld.Checked

		Me.Transportation_Roads_Highways_UnderlaysFld.Enabled = tMode
		Me.Transportation_Roads_Highways_BridgesFld.Enabled = tMode
		Me.Transportation_Roads_Highways_TrafficFld.Enabled = tMode
		Me.Transportation_Roads_Highways_TunnelExitsFld.Enabled = tMode

		If (Not tMode) Then

			Me.Transportation_Roads_Highways_UnderlaysFld.Checked = False
			Me.Transportation_Roads_Highways_BridgesFld.Checked = False
			Me.Transportation_Roads_Highways_TrafficFld.Checked = False
			Me.Transportation_Roads_Highways_TunnelExitsFld.Checked = False

		End If

	End Sub

	''' <summary>
	''' Same parent-child rule for the primary road group, which also covers the traffic lights box.
	''' </summary>
	Private Sub Transportation_Roads_PrimaryFld_CheckedChanged(sender As Object, e As EventArgs) Handles Transportation_Roads_PrimaryFld.CheckedChanged

		Dim tMode As Boolean = Me.Transportation_Roads_PrimaryFld.Checked

		Me.Transportation_Roads_Primary_UnderlaysFld.Enabled = tMode
		Me.Transportation_Roads_Primary_BridgesFld.Enabled = tMode
		Me.Transportation_Roads_Primary_TrafficFld.Enabled = tMode
		Me.Transportation_Roads_Primary_TrafficLightsFld.Enabled = tMode
		Me.Transportation_Roads_Primary_TunnelExitsFld.Enabled = tMode

		If (Not tMode) Then

			Me.Transportation_Roads_Primary_UnderlaysFld.Checked = False
			Me.Transportation_Roads_Primary_BridgesFld.Checked = False
			Me.Transportation_Roads_Primary_TrafficFld.Checked = False
			Me.Transportation_Roads_Primary_TrafficLightsFld.Checked = False
			Me.Transportation_Roads_Primary_TunnelExitsFld.Checked = False

		End If

	End Sub

	''' <summary>
	''' Same parent-child rule for the secondary road group.
	''' </summary>
	Private Sub Transportation_Roads_SecondaryFld_CheckedChanged(sender As Object, e As EventArgs) Handles Transportation_Roads_SecondaryFld.CheckedChanged

		Dim tMode As Boolean = Me.Transportation_Roads_SecondaryFld.Checked

		Me.Transportation_Roads_Secondary_UnderlaysFld.Enabled = tMode
		Me.Transportation_Roads_Secondary_BridgesFld.Enabled = tMode
		Me.Transportation_Roads_Secondary_TrafficFld.Enabled = tMode
		Me.Transportation_Roads_Secondary_TunnelExitsFld.Enabled = tMode

		If (Not tMode) Then

			Me.Transportation_Roads_Secondary_UnderlaysFld.Checked = False
			Me.Transportation_Roads_Secondary_BridgesFld.Checked = False
			Me.Transportation_Roads_Secondary_TrafficFld.Checked = False
			Me.Transportation_Roads_Secondary_TunnelExitsFld.Checked = False

		End If

	End Sub

	''' <summary>
	''' Same parent-child rule for the tertiary road group, which has no traffic box.
	''' </summary>
	Private Sub Transportation_Roads_TertiaryFld_CheckedChanged(sender As Object, e As EventArgs) Handles Transportation_Roads_TertiaryFld.CheckedChanged

		Dim tMode As Boolean = Me.Transportation_Roads_TertiaryFld.Checked

		Me.Transportation_Roads_Tertiary_UnderlaysFld.Enabled = tMode
		Me.Transportation_Roads_Tertiary_BridgesFld.Enabled = tMode
		Me.Transportation_Roads_Tertiary_TunnelExitsFld.Enabled = tMode

		If (Not tMode) Then

			Me.Transportation_Roads_Tertiary_UnderlaysFld.Checked = False
			Me.Transportation_Roads_Tertiary_BridgesFld.Checked = False
			Me.Transportation_Roads_Tertiary_TunnelExitsFld.Checked = False

		End If

	End Sub

	''' <summary>
	''' Same parent-child rule for the railway group.
	''' </summary>
	Private Sub Transportation_RailwaysFld_CheckedChanged(sender As Object, e As EventArgs) Handles Transportation_RailwaysFld.CheckedChanged

		Dim tMode As Boolean = Me.Transportation_RailwaysFld.Checked

		Me.Transportation_Railways_UnderlaysFld.Enabled = tMode
		Me.Transportation_Railways_BridgesFld.Enabled = tMode
		Me.Transportation_Railways_TunnelExitsFld.Enabled = tMode

		If (Not tMode) Then

			Me.Transportation_Railways_UnderlaysFld.Checked = False
			Me.Transportation_Railways_BridgesFld.Checked = False
			Me.Transportation_Railways_TunnelExitsFld.Checked = False

		End If

	End Sub

	''' <summary>
	''' Each keystroke rebuilds the active list with the new prefix filter; the underlying code
	''' lists stay unchanged.
	''' </summary>
	Private Sub Aec_ActiveFilterFld_TextChanged(sender As Object, e As EventArgs) Handles Aec_ActiveFilterFld.TextChanged

		Me.RefreshUi_ActiveAirports()

	End Sub

	''' <summary>
	''' Same as the active filter, applied to the inactive list box.
	''' </summary>
	Private Sub Aec_InactiveFilterFld_TextChanged(sender As Object, e As EventArgs) Handles Aec_InactiveFilterFld.TextChanged

		Me.RefreshUi_InactiveAirports()

	End Sub

#End Region

End Class

End Namespace
