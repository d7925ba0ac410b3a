' Loads and saves a launcher profile kept in the user's application-data folder under
' Profiles\<profile name>. loaddata sets the shared savepath field first. It then fills the game
' paths, asking the user for them when LaunchOptions.xml is missing, and calls Load_Options. After
' that it rebuilds the addon group tree from Addon_Structure.xml and lists the profile folders in
' the toolbar dropdown. savedata writes the tree and then the launch options back to the same
' folder. Save_Options and Load_Options must use the same element names, and Load_Options reads
' external-application attributes by position. Save_OrderList and Load_OrderList store the visible
' and hidden addon lists in any chosen file.
Imports System.IO
Imports System.Xml
Imports Microsoft.Win32
Imports System.Environment
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Main_Form
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the whole form state for the current profile, which My.Settings.profilename names.
    ''' The launcher paths are resolved before Load_Options runs, so on first run the user's answers
    ''' survive into the option reset there.
    ''' </summary>
    Public Sub loaddata()
        ' savepath is set only here, and savedata, Save_Options and Load_Options all build their
        ' file names from it, so this method must run before any of them.
        savepath = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\" & My.Settings.profilename

        Dim filename As String = savepath & "\Addon_Structure.xml"


        '[PROFILE]
        ProfileLabel.Text = My.Settings.profilename
        ' The two menu checks only mirror the stored settings here; nothing in this method writes
        ' them back.
        AllowDuplicatesInTreeviewToolStripMenuItem.Checked = My.Settings.treeviewduplicates
        CheckForUpdatesOnStartupToolStripMenuItem.Checked = My.Settings.startup_updatecheck
        '[/PROFILE]
        '[LAUNCHER]
        If My.Computer.FileSystem.FileExists(savepath & "\LaunchOptions.xml") = False Then 'No Save Exists
            'A2 SELECT
            If MsgBox("Do you own ArmA II?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' GamePathDialog is shared by both prompts, so each prompt reads FileName right
                ' after its own OK result. Cancel, like answering No, leaves the path empty.
                If GamePathDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    a2exepath = GamePathDialog.FileName
                    A2Path_tb.Text = a2exepath
                Else
                    ' A path is still assigned on every branch so the text box never keeps a value
                    ' from an earlier profile.
                    a2exepath = String.Empty
                    A2Path_tb.Text = a2exepath
                End If
            Else
                a2exepath = String.Empty
                A2Path_tb.Text = a2exepath
            End If
            'A2 SELECT
            'OA SELECT
            If MsgBox("Do you own ArmA II: Operation Arrowhead?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                If GamePathDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    oaexepath = GamePathDialog.FileName
                    OAPath_tb.Text = oaexepath
                Else
                    oaexepath = String.Empty
                    OAPath_tb.Text = oaexepath
                End If
            Else
                oaexepath = String.Empty
                OAPath_tb.Text = oaexepath
            End If
            'OA SELECT
        Else 'Save Detected
            ' XmlResolver is cleared so loading never fetches external DTDs or entities.
            Dim doc As XmlDocument = New XmlDocument()
            doc.XmlResolver = Nothing
            doc.Load(savepath & "\LaunchOptions.xml")
            Dim element As XmlElement = doc.DocumentElement
            ' Load_Option returns Nothing for a missing element, so an older file without A2Path
            ' or OAPath gives an empty box rather than an error.
            a2exepath = Load_Option(element, "A2Path")
            oaexepath = Load_Option(element, "OAPath")
            A2Path_tb.Text = a2exepath
            OAPath_tb.Text = oaexepath
        End If

        ' GetDirectoryName can throw on an empty or malformed path, for example after the user
        ' declined the A2 prompt. The empty Catch then leaves a2dirpath as it was.
        Try
            a2dirpath = Path.GetDirectoryName(a2exepath)
        Catch ex As Exception
        End Try

        ' When LaunchOptions.xml exists this reads it a second time and overwrites the paths set
        ' above. When it does not, only the beta paths and other options are reset, and the
        ' prompted exe paths stand.
        Load_Options(savepath & "\LaunchOptions.xml")

        '[LAUNCHER]

        '[ADDONS]

        Update_Addons()

        '[ADDONS]
        '[LISTS]
        Dim basenode As TreeNode = AddonGroupTree.Nodes(0)
        ' With a saved structure the tree is loaded into the root node. Without one the root gets
        ' a single checked "Group 1" node tagged "Group", so there is always one group to put
        ' addons in. This assumes the tree already has a root node at index 0.
        If My.Computer.FileSystem.FileExists(filename) = True Then
            LoadTreeViewFromXmlFile(filename, basenode)
        Else
            basenode.Nodes.Clear()
            Dim treenode As TreeNode = AddonGroupTree.Nodes(0).Nodes.Add("Group 1")
            treenode.Checked = True
            treenode.ImageKey = "folder.png"
            treenode.SelectedImageKey = "folder.png"
            treenode.Tag = "Group"
        End If

        '[LISTS]

        '[PROFILE SELECT]
        ProfileToolBarButton.DropDownItems.Clear()
        ' If the Profiles folder is missing altogether the dropdown stays empty. A present but
        ' empty folder gets a Default profile created and listed.
        If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles") = True Then
            Dim direc_coll As System.Collections.ObjectModel.ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetDirectories(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles", FileIO.SearchOption.SearchTopLevelOnly)
            Dim direc_coll_ub As Integer = direc_coll.Count
            If direc_coll_ub > 0 Then
                For direc_coll_i As Integer = 0 To direc_coll_ub - 1
                    ' Keeps only the last path segment as the menu text, for example
                    ' "...\Profiles\Clan" becomes "Clan".
                    ProfileToolBarButton.DropDownItems.Add(direc_coll.Item(direc_coll_i).Remove(0, direc_coll.Item(direc_coll_i).LastIndexOf(IO.Path.DirectorySeparatorChar) + 1))
                Next
            Else
                My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Profiles\Default")
                ProfileToolBarButton.DropDownItems.Add("Default")
            End If
        End If
        '[PROFILE SELECT]
        '[ADDITIONAL]
        CommentsBox.Clear()
        ' These steps run last, after every control above has been filled from the loaded profile.
        AddonsList.Sort()
        FavServerInfo.Items.Clear()
        Update_ParameterString()
        '[ADDITIONAL]
    End Sub
    ''' <summary>
    ''' Writes the tree before the options. Both files go into savepath, so loaddata must have set
    ''' it first.
    ''' </summary>
    Public Sub savedata()
        'SAVE ADDON STRUCTURE
        SaveTreeViewToXMLFile(savepath & "\Addon_Structure.xml")
        'SAVE LAUNCH OPTIONS
        Save_Options()
    End Sub

    ''' <summary>
    ''' Overwrites LaunchOptions.xml with one element per option, in the names Load_Options expects.
    ''' Check boxes are written through WriteValue(Boolean) as "true" or "false", and combo boxes as
    ''' their SelectedIndex. The profile folder has to exist already, because the writer creates the
    ''' file but not its directory.
    ''' </summary>
    Public Sub Save_Options()
        '<Save Options>
        Dim settings As New XmlWriterSettings
        settings.Indent = True
        settings.NewLineOnAttributes = False
        Using writer As XmlWriter = System.Xml.XmlWriter.Create(savepath & "\LaunchOptions.xml", settings)
            With writer
                .WriteStartDocument()
                .WriteStartElement("LaunchOptions")
                .WriteStartElement("A2Path")
                .WriteValue(a2exepath)
                .WriteEndElement()
                .WriteStartElement("A2BetaPath")
                .WriteValue(a2betapath)
                .WriteEndElement()
                .WriteStartElement("OAPath")
                .WriteValue(oaexepath)
                .WriteEndElement()
                .WriteStartElement("OABetaPath")
                .WriteValue(oabetapath)
                .WriteEndElement()
                .WriteStartElement("BetaEnabled")
                .WriteValue(BetaCheck.Checked)
                .WriteEndElement()
                .WriteStartElement("GameSelection")
                .WriteValue(VersionSelect_combo.SelectedIndex)
                .WriteEndElement()
                .WriteStartElement("XPMode")
                .WriteValue(XPCheck.Checked)
                .WriteEndElement()
                .WriteStartElement("MemCheck")
                .WriteValue(MemCheck.Checked)
                .WriteEndElement()
                .WriteStartElement("MemCombo")
                ' A SelectedIndex of -1, meaning nothing is selected, is written as -1.
                ' Load_Options sets that back, which clears the selection again.
                If MemCombo.SelectedIndex <> 0 Then
                    .WriteValue(MemCombo.SelectedIndex)
                Else
                    .WriteValue(0)
                End If
                .WriteEndElement()
                .WriteStartElement("CPUCheck")
                .WriteValue(CPUCheck.Checked)
                .WriteEndElement()
                .WriteStartElement("CPUCombo")
                If CPUCombo.SelectedIndex <> 0 Then
                    .WriteValue(CPUCombo.SelectedIndex)
                Else
                    .WriteValue(0)
                End If
                .WriteEndElement()
                .WriteStartElement("NoSplash")
                .WriteValue(SplashCheck.Checked)
                .WriteEndElement()
                .WriteStartElement("WindowMode")
                .WriteValue(WindowCheck.Checked)
                .WriteEndElement()
                .WriteStartElement("NoPause")
                .WriteValue(PauseCheck.Checked)
                .WriteEndElement()
                .WriteStartElement("FilePatching")
                .WriteValue(FilePatchCheck.Checked)
                .WriteEndElement()
                .WriteStartElement("WorldCheck")
                .WriteValue(WorldCheck.Checked)
                .WriteEndElement()
                .WriteStartElement("WorldCombo")
                If WorldCombo.SelectedIndex <> 0 Then
                    .WriteValue(WorldCombo.SelectedIndex)
                Else
                    .WriteValue(0)
                End If
                .WriteEndElement()
                .WriteStartElement("ScriptErrors")
                .WriteValue(ScriptErrorsCheck.Checked)
                .WriteEndElement()
                .WriteStartElement("AdditionalParameters")
                .WriteValue(AddParametersBox.Text)
                .WriteEndElement()
                .WriteStartElement("GameStartSelection")
                If GameStartCombo.SelectedIndex <> 0 Then
                    .WriteValue(GameStartCombo.SelectedIndex)
                Else
                    .WriteValue(0)
                End If
                .WriteEndElement()
                .WriteStartElement("GameProfileCheck")
                .WriteValue(ProfileCheck.Checked)
                .WriteEndElement()
                .WriteStartElement("GameProfileName")
                ' A combo with no selection is stored as an empty element. On load that finds no
                ' matching item and leaves the combo unselected.
                If Not ProfileCombo.SelectedItem = Nothing Then
                    .WriteValue(ProfileCombo.SelectedItem)
                Else
                    .WriteValue(String.Empty)
                End If
                .WriteEndElement()
                .WriteStartElement("DelayValue")
                ' DelayBox.Value is a Decimal, and Load_Options reads it back with CDec.
                .WriteValue(DelayBox.Value)
                .WriteEndElement()
                .WriteStartElement("ServerIP")
                .WriteValue(IPBox.Text)
                .WriteEndElement()
                .WriteStartElement("ServerPort")
                .WriteValue(PortBox.Text)
                .WriteEndElement()
                .WriteStartElement("ServerPassword")
                .WriteValue(PasswordBox.Text)
                .WriteEndElement()
                .WriteStartElement("ExternalApplications")
                Dim eapp As ListViewItem
                ' Each application becomes one Application element with attributes written in the
                ' fixed order Description, Path, Parameters, Startup. Load_Options reads them as
                ' Attributes(0) to (3), so reordering them here would shift the columns on load.
                For Each eapp In ExtApps_lv.Items
                    ' Write lines of XML for each element. 
                    .WriteStartElement("Application")
                    .WriteStartAttribute("Description")
                    .WriteValue(eapp.SubItems(0).Text)
                    .WriteEndAttribute()
                    .WriteStartAttribute("Path")
                    .WriteValue(eapp.SubItems(1).Text)
                    .WriteEndAttribute()
                    .WriteStartAttribute("Parameters")
                    ' An empty or missing third column is stored as an empty attribute so the
                    ' attribute count stays four.
                    If eapp.SubItems(2).Text = Nothing Then
                        .WriteValue(String.Empty)
                    Else
                        .WriteValue(eapp.SubItems(2).Text)
                    End If
                    .WriteEndAttribute()
                    .WriteStartAttribute("Startup")
                    ' The Startup value is the item's Tag, one of the states Load_Options maps to
                    ' an icon, such as "enabled" or "disabled".
                    .WriteValue(eapp.Tag)
                    .WriteEndAttribute()
                    .WriteEndElement()
                Next
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
            End With
        End Using
    End Sub
    ''' <summary>
    ''' Writes an AddonOrder root holding a Visible section and then a Hidden section. Each Addon
    ''' element keeps the full path in its Path attribute and the display text as content.
    ''' Load_OrderList finds the two sections by position, so Visible must stay first.
    ''' </summary>
    Public Sub Save_OrderList(ByVal Filename)
        Dim settings As New XmlWriterSettings
        settings.Indent = True
        settings.NewLineOnAttributes = False
        Using writer As XmlWriter = System.Xml.XmlWriter.Create(Filename, settings)
            With writer
                .WriteStartDocument()
                .WriteStartElement("AddonOrder", "urn:addons-schema")
                .WriteStartElement("Visible")
                Dim listitem As ListViewItem
                For Each listitem In VisibleAddons_lv.Items
                    .WriteStartElement("Addon")
                    .WriteStartAttribute("Path")
                    .WriteValue(listitem.Tag)
                    .WriteEndAttribute()
                    .WriteValue(listitem.Text)
                    .WriteEndElement()
                Next
                .WriteEndElement()
                .WriteStartElement("Hidden")
                Dim listitem2 As ListViewItem
                For Each listitem2 In HiddenAddons_lv.Items
                    .WriteStartElement("Addon")
                    .WriteStartAttribute("Path")
                    .WriteValue(listitem2.Tag)
                    .WriteEndAttribute()
                    .WriteValue(listitem2.Text)
                    .WriteEndElement()
                Next
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
            End With
        End Using
    End Sub
    ''' <summary>
    ''' Both lists are cleared before the file check, so a missing file leaves them empty rather
    ''' than unchanged.
    ''' </summary>
    Public Sub Load_OrderList(ByVal Filename As String)
        'CLEAR COLLECTIONS
        VisibleAddons_lv.Items.Clear()
        HiddenAddons_lv.Items.Clear()
        'CLEAR COLLECTIONS
        If My.Computer.FileSystem.FileExists(Filename) = False Then Exit Sub
        ' Without PreserveWhitespace the indentation written by Save_OrderList is dropped on load.
        ' ChildNodes.Item(0) and Item(1) are therefore the Visible and Hidden elements.
        Dim doc As XmlDocument = New XmlDocument()
        doc.XmlResolver = Nothing
        doc.Load(Filename)
        Dim element As XmlElement = doc.DocumentElement
        ' Each section has its own Try. A node that is not an element, or a missing section, ends
        ' only that loop, and items already added stay in the list.
        Try
            For Each node As XmlElement In element.ChildNodes.Item(0).ChildNodes
                ' The item Name is the path, so ContainsKey skips a path already in either list. A
                ' path listed in both sections stays only in Visible, and a repeated path keeps
                ' its first entry.
                If VisibleAddons_lv.Items.ContainsKey(node.GetAttribute("Path")) = False And HiddenAddons_lv.Items.ContainsKey(node.GetAttribute("Path")) = False Then
                    'ADD
                    Dim addon As ListViewItem = VisibleAddons_lv.Items.Add(node.InnerText)
                    addon.Name = node.GetAttribute("Path")
                    addon.Tag = node.GetAttribute("Path")
                    ' The second column shows the containing folder, for example a Path of
                    ' "C:\Mods\MyAddon" gives "C:\Mods".
                    addon.SubItems.Add(IO.Path.GetDirectoryName(node.GetAttribute("Path")))
                    addon.ToolTipText = addon.Tag.ToString
                    'ADD
                End If
            Next
        Catch ex As Exception
        End Try
        Try
            For Each node As XmlElement In element.ChildNodes.Item(1).ChildNodes
                If VisibleAddons_lv.Items.ContainsKey(node.GetAttribute("Path")) = False And HiddenAddons_lv.Items.ContainsKey(node.GetAttribute("Path")) = False Then
                    'ADD
                    Dim addon2 As ListViewItem = HiddenAddons_lv.Items.Add(node.InnerText)
                    addon2.Name = node.GetAttribute("Path")
                    addon2.Tag = node.GetAttribute("Path")
                    addon2.SubItems.Add(IO.Path.GetDirectoryName(node.GetAttribute("Path")))
                    addon2.ToolTipText = addon2.Tag.ToString
                    'ADD
                End If
            Next
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Returns the text of the first element with the given tag anywhere under XML_Element. When
    ''' the tag is absent, indexing the empty list throws and Nothing is returned instead.
    ''' </summary>
    Private Function Load_Option(ByVal XML_Element As XmlElement, ByVal Option_TagName As String) As String
        Try
            Load_Option = XML_Element.GetElementsByTagName(Option_TagName)(0).InnerText
        Catch ex As Exception
            Load_Option = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Fills every launch-option control from Filename when it exists and resets them otherwise. In
    ''' both cases it then reloads the addon directories and favourite servers from their own files
    ''' in savepath.
    ''' </summary>
    Public Sub Load_Options(ByVal Filename As String)
        With Me
            ' The profile combo is filled first so that the saved GameProfileName can match one of
            ' its items when assigned below.
            populate_profilecombo()
            '[SAVEGAME EXIST?] | YES
            If My.Computer.FileSystem.FileExists(Filename) = True Then
                Dim doc As XmlDocument = New XmlDocument()
                doc.XmlResolver = Nothing
                doc.Load(Filename)
                Dim element As XmlElement = doc.DocumentElement
                .a2exepath = Load_Option(element, "A2Path")
                .A2Path_tb.Text = .a2exepath
                ' a2dirpath is only updated for a non-empty path, so an empty A2Path leaves it as
                ' loaddata set it.
                If .a2exepath <> String.Empty Then
                    .a2dirpath = Path.GetDirectoryName(.a2exepath)
                End If
                .a2betapath = Load_Option(element, "A2BetaPath")
                .A2BetaPath_tb.Text = .a2betapath
                .oaexepath = Load_Option(element, "OAPath")
                .OAPath_tb.Text = .oaexepath
                .oabetapath = Load_Option(element, "OABetaPath")
                .OABetaPath_tb.Text = .oabetapath
                .BetaCheck.Checked = CBool(Load_Option(element, "BetaEnabled"))
                .VersionSelect_combo.SelectedIndex = CInt(Load_Option(element, "GameSelection"))
                .XPCheck.Checked = CBool(Load_Option(element, "XPMode"))
                .MemCheck.Checked = CBool(Load_Option(element, "MemCheck"))
                .MemCombo.SelectedIndex = CInt(Load_Option(element, "MemCombo"))
                .CPUCheck.Checked = CBool(Load_Option(element, "CPUCheck"))
                .CPUCombo.SelectedIndex = CInt(Load_Option(element, "CPUCombo"))
                .SplashCheck.Checked = CBool(Load_Option(element, "NoSplash"))
                .WindowCheck.Checked = CBool(Load_Option(element, "WindowMode"))
                .PauseCheck.Checked = CBool(Load_Option(element, "NoPause"))
                .FilePatchCheck.Checked = CBool(Load_Option(element, "FilePatching"))
                .WorldCheck.Checked = CBool(Load_Option(element, "WorldCheck"))
                .WorldCombo.SelectedIndex = CInt(Load_Option(element, "WorldCombo"))
                .ScriptErrorsCheck.Checked = CBool(Load_Option(element, "ScriptErrors"))
                .AddParametersBox.Text = Load_Option(element, "AdditionalParameters")
                .GameStartCombo.SelectedIndex = CInt(Load_Option(element, "GameStartSelection"))
                .ProfileCheck.Checked = CBool(Load_Option(element, "GameProfileCheck"))
                .ProfileCombo.SelectedItem = Load_Option(element, "GameProfileName")
                .DelayBox.Value = CDec(Load_Option(element, "DelayValue"))
                .IPBox.Text = Load_Option(element, "ServerIP")
                .PortBox.Text = Load_Option(element, "ServerPort")
                .PasswordBox.Text = Load_Option(element, "ServerPassword")
                Try
                    ' Only the first ExternalApplications element is used. Its children are read
                    ' by attribute position, matching the order Save_Options writes. A missing
                    ' element or a node with fewer than four attributes ends the loop through the
                    ' empty Catch.
                    Dim eapp As XmlElement = doc.GetElementsByTagName("ExternalApplications")(0)
                    .ExtApps_lv.Items.Clear()
                    For Each node As XmlElement In eapp.ChildNodes
                        Dim lvitem As ListViewItem = .ExtApps_lv.Items.Add(node.Attributes(0).Value)
                        lvitem.SubItems.Add(node.Attributes(1).Value)
                        lvitem.SubItems.Add(node.Attributes(2).Value)
                        lvitem.Tag = node.Attributes(3).Value
                        ' The Tag picks the icon. A value other than these four leaves the item
                        ' with no image key.
                        Select Case lvitem.Tag
                            Case "enabled" : lvitem.ImageKey = "enable.png"
                            Case "singleplayer" : lvitem.ImageKey = "singleplayer.png"
                            Case "multiplayer" : lvitem.ImageKey = "multiplayer.png"
                            Case "disabled" : lvitem.ImageKey = "disable.png"
                        End Select
                    Next
                Catch ex As Exception
                End Try
            Else
                '[SAVEGAME EXIST?] | NO
                .XPCheck.Checked = False
                ' The reset keeps a2exepath and oaexepath, which loaddata has just set from the
                ' user's answers. Only the beta paths and the other options return to defaults.
                .MemCheck.Checked = False
                .MemCombo.SelectedItem = Nothing
                .CPUCheck.Checked = False
                .CPUCombo.SelectedIndex = 0
                .SplashCheck.Checked = False
                .WindowCheck.Checked = False
                .PauseCheck.Checked = False
                .FilePatchCheck.Checked = False
                .WorldCheck.Checked = False
                .WorldCombo.SelectedItem = Nothing
                .ScriptErrorsCheck.Checked = False
                .AddParametersBox.Text = String.Empty
                .BetaCheck.Checked = False
                .a2betapath = String.Empty
                .A2BetaPath_tb.Text = .a2betapath
                .GameStartCombo.SelectedIndex = 0
                .ProfileCheck.Checked = False
                .DelayBox.Value = 0
                .oabetapath = String.Empty
                .OABetaPath_tb.Text = .oabetapath
                .VersionSelect_combo.SelectedIndex = 0
                .IPBox.Text = String.Empty
                .PortBox.Text = String.Empty
                .PasswordBox.Text = String.Empty
            End If
            '[ADD ADDON DIRECTORIES]
            Dim i As Integer
            ' Each line of addondirs.aad becomes one item, blank lines included. The item Name is
            ' set to the same text so the list can be looked up by key.
            .AddonDirList.Items.Clear()
            If My.Computer.FileSystem.FileExists(savepath & "\addondirs.aad") = True Then
                Dim ADLArray As String()
                ADLArray = System.IO.File.ReadAllLines(savepath & "\addondirs.aad") 'Each line of the file becomes one array element.
                For i = 0 To ADLArray.Length - 1
                    Dim dirListItem As ListViewItem = .AddonDirList.Items.Add(ADLArray(i))
                    dirListItem.Name = ADLArray(i)
                Next
            End If
            .FavoritesList.Items.Clear()
            '[ADD FAVORITES]
            If My.Computer.FileSystem.FileExists(savepath & "\favoriteservers.fsl") = True Then
                Dim FavArray As String() = System.IO.File.ReadAllLines(savepath & "\favoriteservers.fsl") 'Each line of the file becomes one array element.
                For i = 0 To FavArray.Length - 1
                    ' Each favourite line needs at least four comma-separated fields, or the index
                    ' below throws uncaught. For example, "a,b,c,d,e" keeps a to d and drops e. The
                    ' fields are percent-encoded, so a comma inside a field does not split it.
                    Dim favfields As String() = Array.ConvertAll(FavArray(i).Split(","), Function(field) Uri.UnescapeDataString(field))
                    ' The first field becomes the item text and the next three become its
                    ' subitems.
                    Dim favoriteitem As ListViewItem = .FavoritesList.Items.Add(favfields(0))
                    favoriteitem.SubItems.Add(favfields(1))
                    favoriteitem.SubItems.Add(favfields(2))
                    favoriteitem.SubItems.Add(favfields(3))
                Next
            End If
        End With
    End Sub

End Class
