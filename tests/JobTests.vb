''' <summary>
''' One test for each job of the program, run as the program joins it.
''' </summary>
Public Class JobTests
	Inherits PackTest

	<Fact>
	Public Sub Start_ReadsThePackIntoTheForm()

		File.WriteAllText(Path.Combine(m_Pack, APT, "APT_LFPG.incative"), "misnamed")
		' A Disabled folder of another name does not stand in for the Australia CVX folder.
		Directory.CreateDirectory(Path.Combine(m_Pack, "Disabled/FTC Australia/CVX"))

		' Open makes the pack the working folder before showing the form, so the form's start-up
		' reads and tidies this pack, and each assertion below checks what that start-up left on
		' disk or in the controls.
		m_Form = Open(m_Pack)

		Assert.True(Directory.Exists(Path.Combine(m_Pack, "Disabled/VALNEREL Australia/CVX")))
		' The .incative file written above keeps its content but now ends in .inactive, and the
		' search below finds no other file with that ending anywhere in the pack.
		Assert.Equal("misnamed", File.ReadAllText(Path.Combine(m_Pack, APT, "APT_LFPG.inactive")))
		Assert.Empty(Directory.GetFiles(m_Pack, "*.incative", SearchOption.AllDirectories))
		' The harness's module constructor registered the Flight Simulator 10.0 SetupPath, so this
		' box offers that simulator as its choice.
		Assert.Equal("Microsoft FSX", Find(Of ComboBox)(m_Form, "Aec_AutoSimulatorFld").Text)
		Assert.True(Find(Of CheckBox)(m_Form, "Transportation_Roads_HighwaysFld").Checked)
		' Railways has only .inactive files.
		Assert.False(Find(Of CheckBox)(m_Form, "Transportation_RailwaysFld").Checked)
		Assert.False(Find(Of CheckBox)(m_Form, "MainTab_SettingsTpg_ValnerelAuRegionFld").Checked)
		' Items sorts, so these checks do not depend on the list's order; LFPG counts as inactive
		' because its APT_ file now ends in .inactive.
		Assert.Equal({"EDDF", "EGLL", "KJFK", "KLAX"}, Items("Aec_ActiveLst"))
		Assert.Equal({"LFPG", "YSSY"}, Items("Aec_InactiveLst"))

	End Sub

	<Fact>
	Public Sub Apply_RenamesTheFilesOfEachChangedLayer()

		m_Form = Open(m_Pack)
		Find(Of CheckBox)(m_Form, "Water_StreamsFld").Checked = False
		Find(Of CheckBox)(m_Form, "Transportation_RailwaysFld").Checked = True

		' Click answers every message box Apply opens, and exactly one, captioned Done!, is
		' expected.
		Assert.Equal({"Done!"}, Click(m_Form, "ApplyBtn"))
		' Only the two changed layers move: Streams puts its waterlines file aside, and Railways
		' turns on the railway files of both tiles but leaves the RailwayUnderlays file .inactive.
		AssertOnDisk(CVX, "5210_WTR_Waterlines.inactive", "5210_RLW_Railways.bgl", "8235_RLW_Railways.bgl", "5210_RLW_RailwayUnderlays.inactive")
		Assert.False(File.Exists(Path.Combine(m_Pack, CVX, "5210_WTR_Waterlines.bgl")))

	End Sub

	<Fact>
	Public Sub AirportCorrections_MoveBetweenTheListsAndApply()

		m_Form = Open(m_Pack)
		Find(Of ListBox)(m_Form, "Aec_ActiveLst").SelectedItem = "EDDF"
		Click(m_Form, "Aec_DisableBtn")
		Find(Of ListBox)(m_Form, "Aec_InactiveLst").SelectedItem = "LFPG"
		Click(m_Form, "Aec_EnableBtn")

		' The codes change lists at once, before Apply, and nothing on disk has moved yet.
		Assert.Equal({"EDDF", "YSSY"}, Items("Aec_InactiveLst"))
		Click(m_Form, "ApplyBtn")
		AssertOnDisk(AEC, "AEC_EDDF.inactive", "AEC_LFPG.bgl")
		' An ABP_ file and its _Default partner always end opposite ways: disabling EDDF makes
		' ABP_EDDF.inactive and ABP_EDDF_Default.bgl, and enabling LFPG does the reverse.
		AssertOnDisk(APT, "ABP_EDDF.inactive", "ABP_EDDF_Default.bgl", "APT_EDDF.inactive", "ABP_LFPG.bgl", "ABP_LFPG_Default.inactive", "APT_LFPG.bgl")

	End Sub

	<Fact>
	Public Sub AutoConfiguration_DisablesTheCodesThatTheUtilityReports()

		m_Form = Open(m_Pack)

		' Two boxes are answered: one before the utility runs and one after it has reported.
		Assert.Equal({"Important!", "Information!"}, Click(m_Form, "Aec_AutoBtn"))
		' KLAX is reported but has no APT_ file; LOWW is not in the pack; EGLL's area is inactive.
		Assert.Equal({"EDDF", "YSSY"}, Items("Aec_InactiveLst"))
		' Pack codes that the utility did not report go to the active list, so LFPG comes back
		' from inactive.
		Assert.Equal({"EGLL", "KJFK", "KLAX", "LFPG"}, Items("Aec_ActiveLst"))
		' The files keep the pack's endings even where the lists now disagree, such as EDDF still
		' .bgl, so renaming is left to Apply.
		AssertOnDisk(APT, "APT_EDDF.bgl", "APT_YSSY.inactive", "APT_LFPG.inactive")
		AssertOnDisk(AEC, "AEC_EDDF.bgl", "AEC_LFPG.inactive")
		' The utility runs in a Temp folder under the working folder, and that folder is gone once
		' the job ends.
		Assert.False(Directory.Exists(Path.Combine(m_Pack, "Temp")))

	End Sub

	<Fact>
	Public Sub SaveProfile_WritesTheFormsState()

		m_Form = Open(m_Pack)
		Find(Of CheckBox)(m_Form, "Various_ParksFld").Checked = False

		' Invoke calls the private SaveProfile with the path directly, skipping the file dialog
		' that would open it.
		Assert.Equal({"Done!"}, Invoke(m_Form, "SaveProfile", Path.Combine(m_Pack, "saved.vprofile")))
		Dim tProfile As Profile = Profile.Load(Path.Combine(m_Pack, "saved.vprofile"))
		Assert.False(tProfile.Various_Parks)
		Assert.True(tProfile.Various_Beaches)
		' Railways is saved off because the pack has only .inactive railway files, not because of
		' anything set here.
		Assert.False(tProfile.Railways)
		Assert.Equal({"LFPG", "YSSY"}, tProfile.InactiveAecs.OrderBy(Function(c) c))

	End Sub

	<Fact>
	Public Sub LoadProfile_ReadsTheFileIntoTheForm()

		' Highways is left at its default, False, so loading this profile turns that box off.
		Dim tProfile As New Profile With {.Railways = True, .Railways_Bridges = True, .Settings_HasValnerelAustraliaInstalled = True}

		tProfile.InactiveAecs.AddRange({"KJFK", "ZZZZ"})
		tProfile.Save(Path.Combine(m_Pack, "load.vprofile"))
		m_Form = Open(m_Pack)

		Assert.Equal({"Done!"}, Invoke(m_Form, "LoadProfile", Path.Combine(m_Pack, "load.vprofile")))
		Assert.True(Find(Of CheckBox)(m_Form, "Transportation_Railways_BridgesFld").Checked)
		Assert.False(Find(Of CheckBox)(m_Form, "Transportation_Roads_HighwaysFld").Checked)
		Assert.True(Find(Of CheckBox)(m_Form, "MainTab_SettingsTpg_ValnerelAuRegionFld").Checked)
		' ZZZZ is not in the pack, so it is ignored.
		Assert.Equal({"KJFK"}, Items("Aec_InactiveLst"))
		' Every pack code not named in the profile is put in the active list.
		Assert.Equal({"EDDF", "EGLL", "KLAX", "LFPG", "YSSY"}, Items("Aec_ActiveLst"))

	End Sub

	<Fact>
	Public Sub ValnerelAustralia_MovesTheTilesAsideAndBack()

		Dim tDisabled As String = "Disabled/VALNEREL Australia/"

		m_Form = Open(m_Pack)
		Find(Of CheckBox)(m_Form, "MainTab_SettingsTpg_ValnerelAuRegionFld").Checked = True
		Click(m_Form, "ApplyBtn")

		' Tiles 7839, 8640, 8136 and 8542 go to a Disabled subfolder per scenery type, and 8235
		' keeps its .inactive ending on the way.
		AssertOnDisk(tDisabled & "CVX", "7839_RDS_Roads_Highway.bgl", "8640_LCP_Parks.bgl", "8235_RLW_Railways.inactive")
		AssertOnDisk(tDisabled & "OBJ", "8136_OBJ_TrafficLights.bgl")
		AssertOnDisk(tDisabled & "EXX", "8542_EXX_Buildings.bgl")
		Assert.False(File.Exists(Path.Combine(m_Pack, CVX, "7839_RDS_Roads_Highway.bgl")))

		Find(Of CheckBox)(m_Form, "MainTab_SettingsTpg_ValnerelAuRegionFld").Checked = False
		Click(m_Form, "ApplyBtn")

		' Unchecking brings each file back to its own TELLAVIO_ type folder and leaves no file in
		' Disabled.
		AssertOnDisk(CVX, "7839_RDS_Roads_Highway.bgl", "8235_RLW_Railways.inactive")
		AssertOnDisk("TELLAVIO_EXX/scenery", "8542_EXX_Buildings.bgl")
		Assert.Empty(Directory.GetFiles(Path.Combine(m_Pack, "Disabled"), "*", SearchOption.AllDirectories))

	End Sub

	<Fact>
	Public Sub EnableAll_SavesABackupAndTurnsEverythingOn()

		' The working folder lies beside the pack, not in it, so backup.dat can be read apart from
		' the pack's files.
		Dim tWork As String = Directory.CreateDirectory(m_Pack & ".work").FullName

		Assert.True(Run(tWork, "path=" & m_Pack & " enableall"))

		Assert.False(Profile.Load(Path.Combine(tWork, "backup.dat")).Railways)
		' Only _Default files may stay .inactive, since each one is the partner of an ABP_ file
		' that enableall turns on.
		Assert.Empty(Directory.GetFiles(m_Pack, "*.inactive", SearchOption.AllDirectories).Where(Function(f) Not f.EndsWith("_Default.inactive")))
		AssertOnDisk(APT, "ABP_YSSY.bgl", "ABP_YSSY_Default.inactive")
		Directory.Delete(tWork, True)

	End Sub

	<Fact>
	Public Sub Restore_AppliesTheBackupAndDeletesIt()

		Dim tWork As String = Directory.CreateDirectory(m_Pack & ".work").FullName
		Dim tBackup As New Profile With {.Highways = True}

		tBackup.InactiveAecs.Add("EDDF")
		tBackup.Save(Path.Combine(tWork, "backup.dat"))

		' A folder takes the name that the parks file is renamed to: Apply fails, the backup stays.
		Directory.CreateDirectory(Path.Combine(m_Pack, CVX, "5210_LCP_Parks.inactive"))
		' xdotool presses Return on the Error! window so the program can exit within Run's minute;
		' the failed Apply keeps backup.dat.
		Assert.True(Run(tWork, "path=" & m_Pack & " restore", Sub() Process.Start("xdotool", "search --sync --name ^Error!$ key --window %1 Return").WaitForExit()))
		Assert.True(File.Exists(Path.Combine(tWork, "backup.dat")))
		Directory.Delete(Path.Combine(m_Pack, CVX, "5210_LCP_Parks.inactive"))

		Assert.True(Run(tWork, "path=" & m_Pack & " restore"))

		Assert.False(File.Exists(Path.Combine(tWork, "backup.dat")))
		' Flags the backup leaves false stay off, so the underlay and parks files end in .inactive
		' while Highways is on.
		AssertOnDisk(CVX, "5210_RDS_Roads_Highway.bgl", "5210_RDS_RoadUnderlays_Highway.inactive", "5210_LCP_Parks.inactive")
		' Only EDDF is listed in the backup, so YSSY's AEC_ file is turned on.
		AssertOnDisk(AEC, "AEC_EDDF.inactive", "AEC_YSSY.bgl")
		Directory.Delete(tWork, True)

	End Sub

	<Fact>
	Public Sub Exit_EndsTheProgram()

		' The click lands at 20,10 inside the visible Exit window, and Run passes only if the
		' process then ends within the minute.
		Assert.True(Run(m_Pack, "", Sub() Process.Start("xdotool", "search --sync --onlyvisible --name ^Exit$ mousemove --window %1 20 10 click 1").WaitForExit()))

	End Sub

End Class
