Imports System.IO
Imports System.IO.File
Imports System.Management
Imports System.Xml.XPath
Imports System.Runtime.InteropServices
Imports System.Net.NetworkInformation

Partial Public Class Form1
    Dim xElement As XElement

#Region "Keepass"


#End Region


    'Beginning of Form1

#Region "New Form Load"

    Public Sub New()
        InitializeComponent()
    End Sub


    Private Sub Form1_Load(sender As System.Object, _
            e As System.EventArgs) Handles Me.Load
        ' The relative path resolves against the current working directory, which may not be the
        ' program folder. File.Exists returns False rather than throwing on a bad path.
        Try
            'Check to see if XML file exists.
            Dim xmlFileExists As Boolean = File.Exists("Settings.xml")
            If Not xmlFileExists Then xmlCreate()

        Catch ex As Exception

        End Try
    End Sub
#End Region

    ' Writes Settings.xml with every setting as an empty element, in the form LoadAppSettings reads.
    Sub xmlCreate()
        xElement = New XElement("AppSettings", From p In GetType(AppSettings).GetProperties() Select New XElement(p.Name))
        xElement.Save("Settings.xml")
    End Sub
#Region "Keepass"


#End Region


    'Beginning of Form1
#Region "Browse Buttons for Apps"

#Region "DLNA Server"

#End Region

#End Region

#Region "Reading Files from Browse Buttons and Validating with Regular Expressions"


#End Region

End Class
