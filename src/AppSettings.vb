''' <summary>
''' One snapshot of Settings.xml: the root element AppSettings holds one element per property.
''' </summary>
Public Class AppSettings
    ' Toggles: "On" or "Off"
    Public Property ScriptPositionTogglePosition As String
    ''' <summary>
    ''' Each property name is also an element name in Settings.xml. The first-start test compares
    ''' those names with this class's properties, so renaming a property changes the file format.
    ''' </summary>
    Public Property AutoTorrentTogglePosition As String
    Public Property AutoHotKeyTogglePosition As String
    Public Property BTTorrentTogglePosition As String
    Public Property KeepassTogglePosition As String
    Public Property TeamspeakTogglePosition As String
    Public Property WinampTogglePosition As String
    Public Property SlaveTogglePosition As String

    ' Paths
    Public Property DLNAServerPath As String
    ''' <summary>
    ''' Adding or removing a property here changes the count of 22 elements that the first-start
    ''' test expects.
    ''' </summary>
    Public Property TeamSpeakClientPath As String
    Public Property TeamSpeakWithoutGuiPath As String
    Public Property WinAmpClientPath As String
    Public Property KeepassClientPath As String
    Public Property AutoHotKeyClientPath As String
    Public Property AutoTorrentClientPath As String
    Public Property BitTorrentClientPath As String
    Public Property BackupPath1 As String
    Public Property BackupPath2 As String
    Public Property BackupPath3 As String
    Public Property BackupPath4 As String
    ''' <summary>
    ''' The value is kept as a plain string with no path check, and the load test reads "/borg" back
    ''' unchanged.
    ''' </summary>
    Public Property BorgSource As String
    Public Property BorgDestination As String
End Class
