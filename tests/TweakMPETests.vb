' Runs the dialog as the program does: Show fires OptionsForm_Load, which calls Module TweakMPE's
' Main on the default instance, here on a temporary system folder.
Public Class TweakMPETests
    Implements IDisposable

    ''' <summary>
    ''' Preferences for one effect, in the form the dialog reads and writes: Background=3.0000 shows
    ''' as rBackground3, ForceMode1=2.0000 as Pipes, and SwitchInterval and ClearInterval fill
    ''' tbNoise and tbClear.
    ''' </summary>
    Private Const OneEffect As String = "Category1=A;PresetName1=a1.mel;Speed=14.0000;Background=3.0000;SaveToClip=0.0000;UseDepth=1.0000;ForceMode1=2.0000;ClearInterval=300.0000;SwitchInterval=60.0000;WrapUV=0.0000;UseDesktop=0.0000;Random1=0.0000;"
    ''' <summary>
    ''' A random folder under the temporary path, so each test instance works on its own system
    ''' folder.
    ''' </summary>
    Private ReadOnly Sys As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private Form As OptionsForm

    Public Sub New()
        ' Only A and B are expected as groups, and only a1 and a2 in A: C holds no .mel file,
        ' ~brushImages is left out, and readme.txt is never a preset.
        For Each preset In {"A/a1.mel", "A/a2.mel", "A/readme.txt", "B/b1.mel", "C/readme.txt", "~brushImages/x.mel"}
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(Sys, "MAYA_PE_PRESETS", preset)))
            File.WriteAllText(Path.Combine(Sys, "MAYA_PE_PRESETS", preset), "text of " & preset)
        Next
        ' The screensaver's stand-in records its switches and the preferences it was started with.
        File.WriteAllText(Path.Combine(Sys, "Maya Paint Effects.SCR"), "#!/bin/sh" & vbLf & "echo ""$*"" > '" & Sys & "/args'" & vbLf & "cp '" & Sys & "/MayaPESaver.prf' '" & Sys & "/seen.prf'" & vbLf)
        ' Makes the script executable so the program can start it as the screensaver.
        Process.Start("chmod", "+x """ & Sys & "/Maya Paint Effects.SCR""").WaitForExit()
        ' Set before any form loads, because Main reads the folder from SYSpath; a new AppData
        ' keeps one test's choices from reaching the next.
        SYSpath = Sys
        AppSettings = New AppData
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Form IsNot Nothing AndAlso Not Form.IsDisposed Then Form.Close()
        ' Clearing the default instances gives the next test new editor and About forms.
        Global.TweakMPE.My.MyProject.Forms.EditorForm = Nothing
        Global.TweakMPE.My.MyProject.Forms.AboutBox = Nothing
        Directory.Delete(Sys, True)
        ' The backslash-named link from the preview test lies beside the folder rather than in it,
        ' so Directory.Delete leaves it behind.
        Process.Start("rm", "-f """ & Sys & "\Maya Paint Effects.SCR""").WaitForExit()
    End Sub

    ''' <summary>
    ''' The preferences are written before Show because loading the form reads them.
    ''' </summary>
    Private Sub Start(ByVal prefs As String)
        File.WriteAllText(Path.Combine(Sys, "MayaPESaver.prf"), prefs)
        Form = Global.TweakMPE.My.MyProject.Forms.OptionsForm
        Form.Show()
    End Sub

    Private Function Prefs(Optional ByVal name As String = "MayaPESaver.prf") As String
        Return File.ReadAllText(Path.Combine(Sys, name))
    End Function

    ''' <summary>
    ''' Sorting makes the assertions independent of the order in which folders and files are listed.
    ''' </summary>
    Private Shared Function Sorted(ByVal items As IEnumerable) As String
        Return Join(items.Cast(Of String).OrderBy(Function(s) s).ToArray, ",")
    End Function

    <Fact>
    Public Sub DialogIsFilledFromPreferencesAndPresetFolders()
        Start(OneEffect)
        ' Loading keeps a copy of the preferences as MayaPESaver.old, which Cancel relies on.
        Assert.Equal(OneEffect, Prefs("MayaPESaver.old"))
        Assert.Equal("A,B", Sorted(Form.Group1_Combo.Items))
        Assert.Equal("a1,a2", Sorted(Form.Preset1_Combo.Items))
        Assert.Equal({"A", "a1", "Pipes"}, {Form.Group1_Combo.SelectedItem, Form.Preset1_Combo.SelectedItem, Form.Force1_Combo.SelectedItem})
        Assert.True(Form.rBackground3.Checked)
        Assert.Equal({14, 60, 300}, {Form.tbSpeed.Value, Form.tbNoise.Value, Form.tbClear.Value})
        Assert.False(Form.cUseGroup2.Checked)
    End Sub

    <Fact>
    Public Sub OkWritesTheOneEffectForm()
        Start(OneEffect)
        ' rBackground1 is saved as Background=0.0000 and Chaos as ForceMode1=1.0000, as the
        ' expected line shows.
        Form.rBackground1.Checked = True
        Form.Force1_Combo.SelectedItem = "Chaos"
        Form.tbSpeed.Value = 20
        Form.cWrapUV.Checked = True
        Form.btn_OK.PerformClick()
        Assert.Equal("Category1=A;PresetName1=a1.mel;Speed=20.0000;Background=0.0000;SaveToClip=0.0000;UseDepth=1.0000;ForceMode1=1.0000;ClearInterval=300.0000;SwitchInterval=60.0000;WrapUV=1.0000;UseDesktop=0.0000;Random1=0.0000;", Prefs())
    End Sub

    <Fact>
    Public Sub TickingEffect2ChoosesTheFirstGroupAndOkWritesTheTwoEffectForm()
        Start(OneEffect)
        Form.cUseGroup2.Checked = True
        ' Index 0 may be A or B, depending on folder order, hence the two possible preset lists.
        Assert.Equal(0, Form.Group2_Combo.SelectedIndex)
        Dim first As String = Form.Group2_Combo.SelectedItem
        Assert.Equal(If(first = "A", "a1,a2", "b1"), Sorted(Form.Preset2_Combo.Items))
        Assert.NotNull(Form.Preset2_Combo.SelectedItem)
        Form.Group2_Combo.SelectedItem = "B"
        Form.Force2_Combo.SelectedItem = "Kinks"
        Form.cRandom2.Checked = True
        Form.btn_OK.PerformClick()
        ' The two-effect form puts Category2 and PresetName2 after the first pair, ForceMode2
        ' after ForceMode1 and Random2 last; Kinks is saved as 10.0000.
        Assert.Equal("Category1=A;PresetName1=a1.mel;Category2=B;PresetName2=b1.mel;Speed=14.0000;Background=3.0000;SaveToClip=0.0000;UseDepth=1.0000;ForceMode1=2.0000;ForceMode2=10.0000;ClearInterval=300.0000;SwitchInterval=60.0000;WrapUV=0.0000;UseDesktop=0.0000;Random1=0.0000;Random2=1.0000;", Prefs())
    End Sub

    <Fact>
    Public Sub CancelRestoresTheOldFile()
        Start(OneEffect)
        Form.tbSpeed.Value = 40
        ' Writing the changed speed first gives Cancel something to undo: it must restore the
        ' original text and delete the .old copy.
        SaveMPEsettings()
        Form.btn_Cancel.PerformClick()
        Assert.Equal(OneEffect, Prefs())
        Assert.False(File.Exists(Path.Combine(Sys, "MayaPESaver.old")))
    End Sub

    <Fact>
    Public Sub TestStartsTheScreensaverAfterTheRandomPickReachedTheFile()
        ' With Random1 on, the preset is picked at random, so the expected names are read from
        ' AppSettings after the click.
        Start(Replace(OneEffect, "Random1=0.0000", "Random1=1.0000"))
        Form.tbSpeed.Value = 33
        Form.btn_Test.PerformClick()
        Assert.Equal("/s", Prefs("args").Trim)
        ' seen.prf is the preferences file as the script found it, proving the pick and speed 33
        ' were written before the screensaver started with /s.
        Dim seen As String = Prefs("seen.prf")
        Assert.Contains("Category1=" & AppSettings.Category1 & ";PresetName1=" & AppSettings.PresetName1 & ".mel;Speed=33.0000;", seen)
        Assert.True(File.Exists(Path.Combine(Sys, "MAYA_PE_PRESETS", AppSettings.Category1, AppSettings.PresetName1 & ".mel")))
    End Sub

    <Fact>
    Public Sub PreviewStartsTheScreensaverWithTheProgramsSwitches()
        ' VB's Shell on Mono takes the backslash literally: the file is "<folder>\Maya Paint Effects.SCR".
        Process.Start("ln", "-s """ & Sys & "/Maya Paint Effects.SCR"" """ & Sys & "\Maya Paint Effects.SCR""").WaitForExit()
        Start(OneEffect)
        ShowPreview()
        Dim args As String = Path.Combine(Sys, "args")
        ' ShowPreview does not wait for the script, so this polls for its output for up to 100 ×
        ' 100 ms, ten seconds.
        For i = 1 To 100
            If File.Exists(args) AndAlso Prefs("args") <> "" Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' The script must get the same switches as this process's own command line.
        Assert.Equal(Split(Trim(Command)), Split(Prefs("args").Trim))
    End Sub

    <Fact>
    Public Sub EditorSavesThePresetOfTheEffectItWasOpenedFor()
        ' A second effect, B/b1, gives each Edit button its own preset file.
        Start(Replace(OneEffect, "PresetName1=a1.mel;", "PresetName1=a1.mel;Category2=B;PresetName2=b1.mel;"))
        Assert.Equal("text of A/a1.mel", EditAndSave(Form.btn_Edit1, "new a1"))
        Assert.Equal({"new a1", "text of B/b1.mel"}, {Prefs("MAYA_PE_PRESETS/A/a1.mel"), Prefs("MAYA_PE_PRESETS/B/b1.mel")})
        ' Saving from the second editor must change only b1 and keep the a1 text saved before.
        Assert.Equal("text of B/b1.mel", EditAndSave(Form.btn_Edit2, "new b1"))
        Assert.Equal({"new a1", "new b1"}, {Prefs("MAYA_PE_PRESETS/A/a1.mel"), Prefs("MAYA_PE_PRESETS/B/b1.mel")})
    End Sub

    ' Clicks Edit; once the editor runs, replaces its text and clicks Save. Returns the text it opened with.
    Private Function EditAndSave(ByVal edit As Button, ByVal text As String) As String
        Dim editor As EditorForm = Global.TweakMPE.My.MyProject.Forms.EditorForm
        Dim opened As String = Nothing
        ClickAndThen(edit, Sub()
                               opened = editor.tEditWindow.Text
                               editor.tEditWindow.Text = text
                               editor.btn_Save.PerformClick()
                           End Sub)
        Return opened
    End Function

    ' Clicks the button; once the dialog that it opens runs, does what is asked there.
    Private Shared Sub ClickAndThen(ByVal button As Button, ByVal inDialog As Action)
        ' A Windows Forms timer ticks on the UI thread, so it fires while the dialog opened by the
        ' click is running; stopping it in the handler makes the action run once.
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   timer.Stop()
                                   inDialog()
                               End Sub
        timer.Start()
        button.PerformClick()
        timer.Dispose()
    End Sub

    <Fact>
    Public Sub AboutShowsTitleAndVersionUntilOk()
        Start(OneEffect)
        Dim about As AboutBox = Global.TweakMPE.My.MyProject.Forms.AboutBox
        Dim shown As String = Nothing
        ClickAndThen(Form.btn_About, Sub()
                                         shown = about.Text & ": " & about.lTitle.Text & " " & about.lVersion.Text
                                         about.btn_OK.PerformClick()
                                     End Sub)
        ' The caption is "About " plus the title, so the title appears twice; the version comes
        ' from the assembly.
        Assert.Equal("About TweakMPE: TweakMPE Version 1.0.0.0", shown)
        Assert.False(about.Visible)
    End Sub

    <Fact>
    Public Sub ConvertForceGoesBothWays()
        ' ConvertForce maps a force name to its number and a number back to its name; text not in
        ' the four-decimal form, such as 1.0, gives error.
        Assert.Equal("12.0000", ConvertForce("Moving Orbit"))
        Assert.Equal("Random", ConvertForce("-1.0000"))
        Assert.Equal("error", ConvertForce("1.0"))
    End Sub

End Class
