' Stand-in for the bundled auto-configuration utility, an outside program that cannot be had here.
' Started as <slug> "<simulator folder>" in the configurator's Temp folder, it writes icaos.txt
' there: one airport code a line, for the add-on airports of the simulator's active scenery areas.
' Its rule: for each [Area.NNN] section of scenery.cfg with Active=TRUE, the *.bgl files in
' <Local>\scenery (Local relative to the simulator folder unless it is rooted) give the part of their
' name before the first '_' or '.', when that part is four letters or digits; each code once.
' Without scenery.cfg it writes no list and exits with 1.
Module Program

	Function Main(ByVal pArgs As String()) As Integer

		Dim tSimulator As String = pArgs(1)
		Dim tConfig As String = System.IO.Path.Combine(tSimulator, "scenery.cfg")
		Dim tSection As Dictionary(Of String, String) = Nothing
		Dim tAreas As New List(Of Dictionary(Of String, String))
		Dim tCodes As New List(Of String)

		If (Not System.IO.File.Exists(tConfig)) Then Return 1

		' Read the sections; keys and the Area header are matched whatever their case.
		For Each tLine As String In System.IO.File.ReadAllLines(tConfig)

			tLine = tLine.Trim()

			If (tLine.StartsWith("[")) Then
				tSection = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
				If (tLine.StartsWith("[Area.", StringComparison.OrdinalIgnoreCase)) Then tAreas.Add(tSection)
			ElseIf (tSection IsNot Nothing AndAlso tLine.Contains("=")) Then
				tSection(tLine.Substring(0, tLine.IndexOf("=")).Trim()) = tLine.Substring(tLine.IndexOf("=") + 1).Trim()
			End If

		Next

		For Each tArea As Dictionary(Of String, String) In tAreas

			If (Not tArea.ContainsKey("Local") OrElse Not tArea.ContainsKey("Active") OrElse Not tArea("Active").Equals("TRUE", StringComparison.OrdinalIgnoreCase)) Then Continue For

			' Path.Combine keeps a rooted Local as it is.
			Dim tFolder As String = System.IO.Path.Combine(tSimulator, tArea("Local"), "scenery")

			If (Not System.IO.Directory.Exists(tFolder)) Then Continue For

			For Each tPath As String In System.IO.Directory.GetFiles(tFolder, "*.bgl")

				Dim tCode As String = System.IO.Path.GetFileName(tPath).Split("_"c, "."c)(0)

				If (tCode.Length = 4 AndAlso tCode.All(AddressOf Char.IsLetterOrDigit) AndAlso Not tCodes.Contains(tCode)) Then tCodes.Add(tCode)

			Next

		Next

		System.IO.File.WriteAllLines(System.IO.Path.Combine(System.IO.Directory.GetCurrentDirectory(), "icaos.txt"), tCodes)

		Return 0

	End Function

End Module
