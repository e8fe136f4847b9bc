Namespace My
    Partial Friend NotInheritable Class MySettings
        ' Mono saves a collection setting that still holds its default value as empty, even after
        ' items were added to it; one that was assigned is saved whole.
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            Me.selectedPlaylistNames = Me.selectedPlaylistNames
            Me.selectedPlaylistFormats = Me.selectedPlaylistFormats
            Me.selectedSongPlaylistNames = Me.selectedSongPlaylistNames
        End Sub
    End Class
End Namespace
