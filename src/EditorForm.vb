Public Class EditorForm

    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        ' Edit2Click, set by the Edit button that opened the editor, tells which effect's preset to save.
        If Edit2Click Then
            Call SavePreset(SYSpath & "\MAYA_PE_PRESETS\" & OptionsForm.Group2_Combo.SelectedItem & "\" & OptionsForm.Preset2_Combo.SelectedItem & ".mel")
        Else
            Call SavePreset(SYSpath & "\MAYA_PE_PRESETS\" & OptionsForm.Group1_Combo.SelectedItem & "\" & OptionsForm.Preset1_Combo.SelectedItem & ".mel")
        End If
        Me.Close()
    End Sub

End Class
