Namespace SongListGenerator
Module modMain
    Friend Const sSupportedExtensions As String = "AAC AIF AIFC AIFF AIFR AVI BIN DAT DIVX FLAC FLV GVI KAR KFN KMA KMF KOK M4A M4P MID MOV MP2 MP2A MP3 MP4 MPG MPEG OGG OTS RA RAM ST3 VOB WAV WAVE WMA WMV ZIP"
    Friend S As String
    Friend X As Long
    Friend Cancelled As Boolean
    Friend CurrentRecord As Long
    Friend dvSongs As DataView
    Friend dtFiles As New dsFiles.FilesDataTable
    Friend sSearchField As String = "Artist"
    Friend sSearchText As String
    Friend colBadFiles As New Collection
    Friend sMoveBadFilesPath As String
    Friend bMoveBadFiles As Boolean = False
    <STAThread()> _
    Friend Sub Main()
        VersionCheck()
        Application.EnableVisualStyles()
        Application.Run(frmMain)
    End Sub

    Friend Sub LoadSettings()
        ' Upgrade settings from a previous version on the first run of this version or build
        If Not My.Settings.SettingsUpgraded Then
            My.Settings.Upgrade()

            ' This gets set to True after your first successful run under this version
            ' or build (first time upgrades are loaded)
            ' This setting is user-scoped, and therefore cannot be transfered from 
            ' a previous version.
            My.Settings.SettingsUpgraded = True
            My.Settings.Save()
        End If

        If System.IO.File.Exists(ConfigPath) And Not My.Settings.OldConfigFileLoaded Then
            LoadOldConfigAndDeleteFile()
        End If
    End Sub


End Module
End Namespace
