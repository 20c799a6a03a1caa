''' <summary>
''' Sets up the main form's menus when it loads: it checks for a duplicate instance, loads the
''' language texts, and fills the preset menus. The autostart item toggles the registry autorun
''' entry.
''' </summary>
Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckDuplicateApp()
        GetSprache()
        mnuPresets.Text = lng_presets
        mnuSettings.Text = lng_settings
        mnuAutostart.Text = lng_autostart
        mnuAutostart.Checked = (IsAutorun() = 1)
        LadePresetsMenus()
    End Sub

    Private Sub mnuAutostart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAutostart.Click
        If IsAutorun() = 1 Then
            RemoveAutorun()
        Else
            AddToAutorun()
        End If
        ' Reading IsAutorun again makes the check mark show the stored state, not an assumed
        ' toggle.
        mnuAutostart.Checked = (IsAutorun() = 1)
    End Sub
End Class
