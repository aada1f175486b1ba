''' <summary>
''' Acts as the settings dialog: the load handler hides the form and calls Main, and the OK, Test
''' and Cancel buttons lead to SaveMPEsettings, runMPE and RestoreOldConfig. Two parallel slots, 1
''' and 2, each pair a group combo with a preset combo, a force combo, an edit button and a random
''' checkbox. Choosing a group refills that slot's presets from AppSettings.GroupList. The random
''' and use-group-2 checkboxes enable or disable these controls and write flags into AppSettings,
''' while the edit buttons open EditorForm with the shared Edit2Click flag marking which slot is
''' being edited.
''' </summary>
Public Class OptionsForm

    Private Sub OptionsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The form is hidden before Main is called.
        Me.Visible = False

        Call Main()

    End Sub
    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click
        ' Settings are saved before the dialog closes; Cancel instead calls RestoreOldConfig and
        ' saves nothing.
        Call SaveMPEsettings()

        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        RestoreOldConfig()
        Me.Close()
    End Sub

    Private Sub btn_Test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Test.Click
        ' Uses the same save as OK, then calls runMPE, and the dialog stays open.
        Call SaveMPEsettings()
        Call runMPE()
    End Sub

    Private Sub btn_Edit1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Edit1.Click
        ' Edit2Click is shared state that records which slot the editor works on, so it must be
        ' set before LoadPreset and ShowDialog.
        Edit2Click = False
        ' The path is built from the selected group folder and preset name under SYSpath, so group
        ' "A" with preset "B" gives SYSpath\MAYA_PE_PRESETS\A\B.mel.
        Call LoadPreset(SYSpath & "\MAYA_PE_PRESETS\" & Group1_Combo.SelectedItem & "\" & Preset1_Combo.SelectedItem & ".mel")
        EditorForm.Text = "Quick Preset Editor - " & Preset1_Combo.SelectedItem
        EditorForm.ShowDialog()

    End Sub

    Private Sub btn_Edit2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Edit2.Click
        Edit2Click = True
        Call LoadPreset(SYSpath & "\MAYA_PE_PRESETS\" & Group2_Combo.SelectedItem & "\" & Preset2_Combo.SelectedItem & ".mel")
        EditorForm.Text = "Quick Preset Editor - " & Preset2_Combo.SelectedItem
        EditorForm.ShowDialog()

    End Sub

    Private Sub rBackground1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rBackground1.CheckedChanged
        ' Of the four background radios, only rBackground4 enables cCopyDesktop; the other three
        ' also clear it so a hidden choice is not kept.
        cCopyDesktop.Enabled = False
        cCopyDesktop.Checked = False
    End Sub

    Private Sub rBackground2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rBackground2.CheckedChanged
        cCopyDesktop.Enabled = False
        cCopyDesktop.Checked = False
    End Sub

    Private Sub rBackground3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rBackground3.CheckedChanged
        cCopyDesktop.Enabled = False
        cCopyDesktop.Checked = False
    End Sub

    Private Sub rBackground4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rBackground4.CheckedChanged
        cCopyDesktop.Enabled = True
    End Sub

    Private Sub tbSpeed_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSpeed.Scroll
        ' Scroll fires only on user interaction, so the label is not updated when code sets
        ' tbSpeed.Value.
        lSpeed.Text = tbSpeed.Value
    End Sub

    Private Sub tbNoise_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNoise.Scroll
        lNoise.Text = tbNoise.Value
    End Sub

    Private Sub tbClear_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbClear.Scroll
        lClear.Text = tbClear.Value
    End Sub

    Private Sub cUseGroup2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cUseGroup2.CheckedChanged
        Dim Enabler As Boolean = cUseGroup2.Checked

        Label4.Enabled = Enabler
        Label5.Enabled = Enabler
        Label6.Enabled = Enabler

        ' With Random on, cRandom2_CheckedChanged has already disabled the group and preset
        ' combos, so they are toggled only without it.
        If Not cRandom2.Checked Then
            Group2_Combo.Enabled = Enabler
            Preset2_Combo.Enabled = Enabler
        End If
        Force2_Combo.Enabled = Enabler

        btn_Edit2.Enabled = Enabler
        cRandom2.Enabled = Enabler

        ' In VB an unset SelectedItem (Nothing) compares equal to "", so this also covers a combo
        ' with nothing selected. Setting the group fires Group2_Combo_SelectedIndexChanged, which
        ' fills the preset list.
        If Group2_Combo.SelectedItem = "" Then
            Group2_Combo.SelectedItem = Group2_Combo.Items(0)
            Force2_Combo.SelectedItem = Force2_Combo.Items(0)
        End If


    End Sub

    Private Sub Group1_Combo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Group1_Combo.SelectedIndexChanged
        ' The group is looked up by its display name, so combo items must match keys in
        ' AppSettings.GroupList.
        Dim group1 As MPEgroup = AppSettings.GroupList(Group1_Combo.SelectedItem)
        Dim presetitem As String

        Preset1_Combo.Items.Clear()

        For Each presetitem In group1.Presets
            Preset1_Combo.Items.Add(presetitem)
        Next
        ' Requires the group to have at least one preset, since Items(0) on an empty list raises
        ' an exception.
        Preset1_Combo.SelectedItem = Preset1_Combo.Items(0)
    End Sub

    Private Sub Group2_Combo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Group2_Combo.SelectedIndexChanged
        Dim group2 As MPEgroup = AppSettings.GroupList(Group2_Combo.SelectedItem)
        Dim presetitem As String

        Preset2_Combo.Items.Clear()
        For Each presetitem In group2.Presets
            Preset2_Combo.Items.Add(presetitem)
        Next
        Preset2_Combo.SelectedItem = Preset2_Combo.Items(0)
    End Sub

    Private Sub lPimpin_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Process.Start("mailto:author@contact.example")
    End Sub

   
    Private Sub cRandom1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cRandom1.CheckedChanged
        If cRandom1.Checked Then
            Group1_Combo.Enabled = False
            Preset1_Combo.Enabled = False
            ' The flag is stored as the text "1.0000" when checked and "0.0000" when unchecked.
            ' Force1_Combo stays enabled while random is on.
            AppSettings.Random1 = "1.0000"
            ' Makes sure a group is chosen, so its presets are filled even though the combos are
            ' now disabled.
            If Group1_Combo.SelectedItem = "" Then
                Group1_Combo.SelectedItem = Group1_Combo.Items(0)
                Force1_Combo.SelectedItem = Force1_Combo.Items(0)
            End If
        Else
            Group1_Combo.Enabled = True
            Preset1_Combo.Enabled = True
            Force1_Combo.Enabled = True
            btn_Edit1.Enabled = True
            AppSettings.Random1 = "0.0000"
        End If
    End Sub

    Private Sub cRandom2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cRandom2.CheckedChanged
        If cRandom2.Checked Then
            Group2_Combo.Enabled = False
            Preset2_Combo.Enabled = False
            AppSettings.Random2 = "1.0000"
            If Group2_Combo.SelectedItem = "" Then
                Group2_Combo.SelectedItem = Group2_Combo.Items(0)
                Force2_Combo.SelectedItem = Force2_Combo.Items(0)
            End If

        Else
            ' Unchecking re-enables every slot 2 control, including ones that
            ' cUseGroup2_CheckedChanged may have disabled.
            Group2_Combo.Enabled = True
            Preset2_Combo.Enabled = True
            Force2_Combo.Enabled = True
            btn_Edit2.Enabled = True
            AppSettings.Random2 = "0.0000"
        End If
    End Sub

    Private Sub btn_About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_About.Click
        AboutBox.ShowDialog()

    End Sub
End Class
