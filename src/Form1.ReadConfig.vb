' Deserializes Settings.xml into an AppSettings object, then copies its toggle positions into the
' drop-down selections and its paths into the text boxes. Each control reference that is Nothing
' is skipped. The button click is the entry point; it runs the load and swallows any exception. A
' missing or unreadable file therefore leaves every control unchanged, because the file is read
' before any control is touched.
Partial Public Class Form1

    Private Sub LoadConfig()
        ' The file is read and deserialized first, so a failure here throws before any control has
        ' been changed.
        Dim settings = LoadAppSettings()
        ' Apply toggle defaults
        If Not ddlScriptPosition Is Nothing Then ddlScriptPosition.SelectedItem = settings.ScriptPositionTogglePosition
        If Not ddlAutoTorrent Is Nothing Then ddlAutoTorrent.SelectedItem = settings.AutoTorrentTogglePosition
        If Not ddlAutoHotKey Is Nothing Then ddlAutoHotKey.SelectedItem = settings.AutoHotKeyTogglePosition
        If Not ddlBTTorrent Is Nothing Then ddlBTTorrent.SelectedItem = settings.BTTorrentTogglePosition
        If Not ddlKeepass Is Nothing Then ddlKeepass.SelectedItem = settings.KeepassTogglePosition
        If Not ddlTeamspeak Is Nothing Then ddlTeamspeak.SelectedItem = settings.TeamspeakTogglePosition
        If Not ddlWinamp Is Nothing Then ddlWinamp.SelectedItem = settings.WinampTogglePosition
        If Not ddlScriptPosition Is Nothing Then ddlScriptPosition.SelectedItem = settings.ScriptPositionTogglePosition
        If Not ddlSlaveActivate Is Nothing Then ddlSlaveActivate.SelectedItem = settings.SlaveTogglePosition

        ' Apply paths
        If Not tb_DLNAExe Is Nothing Then tb_DLNAExe.Text = settings.DLNAServerPath
        If Not tb_TSClientExe Is Nothing Then tb_TSClientExe.Text = settings.TeamSpeakClientPath
        If Not tb_TSSpeakwithoutUi Is Nothing Then tb_TSSpeakwithoutUi.Text = settings.TeamSpeakWithoutGuiPath
        If Not tb_WinampExe Is Nothing Then tb_WinampExe.Text = settings.WinAmpClientPath
        If Not tbKeepassPath Is Nothing Then tbKeepassPath.Text = settings.KeepassClientPath
        If Not tbAutoHotKeyPath Is Nothing Then tbAutoHotKeyPath.Text = settings.AutoHotKeyClientPath
        If Not tbAutoTorrentPath Is Nothing Then tbAutoTorrentPath.Text = settings.AutoTorrentClientPath
        If Not tbBTTorrentPath Is Nothing Then tbBTTorrentPath.Text = settings.BitTorrentClientPath
        If Not tbKeepassPath Is Nothing Then tbKeepassPath.Text = settings.KeepassClientPath

        ' Apply backup paths
        If Not tbBackupDir1 Is Nothing Then tbBackupDir1.Text = settings.BackupPath1
        If Not tbBackupDir2 Is Nothing Then tbBackupDir2.Text = settings.BackupPath2
        If Not tbBackupDir3 Is Nothing Then tbBackupDir3.Text = settings.BackupPath3
        If Not tbBackupDir4 Is Nothing Then tbBackupDir4.Text = settings.BackupPath4

        ' Apply folders
        If Not tb_BorgFoldersSrc Is Nothing Then tb_BorgFoldersSrc.Text = settings.BorgSource
        If Not tb_BorgFoldersDest Is Nothing Then tb_BorgFoldersDest.Text = settings.BorgDestination
    End Sub

    ''' <summary>
    ''' Reads Settings.xml from the current folder, the same relative path that Form1_Load looks for.
    ''' </summary>
    Private Function LoadAppSettings() As AppSettings
        ' The relative name resolves against the process's current working directory, not
        ' necessarily the executable's folder. The Using block disposes the reader whether the
        ' Return succeeds or deserialization throws.
        Using reader As New StreamReader("Settings.xml")
            ' XmlSerializer expects an AppSettings root element. Any property element absent from
            ' the file keeps the value the AppSettings constructor gives it.
            Return CType(New XmlSerializer(GetType(AppSettings)).Deserialize(reader), AppSettings)
        End Using
    End Function

    Private Sub btnLoadConfig_Click(sender As Object, e As EventArgs) Handles btnLoadConfig.Click

        ' Errors from opening or parsing the file, such as a missing file or malformed XML, are
        ' caught here and ignored without telling the user.
        Try
            LoadConfig()
        Catch ex As Exception

        End Try
    End Sub


End Class
