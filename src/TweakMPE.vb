''' <summary>
''' Configures and launches a screensaver that sits in the Windows system folder, keeping its
''' settings there in a semicolon-separated key=value preference file. Main calls LoadMPEsettings,
''' ReadFolders and PopulateControls in that order. Settings and preset groups are first read into
''' the shared AppSettings object and the group collection, and only then pushed into the
''' OptionsForm controls. SaveMPEsettings works the other way: it reads most values back from the
''' controls into AppSettings and rewrites the whole file, so a value such as the chosen group or
''' preset has to be set in its control as well, or the save replaces it. Switch-like settings are
''' held as the text "1.0000" or "0.0000", and ConvertForce translates force names to and from the
''' same numeric text.
''' </summary>
Module TweakMPE

    ''' <summary>
    ''' One folder under MAYA_PE_PRESETS: its folder name and the names of its .mel files with the
    ''' extension removed.
    ''' </summary>
    Public Class MPEgroup
        Public Name As String
        Public Presets() As String
    End Class

    Public AppSettings As New AppData
    ''' <summary>
    ''' Every value is kept as the exact text found in or written to the preference file, so
    ''' comparisons elsewhere are against strings such as "1.0000", not numbers.
    ''' </summary>
    Public Class AppData
        Public Category1, PresetName1 As String      'Settings
        Public Category2, PresetName2 As String      'Settings
        Public Speed As String                       'Settings
        Public Background As String                  'Settings
        Public SaveToClip As String                  'Settings
        Public UseDepth As String                    'Settings
        Public ForceMode1 As String                  'Settings
        Public ForceMode2 As String                  'Settings
        Public ClearInterval As String               'Settings
        Public SwitchInterval As String              'Settings
        Public WrapUV As String                      'Settings
        Public UseDesktop As String                  'Settings
        Public Random1 As String                     'Settings
        Public Random2 As String                     'Settings
        Public GroupList As New Collection           'Collection holding groups with presets
    End Class

    Public EditPreset As String

    Private Declare Function CreateDC Lib "gdi32" Alias "CreateDCA" (ByVal lpDriverName As String, ByVal lpDeviceName As String, ByVal lpOutput As String, ByVal lpInitData As String) As Integer
    Private Declare Function CreateCompatibleDC Lib "GDI32" (ByVal hDC As Integer) As Integer
    Private Declare Function CreateCompatibleBitmap Lib "GDI32" (ByVal hDC As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer) As Integer
    Private Declare Function GetDeviceCaps Lib "gdi32" (ByVal hdc As Integer, ByVal nIndex As Integer) As Integer
    Private Declare Function SelectObject Lib "GDI32" (ByVal hDC As Integer, ByVal hObject As Integer) As Integer
    Private Declare Function BitBlt Lib "GDI32" (ByVal srchDC As Integer, ByVal srcX As Integer, ByVal srcY As Integer, ByVal srcW As Integer, ByVal srcH As Integer, ByVal desthDC As Integer, ByVal destX As Integer, ByVal destY As Integer, ByVal op As Integer) As Integer
    Private Declare Function DeleteDC Lib "GDI32" (ByVal hDC As Integer) As Integer
    Private Declare Function DeleteObject Lib "GDI32" (ByVal hObj As Integer) As Integer

    Private Const SRCCOPY = &HCC0020

    ''' <summary>
    ''' Set by CaptureDesktop from the display device context and used as the width and height of
    ''' the copied bitmap.
    ''' </summary>
    Private FW As Integer
    Private FH As Integer
    Public Edit2Click As Boolean = False
    ''' <summary>
    ''' The screensaver, its preference file, the backup copy and the preset folders are all looked
    ''' up in this folder.
    ''' </summary>
    Public SYSpath As String = Environment.GetFolderPath(Environment.SpecialFolder.System)

    Sub Main() 'STARTUP
        LoadMPEsettings()                                                           'Load MPE prefs
        ReadFolders()                                                               'Read preset folders
        PopulateControls()                                                          'Populate control box

        ' Only the first two characters are compared, after lowercasing, so "/S", "/s" and "/p
        ' 1234" all match. No argument, or anything not listed, opens the options form.
        Select Case Left(LCase(Command), 2) 'Check Screensave switch on start, process start-up options
            Case "/p"
                ShowPreview()
                OptionsForm.Close()
            Case "/a"
                OptionsForm.Close()
            Case "/s"
                runMPE()
                OptionsForm.Close()
            Case Else
                OptionsForm.Visible = True
        End Select
    End Sub

    Public Sub runMPE()
        If My.Computer.FileSystem.FileExists(SYSpath & "\Maya Paint Effects.SCR") Then

            ' Random picks run before the screensaver starts. RandomizePreset saves the preference
            ' file, which is where the screensaver reads the chosen preset.
            If AppSettings.Random1 = "1.0000" Then RandomizePreset("1") 'Pick a random preset on startup
            ' A second random pick only makes sense when a second group is in use, so an empty
            ' Category2 skips it even if Random2 is set.
            If AppSettings.Category2 <> "" And AppSettings.Random2 = "1.0000" Then RandomizePreset("2") 'Pick a random preset on startup

            ' The capture runs before the process starts, so the desktop image is already on the
            ' clipboard when the screensaver runs.
            If AppSettings.UseDesktop = "1.0000" Then CaptureDesktop()

            Dim MPE As New Process
            MPE.StartInfo.FileName = SYSpath & "\Maya Paint Effects.SCR"
            MPE.StartInfo.WindowStyle = ProcessWindowStyle.Maximized
            MPE.StartInfo.Arguments = "/s"
            MPE.Start()
            ' Blocks until the screensaver exits; only then does Main go on to close the options
            ' form.
            MPE.WaitForExit()
        Else
            MsgBox("Error: 'Maya Paint Effects.SCR' not found!", MsgBoxStyle.Critical, Application.ProductName)
        End If
    End Sub

    ''' <summary>
    ''' Puts back the backup that LoadMPEsettings makes at startup. The current file is deleted
    ''' first because RenameFile will not overwrite an existing file.
    ''' </summary>
    Public Sub RestoreOldConfig()
        If My.Computer.FileSystem.FileExists(SYSpath & "\MayaPESaver.prf") Then
            My.Computer.FileSystem.DeleteFile(SYSpath & "\MayaPESaver.prf")
        End If
        My.Computer.FileSystem.RenameFile(SYSpath & "\MayaPESaver.old", "MayaPESaver.prf")
    End Sub

    Public Sub LoadMPEsettings() 'Load MPE prefs from file
        If My.Computer.FileSystem.FileExists(SYSpath & "\MayaPESaver.prf") Then
            'Create a backup copy
            If My.Computer.FileSystem.FileExists(SYSpath & "\MayaPESaver.old") Then My.Computer.FileSystem.DeleteFile(SYSpath & "\MayaPESaver.old")
            ' The backup is refreshed on every load, so it holds the file as it was before this
            ' session's saves.
            My.Computer.FileSystem.CopyFile(SYSpath & "\MayaPESaver.prf", SYSpath & "\MayaPESaver.old")

            ' The file's trailing ";" leaves an empty last segment. Splitting it on "=" gives a
            ' one-element array whose first item is "", which falls to Case Else, so Setting(1) is
            ' never read for it.
            Dim preferences() As String = Split(My.Computer.FileSystem.ReadAllText(SYSpath & "\MayaPESaver.prf"), ";") 'Devide in to segments
            For Each line As String In preferences 'Devide in to single settings
                Dim Setting() As String = Split(line, "=") 'Pick value
                With AppSettings
                    ' Keys must match exactly, including case. Unknown keys are ignored, and keys
                    ' missing from the file leave their field unchanged.
                    Select Case Setting(0) 'Get Settings from prefs file and put them in variables
                        Case "Category1" : .Category1 = Setting(1)
                        ' The file stores the preset with its extension, and SaveMPEsettings
                        ' appends ".mel" again, so "Flowers.mel" loads as "Flowers" and is written
                        ' back as "Flowers.mel".
                        Case "PresetName1" : .PresetName1 = Left(Setting(1), Len(Setting(1)) - 4)
                        Case "Category2" : .Category2 = Setting(1)
                        Case "PresetName2" : .PresetName2 = Left(Setting(1), Len(Setting(1)) - 4)
                        Case "Speed" : .Speed = Setting(1)
                        Case "Background" : .Background = Setting(1)
                        Case "SaveToClip" : .SaveToClip = Setting(1)
                        Case "UseDepth" : .UseDepth = Setting(1)
                        Case "ForceMode1" : .ForceMode1 = Setting(1)
                        Case "ForceMode2" : .ForceMode2 = Setting(1)
                        Case "ClearInterval" : .ClearInterval = Setting(1)
                        Case "SwitchInterval" : .SwitchInterval = Setting(1)
                        Case "WrapUV" : .WrapUV = Setting(1)
                        Case "UseDesktop" : .UseDesktop = Setting(1)
                        Case "Random1" : .Random1 = Setting(1)
                        Case "Random2" : .Random2 = Setting(1)
                        Case Else
                    End Select
                End With
            Next
        Else
            MsgBox("Error: 'MayaPESaver.prf' not found!", MsgBoxStyle.Critical, Application.ProductName)
            End 'Application.Exit() would return and let Main go on
        End If
    End Sub

    Public Sub ReadFolders()
        If My.Computer.FileSystem.DirectoryExists(SYSpath & "\MAYA_PE_PRESETS") Then
            Dim objDirInfo As New System.IO.DirectoryInfo(SYSpath & "\MAYA_PE_PRESETS")
            For Each theDir As System.IO.DirectoryInfo In objDirInfo.GetDirectories 'loop groups

                ' Any folder whose name contains "~brushImages" is left out of the group list.
                If InStr(theDir.Name, "~brushImages") = 0 Then 'if not brushImages group

                    ' The test is on the last four characters of the name, so "x.mel" qualifies
                    ' and "x.mel.bak" does not.
                    Dim thefiles() As System.IO.FileInfo = Array.FindAll(theDir.GetFiles, Function(f) Right(f.Name, 4) = ".mel") 'only .mel files are presets
                    Dim thisGroup As New MPEgroup
                    thisGroup.Name = theDir.Name 'Add group to variable

                    Dim c As Integer
                    ' Presets gets one slot per .mel file, so indexes match thefiles. A folder
                    ' without presets gives an empty array and is not listed as a group.
                    ReDim thisGroup.Presets(UBound(thefiles))
                    For c = 0 To UBound(thefiles) 'loop files i group
                        thisGroup.Presets(c) = Left(thefiles(c).Name, Len(thefiles(c).Name) - 4) 'Add file(preset) to group
                    Next
                    ' The group name is also the collection key, which lets groups be found by
                    ' name as well as by their 1-based position.
                    If thisGroup.Presets.Length > 0 Then AppSettings.GroupList.Add(thisGroup, thisGroup.Name) 'Add groupd collection
                End If
            Next
        Else
            MsgBox("Error: 'MAYA_PE_PRESETS' not found!", MsgBoxStyle.Critical, Application.ProductName)
            End
        End If
    End Sub

    ''' <summary>
    ''' The whole file is rewritten from the controls, so any key this method does not write
    ''' disappears from the file.
    ''' </summary>
    Public Sub SaveMPEsettings() 'Save MPE prefs to file
        Dim newprefs As String
        With AppSettings
            'get the first level control data and put it in variables
            .Category1 = OptionsForm.Group1_Combo.SelectedItem
            .PresetName1 = OptionsForm.Preset1_Combo.SelectedItem
            If OptionsForm.cUseGroup2.Checked Then
                .Category2 = OptionsForm.Group2_Combo.SelectedItem
                .PresetName2 = OptionsForm.Preset2_Combo.SelectedItem
            Else
                .Category2 = ""
                .PresetName2 = ""
            End If
            ' Random flags are only set here: cRandom1/2_CheckedChanged clear them when unticked.
            If OptionsForm.cRandom1.Checked Then .Random1 = "1.0000"
            If OptionsForm.cRandom2.Checked Then .Random2 = "1.0000"
            .Speed = OptionsForm.tbSpeed.Value & ".0000"
            ' The third and fourth radio buttons are crossed over: rBackground3 writes "3.0000"
            ' and rBackground4 writes "2.0000". PopulateControls uses the same pairing when it
            ' reads the value back.
            If OptionsForm.rBackground1.Checked Then .Background = "0.0000"
            If OptionsForm.rBackground2.Checked Then .Background = "1.0000"
            If OptionsForm.rBackground3.Checked Then .Background = "3.0000"
            If OptionsForm.rBackground4.Checked Then .Background = "2.0000"
            If OptionsForm.cCopyOnExit.Checked Then
                .SaveToClip = "1.0000"
            Else
                .SaveToClip = "0.0000"
            End If
            If OptionsForm.cUseDepth.Checked Then
                .UseDepth = "1.0000"
            Else
                .UseDepth = "0.0000"
            End If
            ' ConvertForce turns the shown name into its numeric text, for example "Gravity" into
            ' "8.0000".
            .ForceMode1 = ConvertForce(OptionsForm.Force1_Combo.SelectedItem)
            .ForceMode2 = ConvertForce(OptionsForm.Force2_Combo.SelectedItem)
            .ClearInterval = OptionsForm.tbClear.Value & ".0000"
            .SwitchInterval = OptionsForm.tbNoise.Value & ".0000"
            If OptionsForm.cWrapUV.Checked Then
                .WrapUV = "1.0000"
            Else
                .WrapUV = "0.0000"
            End If
            If OptionsForm.cCopyDesktop.Checked Then
                .UseDesktop = "1.0000"
            Else
                .UseDesktop = "0.0000"
            End If
        End With

        With AppSettings
            'assemble preference string
            If .Category2 = "" Then
                newprefs = "Category1=" & .Category1 & ";PresetName1=" & .PresetName1 & ".mel;" & _
                "Speed=" & .Speed & ";Background=" & .Background & ";" & _
                "SaveToClip=" & .SaveToClip & ";UseDepth=" & .UseDepth & ";" & _
                "ForceMode1=" & .ForceMode1 & ";ClearInterval=" & .ClearInterval & ";" & _
                "SwitchInterval=" & .SwitchInterval & ";WrapUV=" & .WrapUV & ";" & _
                "UseDesktop=" & .UseDesktop & ";Random1=" & .Random1 & ";"
            Else
                newprefs = "Category1=" & .Category1 & ";PresetName1=" & .PresetName1 & ".mel;Category2=" & .Category2 & ";PresetName2=" & .PresetName2 & ".mel;" & _
                "Speed=" & .Speed & ";Background=" & .Background & ";" & _
                "SaveToClip=" & .SaveToClip & ";UseDepth=" & .UseDepth & ";" & _
                "ForceMode1=" & .ForceMode1 & ";ForceMode2=" & .ForceMode2 & ";ClearInterval=" & .ClearInterval & ";" & _
                "SwitchInterval=" & .SwitchInterval & ";WrapUV=" & .WrapUV & ";" & _
                "UseDesktop=" & .UseDesktop & ";Random1=" & .Random1 & ";Random2=" & .Random2 & ";"
            End If
        End With

        'write preference string to file
        My.Computer.FileSystem.WriteAllText(SYSpath & "\MayaPESaver.prf", newprefs, False)
    End Sub

    ''' <summary>
    ''' Items are added to the combo boxes before any SelectedItem is assigned further down, so the
    ''' stored names can match existing items.
    ''' </summary>
    Public Sub PopulateControls() 'Populate list boxes
        Dim Group As MPEgroup
        ' Both group lists get every group, but each preset list is filled only from its currently
        ' stored group, and the second preset list stays empty when no second group is set.
        For Each Group In AppSettings.GroupList
            OptionsForm.Group1_Combo.Items.Add(Group.Name)
            OptionsForm.Group2_Combo.Items.Add(Group.Name)
            If Group.Name = AppSettings.Category1 Then
                For Each Preset In Group.Presets
                    OptionsForm.Preset1_Combo.Items.Add(Preset)
                Next
            End If
            If AppSettings.Category2 <> "" Then 'if no Groupname 2, don't load presets
                If Group.Name = AppSettings.Category2 Then 'Fill preset2 if group is selected
                    For Each Preset2 In Group.Presets
                        OptionsForm.Preset2_Combo.Items.Add(Preset2)
                    Next
                End If
            End If
        Next

        ' This fills force values -1 to 13, which is 15 items from "Random" to "Multi Chaos".
        ' The integer is joined as text, so -1 becomes "-1.0000".
        Dim i As Integer = -1
        Do 'fill comboboxes with 'forces'
            OptionsForm.Force1_Combo.Items.Add(ConvertForce(i & ".0000"))
            OptionsForm.Force2_Combo.Items.Add(ConvertForce(i & ".0000"))
            i = i + 1
        Loop Until i > 13

        ' The "use desktop" box is enabled only for the background value "2.0000", which maps to
        ' rBackground4. It is also enabled when UseDesktop is already on.
        With AppSettings
            If .Background = "0.0000" Then
                OptionsForm.rBackground1.Checked = True
                OptionsForm.cCopyDesktop.Enabled = False
            ElseIf .Background = "1.0000" Then
                OptionsForm.rBackground2.Checked = True
                OptionsForm.cCopyDesktop.Enabled = False
            ElseIf .Background = "2.0000" Then
                OptionsForm.rBackground4.Checked = True
                OptionsForm.cCopyDesktop.Enabled = True
            ElseIf .Background = "3.0000" Then
                OptionsForm.rBackground3.Checked = True
                OptionsForm.cCopyDesktop.Enabled = False
            End If

            If .UseDesktop = "1.0000" Then
                OptionsForm.cCopyDesktop.Checked = True
                OptionsForm.cCopyDesktop.Enabled = True
            End If
            If .UseDepth = "1.0000" Then OptionsForm.cUseDepth.Checked = True
            If .WrapUV = "1.0000" Then OptionsForm.cWrapUV.Checked = True
            If .SaveToClip = "1.0000" Then OptionsForm.cCopyOnExit.Checked = True
            ' Int converts the stored text to a number, so "5.0000" shows as 5 on both the label
            ' and the slider.
            OptionsForm.lSpeed.Text = Int(.Speed)
            OptionsForm.tbSpeed.Value = Int(.Speed)
            OptionsForm.lNoise.Text = Int(.SwitchInterval)
            OptionsForm.tbNoise.Value = Int(.SwitchInterval)
            OptionsForm.lClear.Text = Int(.ClearInterval)
            OptionsForm.tbClear.Value = Int(.ClearInterval)
            If .Random1 = "1.0000" Then
                OptionsForm.Group1_Combo.Enabled = False
                OptionsForm.Preset1_Combo.Enabled = False
                OptionsForm.cRandom1.Checked = True
            End If
            OptionsForm.Group1_Combo.SelectedItem = .Category1
            OptionsForm.Preset1_Combo.SelectedItem = .PresetName1
            OptionsForm.Force1_Combo.SelectedItem = ConvertForce(.ForceMode1)
            ' With no second group, every second-group control is disabled and the box that turns
            ' the second group on is cleared.
            If .Category2 = "" Then
                With OptionsForm
                    .cUseGroup2.Checked = False
                    .Label4.Enabled = False
                    .Label5.Enabled = False
                    .Label6.Enabled = False
                    .Group2_Combo.Enabled = False
                    .Preset2_Combo.Enabled = False
                    .Force2_Combo.Enabled = False
                    .btn_Edit2.Enabled = False
                    .cRandom2.Enabled = False
                End With
            Else
                OptionsForm.cUseGroup2.Checked = True
            End If
            If .Random2 = "1.0000" Then
                OptionsForm.Group2_Combo.Enabled = False
                OptionsForm.Preset2_Combo.Enabled = False
                OptionsForm.cRandom2.Checked = True
            End If
            OptionsForm.Group2_Combo.SelectedItem = .Category2
            OptionsForm.Preset2_Combo.SelectedItem = .PresetName2
            OptionsForm.Force2_Combo.SelectedItem = ConvertForce(.ForceMode2)
        End With
    End Sub

    ''' <summary>
    ''' This copies the primary screen to the clipboard as a bitmap.
    ''' </summary>
    Public Sub CaptureDesktop()
        Dim screenDC As Integer
        Dim screenBitmap As Integer
        Dim memoryDC As Integer
        Dim oldBitmap As Integer

        ' Creates a device context for the whole display, and a memory context compatible with it
        ' to draw the copy into.
        screenDC = CreateDC("DISPLAY", "", "", "")
        memoryDC = CreateCompatibleDC(screenDC)
        ' Whatever these two capability queries return is used as the bitmap's width and height.
        FW = GetDeviceCaps(screenDC, 8)
        FH = GetDeviceCaps(screenDC, 10)
        screenBitmap = CreateCompatibleBitmap(screenDC, FW, FH)

        ' The bitmap has to be selected into the memory context before BitBlt can copy screen
        ' pixels into it with SRCCOPY.
        oldBitmap = SelectObject(memoryDC, screenBitmap)
        BitBlt(memoryDC, 0, 0, FW, FH, screenDC, 0, 0, SRCCOPY)
        ' Selecting the old bitmap back releases the copy from the memory context before that
        ' context is deleted. SelectObject returns the bitmap that was selected, so screenBitmap
        ' gets the same handle again.
        screenBitmap = SelectObject(memoryDC, oldBitmap)
        DeleteDC(screenDC)
        DeleteDC(memoryDC)

        ' The GDI bitmap handle is deleted only after a managed image has been built from it.
        Clipboard.SetImage(Image.FromHbitmap(New System.IntPtr(screenBitmap)))
        DeleteObject(screenBitmap)
    End Sub

    ''' <summary>
    ''' Translates in both directions with one Select: a force name gives its numeric text, and a
    ''' numeric text gives its name. For example, "Kinks" gives "10.0000" and "10.0000" gives
    ''' "Kinks". Any other input, including a value with different formatting such as "10", gives
    ''' "error".
    ''' </summary>
    Function ConvertForce(ByVal sForce As String) As String
        Select Case sForce
            Case "Random"
                Return "-1.0000"
            Case "Cycle"
                Return "0.0000"
            Case "Chaos"
                Return "1.0000"
            Case "Pipes"
                Return "2.0000"
            Case "Wiggle"
                Return "3.0000"
            Case "Wiggly Walk"
                Return "4.0000"
            Case "Random Walk"
                Return "5.0000"
            Case "Wandering Swirls"
                Return "6.0000"
            Case "Follow Edges"
                Return "7.0000"
            Case "Gravity"
                Return "8.0000"
            Case "Edge Repulse"
                Return "9.0000"
            Case "Kinks"
                Return "10.0000"
            Case "Cross Edges Flow"
                Return "11.0000"
            Case "Moving Orbit"
                Return "12.0000"
            Case "Multi Chaos"
                Return "13.0000"

            ' The reverse cases need the exact "N.0000" form that SaveMPEsettings and the force
            ' list loop produce.
            Case "-1.0000"
                Return "Random"
            Case "0.0000"
                Return "Cycle"
            Case "1.0000"
                Return "Chaos"
            Case "2.0000"
                Return "Pipes"
            Case "3.0000"
                Return "Wiggle"
            Case "4.0000"
                Return "Wiggly Walk"
            Case "5.0000"
                Return "Random Walk"
            Case "6.0000"
                Return "Wandering Swirls"
            Case "7.0000"
                Return "Follow Edges"
            Case "8.0000"
                Return "Gravity"
            Case "9.0000"
                Return "Edge Repulse"
            Case "10.0000"
                Return "Kinks"
            Case "11.0000"
                Return "Cross Edges Flow"
            Case "12.0000"
                Return "Moving Orbit"
            Case "13.0000"
                Return "Multi Chaos"

            Case Else
                Return "error"
        End Select
    End Function

    ''' <summary>
    ''' Replaces the editor text with the whole file contents. A missing file only shows a message
    ''' and leaves the editor unchanged.
    ''' </summary>
    Public Sub LoadPreset(ByVal sFile As String) 'Load Preset into Preset Editor
        If My.Computer.FileSystem.FileExists(sFile) Then
            EditorForm.tEditWindow.Text = My.Computer.FileSystem.ReadAllText(sFile)
        Else
            MsgBox("file not found!?")
        End If
    End Sub

    Public Sub SavePreset(ByVal sFile As String) 'Save Preset from Preset Editor
        If My.Computer.FileSystem.FileExists(sFile) Then
            ' The existence check means this only overwrites an existing preset file and never
            ' creates a new one. False makes it replace the file instead of appending.
            My.Computer.FileSystem.WriteAllText(sFile, EditorForm.tEditWindow.Text, False)
        Else
            MsgBox("file not found!?")
        End If
    End Sub

    ''' <summary>
    ''' sGroup "1" picks for the first group and preset. Any other value picks for the second pair.
    ''' </summary>
    Public Sub RandomizePreset(ByVal sGroup As String) 'Rolls a preset in the selected controll box to load.
        Randomize()
        ' This gives 1 to Count, matching the collection's 1-based indexing. With Count 5 and Rnd
        ' 0.99, Int(5.95) is 5. An empty collection gives 1, which Item rejects.
        Dim iRndGroup As Integer = Int(AppSettings.GroupList.Count * Rnd() + 1) 'pick random group
        ' The group is picked at random first, then a preset inside it, so each group has the same
        ' chance however many presets it holds.
        Dim Group As MPEgroup = AppSettings.GroupList.Item(iRndGroup)
        ' ReadFolders adds only groups with at least one preset, so this gives 1 to Length. The
        ' minus one below turns it into a 0-based array index; with Length 3 and Rnd 0.5, Int(2.5)
        ' is 2 and index 1 is used.
        Dim iRndPRES As Integer = Int(Group.Presets.Length * Rnd() + 1) 'pick random preset

        If sGroup = "1" Then
            AppSettings.Category1 = Group.Name
            OptionsForm.Group1_Combo.SelectedItem = AppSettings.Category1
            AppSettings.PresetName1 = Group.Presets(iRndPRES - 1)
            OptionsForm.Preset1_Combo.SelectedItem = AppSettings.PresetName1
        Else
            AppSettings.Category2 = Group.Name
            OptionsForm.Group2_Combo.SelectedItem = AppSettings.Category2
            AppSettings.PresetName2 = Group.Presets(iRndPRES - 1)
            OptionsForm.Preset2_Combo.SelectedItem = AppSettings.PresetName2
        End If

        ' SaveMPEsettings reads the group and preset back from the combo boxes, which is why the
        ' picks are also assigned to SelectedItem above.
        SaveMPEsettings() 'save settings
    End Sub

    ''' <summary>
    ''' Unlike runMPE, this neither checks that the screensaver file exists nor waits for it to
    ''' exit.
    ''' </summary>
    Public Sub ShowPreview() 'Show a preview
        If AppSettings.UseDesktop = "1.0000" Then CaptureDesktop() 'Capture desktop if needed
        ' The whole command line, for example "/p" followed by a window handle, is passed on
        ' unchanged. The path is wrapped in quotes because it contains spaces.
        Shell("""" & SYSpath & "\Maya Paint Effects.SCR"" " & Command, AppWinStyle.MinimizedFocus) 'Start MPE
    End Sub

End Module
