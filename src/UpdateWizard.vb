Imports System.ComponentModel
Imports System.Threading
Imports System.Net
Imports System.IO
Imports System.Reflection

Public Class UpdateWizard
    'PROPERTIES
    Private _appName As String
    Private _newVersion As String
    Private _checksum As String
    Private _releaseInfo As String
    Private _link As String

    Private _curVer As AssemblyVersionAttribute
    Private _newVer As AssemblyVersionAttribute
    Private _isNewUpdateAvailable As Boolean = False
    Private _filepath As String

    'Public Application Name Settings
    Public Property ApplicationName As String
        Get
            Return _appName
        End Get
        Set(value As String)
            _appName = value
        End Set
    End Property

    'CONSTRUCTOR
    Public Sub New(ByVal AppName As String, ByVal CurrentVersion As String, ByVal UpdateURLAddress As String)
        'This call is required by the designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
        setAppInfo(AppName, CurrentVersion)
        showpanel_CheckForUpdates()

        'CHECK FOR UPDATES
        Dim argumentTransfer As New List(Of String)
        With argumentTransfer
            .Add(CurrentVersion)
            .Add(UpdateURLAddress)
        End With
        If BackgroundWorker1.IsBusy <> True Then
            'start
            BackgroundWorker1.RunWorkerAsync(argumentTransfer)
        End If

    End Sub

    'On Form Closing
    Private Sub UpdateWizard_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        GC.Collect()
    End Sub
    'On Form Load
    Private Sub UpdateWizard_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Me.Size = New Size(731, 478)
        Me.lblVersion.Text = "Version: " & Application.ProductVersion
    End Sub
    'Set application information
    Private Sub setAppInfo(ByVal AppName As String, ByVal AppPresentVersion As String)
        Me._appName = AppName

        'Set Form Title
        Text = Text.Replace("A.K.A. Windows Modern Apps", AppName)

        'Set application name in control labels
        For Each c As Control In Me.Controls
            If TypeOf c Is Panel Then
                For Each lbl As Control In c.Controls

                    'If the label has a type Label
                    If lbl.GetType() Is GetType(Label) Then
                        'Replace every occurence of A.K.A. Windows Modern Apps with the name of your application
                        lbl.Text = lbl.Text.Replace("A.K.A. Windows Modern Apps", AppName)
                        lbl.Text = lbl.Text.Replace("𝑣∆", AppPresentVersion)

                    End If
                Next
            End If
        Next
    End Sub

    'CHECK FOR UPDATES IN BACKGROUND THREAD
    Private Sub BackgroundWorker1_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        'let's sleep for 3 sec...
        Thread.Sleep(3000)

        'the current version number and the address of the update file
        Dim arguments As List(Of String) = e.Argument

        Dim currentVersion As String = arguments(0)
        Dim rawLine As String = getNewUpdateContent(arguments(1))

        Dim updateInfo() As String = rawLine.Split("`")
        Dim newVersion As String = updateInfo(0)

        Dim newVersionNumber As Version = Nothing
        Dim currentVersionNumber As Version = Nothing
        Dim isNotNewer As Boolean
        If Version.TryParse(newVersion, newVersionNumber) AndAlso Version.TryParse(currentVersion, currentVersionNumber) Then
            isNotNewer = newVersionNumber <= currentVersionNumber
        Else
            isNotNewer = newVersion <= currentVersion
        End If

        If isNotNewer Then
            'No update is availbale
            Me._isNewUpdateAvailable = False
        Else
            'Update is available
            Me._isNewUpdateAvailable = True

            'Update data
            Me._newVersion = newVersion
            Me._releaseInfo = updateInfo(1)
            Me._link = updateInfo(2)

            'set control labels
            For Each ctrl As Control In Me.Controls
                If TypeOf ctrl Is Panel Then
                    For Each lbl As Control In ctrl.Controls
                        'If the label has a type Label
                        If lbl.GetType() Is GetType(Label) Then
                            'Replace every occurence of !newversion with the version number of the newest update
                            Me.Invoke(Sub() lbl.Text = lbl.Text.Replace("!newversion", Me._newVersion))
                        End If
                    Next
                End If
            Next
        End If
    End Sub
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            ShowPanel_Error(e.Error.Message)
        ElseIf Me._isNewUpdateAvailable Then
            showPanel_UpdateAvailable(Me._releaseInfo, Me._link)
        Else
            showPanel_UpdateUnavailable()
        End If
    End Sub

    'PANEL SWITCHING
    'Panel Check form updates
    Private Sub showpanel_CheckForUpdates()
        'Set form title
        lblStatus.Text = "Checking for updates"
        'Set the currently focused panel
        pnlCheckForUpdates.Visible = True
        pnlCheckForUpdates.Location = New Point(173, 67)

        'Hide Other Panels
        pnlUpdateAvailable.Visible = False
        pnlError.Visible = False
        pnlUpdateUnavailable.Visible = False

        'Set button functions
        btnBack.Enabled = False
        btnNext.Visible = False
        btnCancel.Enabled = True
        pnlStartDownload.Visible = False

    End Sub
    'Panel Update unavailable
    Private Sub showPanel_UpdateUnavailable()

        'Set form title
        lblStatus.Text = "No updates available"

        'Set currently focused panel
        pnlUpdateUnavailable.Visible = True
        pnlUpdateUnavailable.Location = New Point(173, 67)

        'Hide others
        pnlUpdateAvailable.Visible = False
        pnlCheckForUpdates.Visible = False
        pnlError.Visible = False

        'Buttons
        btnBack.Enabled = False
        btnNext.Enabled = True
        btnCancel.Enabled = True
        btnCancel.Text = "Exit"
        pnlStartDownload.Visible = False
    End Sub
    'Panel Error Form
    Private Sub ShowPanel_Error(ByVal errString As String)

        'Form title
        lblStatus.Text = "Error"

        pnlError.Visible = True
        pnlError.Location = New Point(173, 67)

        pnlUpdateAvailable.Visible = False
        pnlUpdateUnavailable.Visible = False
        pnlCheckForUpdates.Visible = False
        pnlStartDownload.Visible = False

        btnBack.Enabled = False
        btnNext.Enabled = False
        btnCancel.Enabled = True
        btnCancel.Text = "Exit"

        Me.TextBox1.Text = errString
    End Sub
    'Panel Update Available
    Private Sub showPanel_UpdateAvailable(ByVal releaseInfo As String, ByVal downloadLink As String)

        'Form Title
        lblStatus.Text = "Update Available"

        pnlUpdateAvailable.Visible = True
        pnlUpdateAvailable.Location = New Point(173, 67)


        pnlUpdateUnavailable.Visible = False
        pnlCheckForUpdates.Visible = False
        pnlError.Visible = False

        txtReleaseInfo.Text = releaseInfo

        btnBack.Enabled = False
        btnNext.Enabled = True
        btnNext.Visible = True
        btnNext.Text = "Start"
        btnCancel.Enabled = True
        pnlStartDownload.Visible = False

    End Sub
    'PANEL START DOWNLOAD
    Private Sub showPanel_StartDownload()
        'Variable for appdataPath\APP\
        Dim fullAppDataPath As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\" + _appName + "\"
        'Variable for the name of the new version
        Dim newupdateversionname As String = _appName.Replace(" ", String.Empty) + "-" + _newVersion.Replace(".", String.Empty)
        'Variable for the download target inside appdataPath\APP\
        Dim fullappDataPath_newversion As String = fullAppDataPath + newupdateversionname

        'Set the path to global vars
        Me._filepath = fullappDataPath_newversion

        If Not Directory.Exists(fullAppDataPath) Then
            'create folder APPDATA\APP
            Directory.CreateDirectory(fullAppDataPath)
        End If

        'Form title
        lblStatus.Text = "Downloading updated information..."

        'Display the downloading panel
        pnlStartDownload.Visible = True
        pnlStartDownload.Location = New Point(173, 67)

        pnlUpdateAvailable.Visible = False
        pnlCheckForUpdates.Visible = False
        pnlError.Visible = False
        pnlUpdateUnavailable.Visible = False

        btnBack.Enabled = False
        btnNext.Enabled = True
        btnCancel.Enabled = True
        btnNext.Text = "Exit"

        'Download Installer
        Try
            ' Start Downloading
            Dim client As New Net.WebClient
            AddHandler client.DownloadProgressChanged, AddressOf Client_DownloadProgressChanged
            AddHandler client.DownloadFileCompleted, AddressOf Client_DownloadFileCompleted
            client.DownloadFileAsync(New Uri(_link), fullappDataPath_newversion)
            Me.lblDownloadStatus.Text = "Downloading please wait..."
        Catch ex As Exception
            ShowPanel_Error(ex.Message)
        End Try
    End Sub


    'DOWNLOAD UPDATE RELATED
    'Read the update information from the given address
    Private Function getNewUpdateContent(ByVal url As String) As String
        'read the raw file; a failure reaches RunWorkerCompleted, which shows it
        Using req As New WebClient, reader As New StreamReader(req.OpenRead(url))
            Return reader.ReadToEnd
        End Using
    End Function

    'Download Progress
    'Value changed
    Private Sub Client_DownloadProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs)
        Dim bytesIn As Double = e.BytesReceived
        Dim totalBytes As Double = e.TotalBytesToReceive
        Dim percentage As Double = bytesIn / totalBytes * 100
        If totalBytes > 0 Then Me.ProgressBar2.Value = CInt(Math.Truncate(percentage))
    End Sub
    'Finished DOwnload
    Private Sub Client_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
        If e.Error IsNot Nothing Then
            ShowPanel_Error(e.Error.Message)
            Return
        End If
        Me.lblDownloadStatus.Text = "Download finished."
        Try
            Process.Start(_filepath)
            Me.Close()
        Catch ex As Exception
            ShowPanel_Error(ex.Message)
        End Try
    End Sub

    Private Sub Panel3_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel3.Paint

    End Sub

    'BUTTON CLICK FUNCTIONS
    'Cancel Button
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    'Next Button
    Private Sub btnNext_Click(sender As System.Object, e As System.EventArgs) Handles btnNext.Click
        If Me.btnNext.Text = "Exit" Then
            Me.Close()
        ElseIf Me.btnNext.Text = "Start" Then
            'start function
            showPanel_StartDownload()
        End If
    End Sub
    'Back button
    Private Sub btnBack_Click(sender As System.Object, e As System.EventArgs)

    End Sub
    '------------------------------------------------
    'Show or hide release links
    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            txtReleaseInfo.Visible = True
        Else
            txtReleaseInfo.Visible = False
        End If
    End Sub

End Class
