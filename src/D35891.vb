''' <summary>
''' Main window. Each write box holds one register value as two hex digits; the Advanced Settings
''' dialog reads and rewrites single bits of them through this form's default instance.
''' </summary>
Public Class D35891
    Shared Sub Main()
        ' The default instance, since that is the one AdvancedSettingsForm writes to.
        Application.Run(D35891)
    End Sub

    Private Sub cmdAdvancedSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdvancedSettings.Click
        ' The default instance, so a dialog hidden by its OK button comes back as it was left.
        AdvancedSettingsForm.Show()
    End Sub
End Class
