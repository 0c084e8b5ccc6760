' Loads the custom Telerik theme package from the styles folder beside the executable and makes it
' the application theme, at most once per process.
Imports System.IO
Imports Telerik.WinControls
Public Module TelerikThemeLoader

    Private _loaded As Boolean = False

    Public Sub LoadThemeOnce()
        If _loaded Then Exit Sub

        Dim themePath As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "styles", "VisualStudio2022Lightbdp.tssp")

        If IO.File.Exists(themePath) Then
            ThemeResolutionService.LoadPackageFile(themePath)
            ThemeResolutionService.ApplicationThemeName = "VisualStudio2022Lightbdp"
            ' Set only on success, so after a missing file each call retries and warns again.
            _loaded = True
        Else
            MessageBox.Show("Theme-Datei wurde nicht gefunden:" & Environment.NewLine & themePath,
                            "Theme fehlt",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Exclamation)
        End If
    End Sub
End Module
