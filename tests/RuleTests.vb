''' <summary>
''' The rules, branches and error paths that the jobs rest on.
''' </summary>
Public Class RuleTests
	Inherits PackTest

	''' <summary>
	''' Profile's Boolean properties are its layer and settings flags; tests set and read them by
	''' reflection, and the count check below notices a flag added or removed.
	''' </summary>
	Private ReadOnly m_Flags As Reflection.PropertyInfo() = GetType(Profile).GetProperties().Where(Function(p) p.PropertyType Is GetType(Boolean)).ToArray()

#Region " Profile "

	''' <summary>
	''' Saves a profile with every flag on, less the attribute named.
	''' </summary>
	Private Function SaveWithout(ByVal pAttribute As String) As String

		Dim tProfile As New Profile
		Dim tPath As String = Path.Combine(m_Pack, "test.vprofile")
		Dim tDocument As New Xml.XmlDocument()

		For Each tFlag As Reflection.PropertyInfo In m_Flags
			' Every flag is set True, so after one attribute is removed the loader's handling of
			' that attribute alone decides the result.
			tFlag.SetValue(tProfile, True)
		Next

		tProfile.Save(tPath)
		tDocument.Load(tPath)
		' The flags are stored as attributes of the root element, so removing one leaves the rest
		' of the file as Save wrote it.
		tDocument.DocumentElement.RemoveAttribute(pAttribute)
		tDocument.Save(tPath)

		Return tPath

	End Function

	<Fact>
	Public Sub Profile_SaveReadsBackEveryFlagAndTheCodesInOrder()

		Dim tProfile As New Profile
		Dim tPath As String = Path.Combine(m_Pack, "test.vprofile")

		For i As Integer = 0 To m_Flags.Length - 1
			' Alternating values show a flag read into the wrong property or left at its default:
			' index 0 expects True, index 1 False.
			m_Flags(i).SetValue(tProfile, i Mod 2 = 0)
		Next
		tProfile.InactiveAecs.AddRange({"YSSY", "EDDF"})
		tProfile.Save(tPath)

		Dim tLoaded As Profile = Profile.Load(tPath)

		Assert.Equal(32, m_Flags.Length)
		For i As Integer = 0 To m_Flags.Length - 1
			' Mod binds first, so this reads (i Mod 2 = 0) = value, and the message names the flag
			' that differs.
			Assert.True(i Mod 2 = 0 = CBool(m_Flags(i).GetValue(tLoaded)), m_Flags(i).Name)
		Next
		' The codes come back in saved order, not sorted.
		Assert.Equal({"YSSY", "EDDF"}, tLoaded.InactiveAecs)

	End Sub

	<Fact>
	Public Sub Profile_WithoutALayerAttributeFailsToLoad()

		' A missing layer attribute makes Load throw FormatException rather than fall back to a
		' default.
		Assert.Throws(Of FormatException)(Function() Profile.Load(SaveWithout("Water_Ice")))

	End Sub

	<Fact>
	Public Sub Profile_WithoutTheSettingsFlagLoadsItFalse()

		Dim tLoaded As Profile = Profile.Load(SaveWithout("Settings_HasValnerelAustraliaInstalled"))

		Assert.False(tLoaded.Settings_HasValnerelAustraliaInstalled)
		' The other flags still load True, so only the missing settings attribute falls back.
		Assert.True(tLoaded.Various_Wetlands)

	End Sub

#End Region

#Region " Apply "

	<Fact>
	Public Sub Apply_FailedRenameUndoesEveryRenameAndReadsTheFormBack()

		' A folder takes the name that the waterlines file is renamed to.
		Directory.CreateDirectory(Path.Combine(m_Pack, CVX, "5210_WTR_Waterlines.inactive"))
		m_Form = Open(m_Pack)
		Find(Of CheckBox)(m_Form, "Transportation_Roads_HighwaysFld").Checked = False
		Find(Of CheckBox)(m_Form, "Water_StreamsFld").Checked = False

		' The rename to a name held by a folder fails, and a single Error! box is expected.
		Assert.Equal({"Error!"}, Click(m_Form, "ApplyBtn"))
		' The Highways files in CVX and OBJ and the waterlines file all end in .bgl again after
		' the failure.
		AssertOnDisk(CVX, "5210_RDS_Roads_Highway.bgl", "7839_RDS_Roads_Highway.bgl", "5210_RDS_RoadUnderlays_Highway.bgl", "5210_WTR_Waterlines.bgl")
		AssertOnDisk("TELLAVIO_OBJ/scenery", "5210_OBJ_Tunnels_Highway.bgl")
		' The boxes are read back from disk, so both show checked again.
		Assert.True(Find(Of CheckBox)(m_Form, "Transportation_Roads_HighwaysFld").Checked)
		Assert.True(Find(Of CheckBox)(m_Form, "Water_StreamsFld").Checked)

	End Sub

	<Fact>
	Public Sub Apply_SecondTimeWithNothingChangedRenamesNothing()

		m_Form = Open(m_Pack)
		Find(Of CheckBox)(m_Form, "Various_BeachesFld").Checked = False
		Click(m_Form, "ApplyBtn")

		Assert.Equal({"Done!"}, Click(m_Form, "ApplyBtn"))
		' The bar's maximum counts the renames; after the first Apply nothing differs, so it is 0.
		Assert.Equal(0, Find(Of ProgressBar)(m_Form, "StatusPbr").Maximum)

	End Sub

