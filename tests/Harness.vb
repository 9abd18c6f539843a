''' <summary>
''' Runs the program's own form, or the built program, on a scratch copy of the sample pack in
''' stubs/, with the stand-in simulator registered in the Mono registry folder that
''' MONO_REGISTRY_PATH names (tests/run sets it), and answers the message boxes it opens.
''' </summary>
Public Module Harness

	Public ReadOnly Root As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(Harness).Assembly.Location), "..", "..", "..", ".."))

	''' <summary>
	''' Registers the stand-in simulator once, before the first pack. The key is flushed at once,
	''' so that a program started next reads it.
	''' </summary>
	Sub New()

		Using tKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\Microsoft\Microsoft Games\Flight Simulator\10.0")
			tKey.SetValue("SetupPath", Path.Combine(Root, "stubs", "Simulator"))
			tKey.Flush()
		End Using

	End Sub

	''' <summary>
	''' A new copy of the sample pack.
	''' </summary>
	Public Function NewPack() As String

		Dim tPack As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())

		Microsoft.VisualBasic.FileIO.FileSystem.CopyDirectory(Path.Combine(Root, "stubs", "pack"), tPack)

		Return tPack

	End Function

	''' <summary>
	''' Shows MainForm with the pack as the working folder, as the program starts in it.
	''' </summary>
	Public Function Open(ByVal pPack As String) As MainForm

		Dim tForm As New MainForm()

		Directory.SetCurrentDirectory(pPack)
		tForm.Show()

		Return tForm

	End Function

	Public Function Find(Of T As Control)(ByVal pForm As Form, ByVal pName As String) As T

		Return CType(pForm.Controls.Find(pName, True)(0), T)

	End Function

	''' <summary>
	''' Runs the action and answers each message box that it opens with OK. Returns their captions.
	''' </summary>
	Public Function Answer(ByVal pAction As Action) As List(Of String)

		Dim tCaptions As New List(Of String)
		Dim tTimer As New Timer With {.Interval = 50}

		AddHandler tTimer.Tick, Sub()
			For Each tBox As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
				tCaptions.Add(tBox.Text)
				tBox.Close()
			Next
		End Sub

		tTimer.Start()
		Try
			pAction()
		Finally
			tTimer.Dispose()
		End Try

		Return tCaptions

	End Function

	''' <summary>
	''' Brings the button's tab to the front, as a user must, and clicks it.
	''' </summary>
	Public Function Click(ByVal pForm As Form, ByVal pName As String) As List(Of String)

		Dim tButton As Button = Find(Of Button)(pForm, pName)

		If (TypeOf tButton.Parent Is TabPage) Then CType(tButton.Parent.Parent, TabControl).SelectedTab = CType(tButton.Parent, TabPage)

		Return Answer(AddressOf tButton.PerformClick)

	End Function

	''' <summary>
	''' Calls one of the form's own methods behind a file dialog.
	''' </summary>
	Public Function Invoke(ByVal pForm As MainForm, ByVal pMethod As String, ByVal pPath As String) As List(Of String)

		Return Answer(Sub() GetType(MainForm).GetMethod(pMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pForm, {pPath}))

	End Function

	''' <summary>
	''' Starts the built program as its users do, in the working folder, does what the test does
	''' while it runs, and tells whether it exited within a minute. One that did not is ended.
	''' </summary>
	Public Function Run(ByVal pWorkingFolder As String, ByVal pArguments As String, Optional ByVal pWhileRunning As Action = Nothing) As Boolean

		Using tProcess As Process = Process.Start(New ProcessStartInfo(GetType(MainForm).Assembly.Location, pArguments) With {.UseShellExecute = False, .WorkingDirectory = pWorkingFolder})

			If (pWhileRunning IsNot Nothing) Then pWhileRunning()
			If (tProcess.WaitForExit(60000)) Then Return True
			tProcess.Kill()
			Return False

		End Using

	End Function

End Module

''' <summary>
''' A test on its own copy of the sample pack. The form that it opens is closed after it.
''' </summary>
Public MustInherit Class PackTest
	Implements IDisposable

	Protected Const CVX As String = "TELLAVIO_CVX/scenery"
	Protected Const APT As String = "TELLAVIO_APT/scenery"
	Protected Const AEC As String = "TELLAVIO_AEC/scenery"

	Protected ReadOnly m_Pack As String = NewPack()
	Protected m_Form As MainForm

	''' <summary>
	''' Fails unless each file stands in the pack's folder.
	''' </summary>
	Protected Sub AssertOnDisk(ByVal pFolder As String, ByVal ParamArray pFiles As String())

		For Each tFile As String In pFiles
			Assert.True(File.Exists(Path.Combine(m_Pack, pFolder, tFile)), pFolder & "/" & tFile)
		Next

	End Sub

	''' <summary>
	''' The codes that a list shows, sorted.
	''' </summary>
	Protected Function Items(ByVal pList As String) As String()

		Return Find(Of ListBox)(m_Form, pList).Items.Cast(Of String)().OrderBy(Function(c) c).ToArray()

	End Function

	Public Sub Dispose() Implements IDisposable.Dispose

		If (m_Form IsNot Nothing) Then m_Form.Dispose() : Application.DoEvents()
		Directory.Delete(m_Pack, True)

	End Sub

End Class
