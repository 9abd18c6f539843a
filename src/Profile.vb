' Holds a set of on/off map-feature toggles plus a list of code strings, and saves them to or
' loads them from an XML file. Save writes each toggle as an attribute of one root element named
' VectorProfile, and each list entry as a child InactiveAec element carrying an IcaoCode
' attribute. The shared Load reads that layout back into a new instance. Attribute names are
' spelled the same as the property names in both methods, so a rename must be made in both places
' or the values stop round-tripping.
Imports System.Xml

Public Class Profile

#Region " Public "
  ''' <summary>
  ''' Every toggle defaults to False, so a fresh Profile, including the one Load fills in, starts
  ''' with everything off.
  ''' </summary>
  Property Highways As Boolean = False
  Property Highways_Underlays As Boolean = False
  Property Highways_Bridges As Boolean = False
  Property Highways_Traffic As Boolean = False
  Property Highways_Tunnels As Boolean = False
  Property Primary As Boolean = False
  Property Primary_Underlays As Boolean = False
  Property Primary_Bridges As Boolean = False
  Property Primary_Traffic As Boolean = False
  Property Primary_TrafficLights As Boolean = False
  Property Primary_Tunnels As Boolean = False
  Property Secondary As Boolean = False
  Property Secondary_Underlays As Boolean = False
  Property Secondary_Bridges As Boolean = False
  Property Secondary_Traffic As Boolean = False
  Property Secondary_Tunnels As Boolean = False
  Property Tertiary As Boolean = False
  Property Tertiary_Underlays As Boolean = False
  Property Tertiary_Bridges As Boolean = False
  Property Tertiary_Tunnels As Boolean = False
  Property Railways As Boolean = False
  Property Railways_Underlays As Boolean = False
  Property Railways_Bridges As Boolean = False
  Property Railways_Tunnels As Boolean = False
  Property Water_Streams As Boolean = False
  Property Water_Ice As Boolean = False
  Property Various_Beaches As Boolean = False
  Property Various_GolfCourses As Boolean = False
  Property Various_Parks As Boolean = False
  Property Various_Powerlines As Boolean = False
  Property Various_Wetlands As Boolean = False
  ''' <summary>
  ''' This is the one toggle Load treats as optional. If a file has no such attribute, the value
  ''' stays at its False default.
  ''' </summary>
  Property Settings_HasValnerelAustraliaInstalled As Boolean = False

  ''' <summary>
  ''' The list is created once per instance and never replaced. ReadOnly only stops callers from
  ''' swapping the list; they still add and remove entries through the returned reference.
  ''' </summary>
  Private m_InactiveAecs As New List(Of String)
  ReadOnly Property InactiveAecs As List(Of String)
    Get
      Return m_InactiveAecs
    End Get
  End Property

  ''' <summary>
  ''' Builds a new document on each call and writes it to pFilePath, replacing any existing file.
  ''' Boolean.ToString gives "True" or "False", which Convert.ToBoolean in Load accepts. For
  ''' example, Water_Ice = True is stored as Water_Ice="True" and reads back as True.
  ''' </summary>
  Public Sub Save(ByVal pFilePath As String)
    ' Create a prepared XmlDocument.
    Dim doc As XmlDocument = New XmlDocument()
    Dim rootElement As XmlElement = Nothing
    Dim inactiveAecElement As XmlElement = Nothing

    ' ROOT.
    rootElement = doc.CreateElement("VectorProfile")
    doc.AppendChild(rootElement)

    With rootElement
      ' Load looks up attributes by name, so the order in which they are written here does not
      ' matter.
      .SetAttribute("Highways", Highways.ToString())
      .SetAttribute("Highways_Underlays", Highways_Underlays.ToString())
      .SetAttribute("Highways_Bridges", Highways_Bridges.ToString())
      .SetAttribute("Highways_Traffic", Highways_Traffic.ToString())
      .SetAttribute("Highways_Tunnels", Highways_Tunnels.ToString())
      .SetAttribute("Primary", Primary.ToString())
      .SetAttribute("Primary_Underlays", Primary_Underlays.ToString())
      .SetAttribute("Primary_Bridges", Primary_Bridges.ToString())
      .SetAttribute("Primary_Traffic", Primary_Traffic.ToString())
      .SetAttribute("Primary_TrafficLights", Primary_TrafficLights.ToString())
      .SetAttribute("Primary_Tunnels", Primary_Tunnels.ToString())
      .SetAttribute("Secondary", Secondary.ToString())
      .SetAttribute("Secondary_Underlays", Secondary_Underlays.ToString())
      .SetAttribute("Secondary_Bridges", Secondary_Bridges.ToString())
      .SetAttribute("Secondary_Traffic", Secondary_Traffic.ToString())
      .SetAttribute("Secondary_Tunnels", Secondary_Tunnels.ToString())
      .SetAttribute("Tertiary", Tertiary.ToString())
      .SetAttribute("Tertiary_Underlays", Tertiary_Underlays.ToString())
      .SetAttribute("Tertiary_Bridges", Tertiary_Bridges.ToString())
      .SetAttribute("Tertiary_Tunnels", Tertiary_Tunnels.ToString())
      .SetAttribute("Railways", Railways.ToString())
      .SetAttribute("Railways_Underlays", Railways_Underlays.ToString())
      .SetAttribute("Railways_Bridges", Railways_Bridges.ToString())
      .SetAttribute("Railways_Tunnels", Railways_Tunnels.ToString())
      .SetAttribute("Water_Streams", Water_Streams.ToString())
      .SetAttribute("Water_Ice", Water_Ice.ToString())
      .SetAttribute("Various_Beaches", Various_Beaches.ToString())
      .SetAttribute("Various_GolfCourses", Various_GolfCourses.ToString())
      .SetAttribute("Various_Parks", Various_Parks.ToString())
      .SetAttribute("Various_Powerlines", Various_Powerlines.ToString())
      .SetAttribute("Various_Wetlands", Various_Wetlands.ToString())
      .SetAttribute("Settings_HasValnerelAustraliaInstalled", Settings_HasValnerelAustraliaInstalled.ToString())

      ' Entries are written in list order, one child element each. Duplicates are written twice
      ' and Load adds both back. An empty list leaves the root element with no children.
      For Each icaoCode As String In InactiveAecs
        inactiveAecElement = doc.CreateElement("InactiveAec")
        inactiveAecElement.SetAttribute("IcaoCode", icaoCode)
        .AppendChild(inactiveAecElement)
      Next

    End With


    ' SAVE.
    doc.Save(pFilePath)
  End Sub

  ''' <summary>
  ''' Returns a new instance rather than updating an existing one. XmlDocument.Load throws on a
  ''' missing file or malformed XML, and nothing here catches it.
  ''' </summary>
  Public Shared Function Load(ByVal pFilePath As String) As Profile
    Dim profileInstance As New Profile
    Dim doc As XmlDocument = New XmlDocument()
    Dim rootElement As XmlElement = Nothing

    ' Do not resolve external entities.
    doc.XmlResolver = Nothing

    ' Load the file into the XmlDocument.
    doc.Load(pFilePath)

    ' The root is used whatever its name; Load does not check that it is VectorProfile.
    rootElement = doc.DocumentElement

    With profileInstance
      ' Each of these attributes must be present and hold a Boolean literal (compared
      ' case-insensitively, e.g. "true"). Otherwise Convert.ToBoolean throws FormatException and
      ' no Profile is returned.
      .Highways = Convert.ToBoolean(rootElement.GetAttribute("Highways"))
      .Highways_Underlays = Convert.ToBoolean(rootElement.GetAttribute("Highways_Underlays"))
      .Highways_Bridges = Convert.ToBoolean(rootElement.GetAttribute("Highways_Bridges"))
      .Highways_Traffic = Convert.ToBoolean(rootElement.GetAttribute("Highways_Traffic"))
      .Highways_Tunnels = Convert.ToBoolean(rootElement.GetAttribute("Highways_Tunnels"))
      .Primary = Convert.ToBoolean(rootElement.GetAttribute("Primary"))
      .Primary_Underlays = Convert.ToBoolean(rootElement.GetAttribute("Primary_Underlays"))
      .Primary_Bridges = Convert.ToBoolean(rootElement.GetAttribute("Primary_Bridges"))
      .Primary_Traffic = Convert.ToBoolean(rootElement.GetAttribute("Primary_Traffic"))
      .Primary_TrafficLights = Convert.ToBoolean(rootElement.GetAttribute("Primary_TrafficLights"))
      .Primary_Tunnels = Convert.ToBoolean(rootElement.GetAttribute("Primary_Tunnels"))
      .Secondary = Convert.ToBoolean(rootElement.GetAttribute("Secondary"))
      .Secondary_Underlays = Convert.ToBoolean(rootElement.GetAttribute("Secondary_Underlays"))
      .Secondary_Bridges = Convert.ToBoolean(rootElement.GetAttribute("Secondary_Bridges"))
      .Secondary_Traffic = Convert.ToBoolean(rootElement.GetAttribute("Secondary_Traffic"))
      .Secondary_Tunnels = Convert.ToBoolean(rootElement.GetAttribute("Secondary_Tunnels"))
      .Tertiary = Convert.ToBoolean(rootElement.GetAttribute("Tertiary"))
      .Tertiary_Underlays = Convert.ToBoolean(rootElement.GetAttribute("Tertiary_Underlays"))
      .Tertiary_Bridges = Convert.ToBoolean(rootElement.GetAttribute("Tertiary_Bridges"))
      .Tertiary_Tunnels = Convert.ToBoolean(rootElement.GetAttribute("Tertiary_Tunnels"))
      .Railways = Convert.ToBoolean(rootElement.GetAttribute("Railways"))
      .Railways_Underlays = Convert.ToBoolean(rootElement.GetAttribute("Railways_Underlays"))
      .Railways_Bridges = Convert.ToBoolean(rootElement.GetAttribute("Railways_Bridges"))
      .Railways_Tunnels = Convert.ToBoolean(rootElement.GetAttribute("Railways_Tunnels"))
      .Water_Streams = Convert.ToBoolean(rootElement.GetAttribute("Water_Streams"))
      .Water_Ice = Convert.ToBoolean(rootElement.GetAttribute("Water_Ice"))
      .Various_Beaches = Convert.ToBoolean(rootElement.GetAttribute("Various_Beaches"))
      .Various_GolfCourses = Convert.ToBoolean(rootElement.GetAttribute("Various_GolfCourses"))
      .Various_Parks = Convert.ToBoolean(rootElement.GetAttribute("Various_Parks"))
      .Various_Powerlines = Convert.ToBoolean(rootElement.GetAttribute("Various_Powerlines"))
      .Various_Wetlands = Convert.ToBoolean(rootElement.GetAttribute("Various_Wetlands"))

      ' The HasAttribute check lets files written without this attribute still load, keeping the
      ' default.
      If rootElement.HasAttribute("Settings_HasValnerelAustraliaInstalled") Then
        .Settings_HasValnerelAustraliaInstalled = Convert.ToBoolean(rootElement.GetAttribute("Settings_HasValnerelAustraliaInstalled"))
      End If

    End With

    'Inactive Aecs
    For Each n As XmlNode In rootElement.ChildNodes
      ' Every child element counts as an inactive entry, whatever its name. Whitespace, comment
      ' and text nodes are skipped by this NodeType test, so the cast on the next line only ever
      ' sees elements.
      If n.NodeType = XmlNodeType.Element Then
        ' An element without an IcaoCode attribute adds an empty string to the list rather than
        ' being skipped.
        profileInstance.InactiveAecs.Add(CType(n, XmlElement).GetAttribute("IcaoCode"))
      End If
    Next

    ' The returned instance owns a list that holds only the entries read from this file, since the
    ' list started empty in the new object.
    Return profileInstance
  End Function

#End Region

End Class