#End Region

#Region " Layers "

	<Fact>
	Public Sub Layers_UncheckingAParentClearsAndDisablesItsChildren()

		m_Form = Open(m_Pack)

		For Each tParent As String In {"Transportation_Roads_Highways", "Transportation_Roads_Primary", "Transportation_Roads_Secondary", "Transportation_Roads_Tertiary", "Transportation_Railways"}

			Dim tParentFld As CheckBox = Find(Of CheckBox)(m_Form, tParent & "Fld")
			' Children are the parent's sibling check boxes whose names start with the parent's
			' name and an underscore.
			Dim tChildren As CheckBox() = tParentFld.Parent.Controls.OfType(Of CheckBox)().Where(Function(c) c.Name.StartsWith(tParent & "_")).ToArray()

			tParentFld.Checked = True
			For Each tChild As CheckBox In tChildren
				tChild.Checked = True
			Next
			tParentFld.Checked = False

			' Without this check, Assert.All over an empty set would pass.
			Assert.NotEmpty(tChildren)
			Assert.All(tChildren, Sub(c) Assert.False(c.Checked OrElse c.Enabled, c.Name))

		Next

	End Sub

#End Region

#Region " Airport elevation corrections "

	<Fact>
	Public Sub Aec_DisableWithNothingSelectedChangesNothing()

		m_Form = Open(m_Pack)

		Assert.Equal({"Validation Message!"}, Click(m_Form, "Aec_DisableBtn"))
		Assert.Equal({"EDDF", "EGLL", "KJFK", "KLAX"}, Items("Aec_ActiveLst"))
		Assert.Equal({"LFPG", "YSSY"}, Items("Aec_InactiveLst"))

	End Sub

	<Fact>
	Public Sub Aec_FilterKeepsTheCodesThatStartWithItsTextWhateverTheCase()

		m_Form = Open(m_Pack)
		' Each filter matches on a code's first letters whatever their case: "k" keeps KJFK and
		' KLAX, "Ys" keeps YSSY.
		Find(Of TextBox)(m_Form, "Aec_ActiveFilterFld").Text = "k"
		Find(Of TextBox)(m_Form, "Aec_InactiveFilterFld").Text = "Ys"

		Assert.Equal({"KJFK", "KLAX"}, Items("Aec_ActiveLst"))
		Assert.Equal({"YSSY"}, Items("Aec_InactiveLst"))

	End Sub

	<Fact>
	Public Sub AutoConfiguration_WithoutAListPutsTheFilesBackAndKeepsTheLists()

		m_Form = Open(m_Pack)

		' A simulator folder without scenery.cfg, for which the utility writes no list.
		Dim tSimulators As ComboBox = Find(Of ComboBox)(m_Form, "Aec_AutoSimulatorFld")
		' Items.Add returns the new item's index, so the new item is also selected; the pack has
		' no scenery.cfg, so the utility exits 1 with no list.
		tSimulators.SelectedIndex = tSimulators.Items.Add(New MainForm.ListItem("Empty", m_Pack, "fsx"))

		Assert.Equal({"Important!", "Error!"}, Click(m_Form, "Aec_AutoBtn"))
		' The files moved for the run are put back, so YSSY and LFPG end in .inactive and EDDF in
		' .bgl, as they were before it.
		AssertOnDisk(APT, "APT_YSSY.inactive", "APT_LFPG.inactive", "APT_EDDF.bgl")
		Assert.False(File.Exists(Path.Combine(m_Pack, APT, "APT_YSSY.bgl")))
		Assert.Equal({"LFPG", "YSSY"}, Items("Aec_InactiveLst"))

	End Sub

#End Region

End Class
