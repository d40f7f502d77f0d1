Imports System.IO
Imports Application_Manager_Net2
Imports Xunit

' Each test shows Form1 as the program does, in a temporary current folder of its own.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' The field initializer runs before the constructor body, so it records the runner's folder
    ''' before New switches away from it.
    ''' </summary>
    Private ReadOnly oldFolder As String = Environment.CurrentDirectory

    Public Sub New()
        ' A random name under the temp folder gives each test an empty folder, so Settings.xml
        ' exists only once a test or the form writes it.
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.CurrentDirectory = oldFolder
    End Sub

    <Fact>
    Public Sub LoadConfigShowsTheValuesOfSettingsXml()
        File.WriteAllText("Settings.xml", "<AppSettings><KeepassTogglePosition>On</KeepassTogglePosition><WinampTogglePosition>Off</WinampTogglePosition>" &
            "<DLNAServerPath>C:\dlna.exe</DLNAServerPath><BitTorrentClientPath>C:\bt.exe</BitTorrentClientPath><BackupPath4>D:\b4</BackupPath4><BorgDestination>/borg</BorgDestination></AppSettings>")
        Using form As New Form1
            ' Show comes before the click because PerformClick raises Click only when the button
            ' can be selected, which requires it to be visible.
            form.Show()
            form.btnLoadConfig.PerformClick()
            Assert.Equal("On", form.ddlKeepass.SelectedItem)
            Assert.Equal("Off", form.ddlWinamp.SelectedItem)
            Assert.Equal("C:\dlna.exe", form.tb_DLNAExe.Text)
            Assert.Equal("C:\bt.exe", form.tbBTTorrentPath.Text)
            Assert.Equal("D:\b4", form.tbBackupDir4.Text)
            Assert.Equal("/borg", form.tb_BorgFoldersDest.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LoadConfigKeepsTheScreenWhenSettingsXmlIsMalformed()
        ' The XML breaks off after one element, so it cannot be parsed, and the values set below
        ' must survive the load.
        File.WriteAllText("Settings.xml", "<AppSettings><DLNAServerPath>C:\dlna.exe")
        Using form As New Form1
            form.Show()
            form.ddlKeepass.SelectedItem = "Off"
            form.tb_DLNAExe.Text = "kept"
            form.btnLoadConfig.PerformClick()
            Assert.Equal("Off", form.ddlKeepass.SelectedItem)
            Assert.Equal("kept", form.tb_DLNAExe.Text)
        End Using
    End Sub

    <Fact>
    Public Sub FirstStartWritesSettingsXmlThatLoadConfigReads()
        Using form As New Form1
            form.Show()
            ' Nothing was written before Show, so this file is the one written at first start.
            Dim names = XElement.Load("Settings.xml").Elements().Select(Function(e) e.Name.LocalName)
            Assert.Equal(GetType(AppSettings).GetProperties().Select(Function(p) p.Name).OrderBy(Function(n) n), names.OrderBy(Function(n) n))
            Assert.Equal(22, names.Count())
            form.tb_DLNAExe.Text = "old"
            form.btnLoadConfig.PerformClick()
            ' DLNAServerPath in that file loads as empty text and replaces "old".
            Assert.Equal("", form.tb_DLNAExe.Text)
        End Using
    End Sub

End Class
