Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckDuplicateApp()
        GetSprache()
        mnuPresets.Text = lng_presets
        LadePresetsMenus()
    End Sub
End Class
