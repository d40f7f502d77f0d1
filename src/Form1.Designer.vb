<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ddlScriptPosition, ddlAutoTorrent, ddlAutoHotKey, ddlBTTorrent, ddlKeepass, ddlTeamspeak, ddlWinamp, ddlSlaveActivate As New ComboBox
    Friend WithEvents tb_DLNAExe, tb_TSClientExe, tb_TSSpeakwithoutUi, tb_WinampExe, tbKeepassPath, tbAutoHotKeyPath, tbAutoTorrentPath, tbBTTorrentPath As New TextBox
    Friend WithEvents tbBackupDir1, tbBackupDir2, tbBackupDir3, tbBackupDir4, tb_BorgFoldersSrc, tb_BorgFoldersDest As New TextBox
    Friend WithEvents btnLoadConfig As New Button
    Friend WithEvents tlpSettings As New TableLayoutPanel

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tlpSettings.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpSettings: a label beside each control
        '
        Dim labels() As String = {"Script position", "AutoTorrent", "AutoHotKey", "BitTorrent", "Keepass", "TeamSpeak", "Winamp", "Slave", _
            "DLNA server", "TeamSpeak client", "TeamSpeak without UI", "Winamp path", "Keepass path", "AutoHotKey path", "AutoTorrent path", "BitTorrent path", _
            "Backup 1", "Backup 2", "Backup 3", "Backup 4", "Borg source", "Borg destination", ""}
        Dim fields() As Control = {Me.ddlScriptPosition, Me.ddlAutoTorrent, Me.ddlAutoHotKey, Me.ddlBTTorrent, Me.ddlKeepass, Me.ddlTeamspeak, Me.ddlWinamp, Me.ddlSlaveActivate, _
            Me.tb_DLNAExe, Me.tb_TSClientExe, Me.tb_TSSpeakwithoutUi, Me.tb_WinampExe, Me.tbKeepassPath, Me.tbAutoHotKeyPath, Me.tbAutoTorrentPath, Me.tbBTTorrentPath, _
            Me.tbBackupDir1, Me.tbBackupDir2, Me.tbBackupDir3, Me.tbBackupDir4, Me.tb_BorgFoldersSrc, Me.tb_BorgFoldersDest, Me.btnLoadConfig}
        Me.tlpSettings.ColumnCount = 2
        Me.tlpSettings.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
        Me.tlpSettings.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0!))
        Me.tlpSettings.Dock = DockStyle.Fill
        For i As Integer = 0 To fields.Length - 1
            If TypeOf fields(i) Is ComboBox Then CType(fields(i), ComboBox).Items.AddRange(New Object() {"On", "Off"})
            If Not TypeOf fields(i) Is Button Then fields(i).Dock = DockStyle.Fill
            Me.tlpSettings.Controls.Add(New Label With {.Text = labels(i), .AutoSize = True, .Anchor = AnchorStyles.Left}, 0, i)
            Me.tlpSettings.Controls.Add(fields(i), 1, i)
        Next
        '
        'btnLoadConfig
        '
        Me.btnLoadConfig.AutoSize = True
        Me.btnLoadConfig.Text = "Load Config"
        '
        'Form1
        '
        Me.ClientSize = New System.Drawing.Size(560, 640)
        Me.Controls.Add(Me.tlpSettings)
        Me.Text = "Settings"
        Me.tlpSettings.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

End Class
