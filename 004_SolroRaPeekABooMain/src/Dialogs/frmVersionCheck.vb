Option Strict On

Imports System.Windows.Forms
Imports SolroRa.ControlsV.VDialog
Imports SolroRa.PeekABoo.Data
Imports System.IO

Namespace Dialogs
Partial Public Class frmVersionCheck

    Private strOnLineVersion As String
    Private strRegCode As String
    Private _bUpdateAvailable As Boolean
    Private strUri As String = String.Empty
    Private strInfo As String = String.Empty
    Private _bCancel As Boolean

    Public Sub New()

        MyBase.New()

        InitializeComponent()
    End Sub

    Protected Overrides Sub Finalize()
        Try
            Dispose(False)
        Catch ex As System.Exception
        End Try
    End Sub

    Private Sub Cancel(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) _
            Handles CancelButton.Click

        ' During a download, btnInstall_Click has set the button's caption to this same localized
        ' text, so a click only raises _bCancel for the download loop to poll. In any other state
        ' the click closes the dialog with DialogResult.Cancel.
        If CancelButton.Text = LocalizedResources.GetText123() Then
            _bCancel = True
        Else
            DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Shows the InstallerPath text as the message body. The button is made visible only when
    ''' CheckForUpdates finds a newer version and InstallerPath is non-empty.
    ''' </summary>
    Private Sub btnInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoButton.Click
        VDialog.Show(InstallerPath, LocalizedResources.GetText1119(), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Swaps the dialog into download mode before the download starts. Setting CancelButton.Text
    ''' here is what makes the Cancel handler treat later clicks as a request to cancel the
    ''' download.
    ''' </summary>
    Private Sub btnInstall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstallButton.Click
        InstallButton.Visible = False
        UpdateAvailableLabel.Visible = False
        UpdateDownloadingLabel.Visible = True
        DownloadPercentLabel.Visible = True
        CancelButton.Text = LocalizedResources.GetText123()
        With prgDownload
            .Value = 0
            .Visible = True
            .Style = ProgressBarStyle.Continuous
        End With
        DownloadUpdateFile()
    End Sub

    Private Sub frmVersionCheck_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Showing the form and pumping messages first lets it paint before the synchronous update
        ' check blocks the UI thread.
        Me.Show()
        System.Windows.Forms.Application.DoEvents()
        ' When the caller has already set IsUpdateAvailable, the dialog shows the update labels
        ' and install button from the preset OnLineVersion without contacting the update service.
        If IsUpdateAvailable Then
            UpdateAvailableLabel.Visible = True
            UpdateVersionLabel.Visible = True
            UpdateVersionLabel.Values.ExtraText = String.Format("Your current version: {0}", OnLineVersion)
            InstallButton.Visible = True
        Else
            CheckForUpdates()
        End If
    End Sub

    Public Property OnLineVersion() As String
        Get
            Return Me.strOnLineVersion
        End Get
        Set(ByVal Value As String)
            strOnLineVersion = Value
        End Set
    End Property

    Public Property RegistrationCode() As String
        Get
            Return Me.strRegCode
        End Get
        Set(ByVal Value As String)
            strRegCode = Value
        End Set
    End Property

    Friend Property IsUpdateAvailable() As Boolean
        Get
            Return Me._bUpdateAvailable
        End Get
        Set(ByVal Value As Boolean)
            _bUpdateAvailable = Value
        End Set
    End Property

    Friend Property DownloadUrl() As String
        Get
            Return Me.strUri
        End Get
        Set(ByVal Value As String)
            strUri = Value
        End Set
    End Property

    Friend Property InstallerPath() As String
        Get
            Return Me.strInfo
        End Get
        Set(ByVal Value As String)
            strInfo = Value
        End Set
    End Property

    Friend Sub CheckForUpdates()
        ' The proxy is built from RegistrationCode, so the caller must set that property before
        ' this runs.
        Dim updater As New WSUpdaterProxy(RegistrationCode)
        Dim strNewVersion As String

        Try
            UpdateCheckingLabel.Visible = True
            prgDownload.Visible = True
            prgDownload.Style = ProgressBarStyle.Marquee
            Refresh()
            With updater
                strNewVersion = .GetVersion(DownloadUrl, InstallerPath)
                .Dispose()
            End With

            prgDownload.Value = 20

            ' A reply counts as a version only when it is non-empty and has no "<Error>" marker.
            ' Otherwise the dialog reports that there are no updates. If a reply cannot be parsed
            ' by the Version constructor, it throws, and the Catch hides the form, shows the error
            ' and closes the dialog.
            If strNewVersion.IndexOf("<Error>") = -1 AndAlso strNewVersion.Length > 0 Then
                If New Version(strNewVersion) > My.Application.Info.Version Then
                    UpdateAvailableLabel.Visible = True
                    UpdateVersionLabel.Visible = True
                    UpdateVersionLabel.Values.ExtraText = String.Format("Your current version: {0}", My.Application.Info.Version.ToString)
                    InstallButton.Visible = True
                    If String.IsNullOrEmpty(InstallerPath) = False Then
                        InfoButton.Visible = True
                    End If
                Else
                    NoUpdatesLabel.Visible = True
                End If
                prgDownload.Value = 100
                prgDownload.Refresh()
                prgDownload.Visible = False
                UpdateCheckingLabel.Visible = False
            Else
                UpdateCheckingLabel.Visible = False
                prgDownload.Visible = False
                NoUpdatesLabel.Visible = True
                Exit Sub
            End If

        Catch ex As System.Exception
            Me.Visible = False
            MessageBoxHelper.ShowError(ex, ResourceStrings.DecodeString(118723201))
            Me.Close()
        Finally
            updater = Nothing
        End Try

    End Sub

    Private Sub DownloadUpdateFile()
        Dim Stream As System.IO.Stream = Nothing
        Dim Buff(1023) As Byte
        Dim BytesRead As Integer
        Dim FileSource As System.Net.WebRequest
        Dim FileResponse As System.Net.WebResponse = Nothing
        Dim saveFileName As String
        Dim Saver As System.IO.Stream = Nothing

        ' A random part in the name, so that no one can know or place the file ahead of the download.
        saveFileName = String.Format("{0}\PeekAboo_{1}", System.Environment.GetEnvironmentVariable("TEMP"), Path.GetFileNameWithoutExtension(Path.GetRandomFileName()))

        If DownloadUrl.Length > 0 Then
            Try
            ' Create the Request
            FileSource = System.Net.WebRequest.Create(DownloadUrl)
            FileSource.Proxy = System.Net.WebRequest.DefaultWebProxy
            FileSource.Proxy.Credentials = System.Net.CredentialCache.DefaultCredentials

            ' Get the Response
            FileResponse = FileSource.GetResponse()
            ' The extension is taken from the response URI, which can differ from DownloadUrl
            ' after a redirect. That extension decides how ShellOpen will handle the saved file.
            saveFileName &= Path.GetExtension(FileResponse.ResponseUri.AbsolutePath)

            ' Create a stream to read from the response
            Stream = FileResponse.GetResponseStream

            Dim BytesWritten As Integer
            ' Get the response size
            Dim ByteCount As Integer = CInt(FileResponse.ContentLength)

            prgDownload.Value = 0

            BytesWritten = 0

            Saver = File.Create(saveFileName)

            Do
                  BytesRead = Stream.Read(Buff, 0, 1024)
                  If BytesRead <= 0 Then Exit Do

                  ' Write the part of the file that we downloaded to file.
                  Saver.Write(Buff, 0, BytesRead)

                  ' Count the bytes written
                  BytesWritten += BytesRead

                  ' For example, 256000 of 512000 bytes gives 50. The Maximum check keeps Value
                  ' from going above the progress bar's range.
                  If ByteCount > 0 AndAlso CInt((BytesWritten / ByteCount) * 100) <= prgDownload.Maximum Then
                        prgDownload.Value = CInt((BytesWritten / ByteCount) * 100)
                        DownloadPercentLabel.Text = String.Format(ResourceStrings.DecodeString(118751041), (CInt((BytesWritten / ByteCount) * 100)))
                        prgDownload.Refresh()
                        DownloadPercentLabel.Refresh()
                  End If

                  ' Pumping messages after each 1024-byte chunk lets a Cancel click run and set
                  ' _bCancel, which is checked just below.
                  System.Windows.Forms.Application.DoEvents()

                  ' On cancel, the partial file is closed and deleted. Exit Sub still runs the
                  ' Finally block, which closes the response stream and the response.
                  If _bCancel = True Then
                        Saver.Close()
                        File.Delete(saveFileName)
                        Exit Sub
                  End If
            Loop

            Stream.Close()
            Saver.Close()

            ' The downloaded file is handed to the shell, and then the whole application exits.
            ShellOpen(saveFileName)
            System.Windows.Forms.Application.Exit()
            Catch ex As System.Exception
                VDialog.Show(ex.Message, LocalizedResources.GetText344(), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' These closes also run after the normal closes above and on the cancel path.
                ' Closing a stream that is already closed has no further effect.
                If Stream IsNot Nothing Then Stream.Close()
                If FileResponse IsNot Nothing Then FileResponse.Close()
                If Saver IsNot Nothing Then Saver.Close()
            End Try
        Else
            ' An empty DownloadUrl never issues a request. It only shows this localized error.
            VDialog.Show(String.Format(LocalizedResources.GetText1038(), System.Environment.NewLine), LocalizedResources.GetText344(), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

End Class
End Namespace
