Imports System.Net
Imports System.IO
Public Class AutoUpdates
    ''' <summary>
    ''' Installer address for the newer version; it is set only when the published version is higher
    ''' than the running one.
    ''' </summary>
    Public UrlDownload As String
    ''' <summary>
    ''' Full published version, read from the second line of the downloaded file; it is kept even
    ''' when no update is offered.
    ''' </summary>
    Public LongVersion As Version
    ''' <summary>
    ''' Starts as the release-notes folder and is replaced by the page for the newer short version
    ''' when one is found.
    ''' </summary>
    Public relNotesPath As String = "http://www.belnenor.example/storage/updates/relNote/"
    ''' <summary>
    ''' Short Major.Minor form of the newer version, set only by the parameterless check.
    ''' </summary>
    Public versioneInternet As String

    ''' <summary>
    ''' Silent check used at load: it downloads the version file, compares it with the running
    ''' version and shows the form only when a newer release exists, with no message when none does.
    ''' </summary>
    Public Sub DownloadVersion()
        If My.Computer.Network.IsAvailable Then
            Dim downloader As New System.Net.WebClient

            Try
                ' Only errors raised while starting the download reach this Catch, because the
                ' transfer itself runs asynchronously.
                downloader.DownloadFileAsync(New Uri("http://www.belnenor.example/storage/updates/garrotor.txt"), Application.CommonAppDataPath & "\" & "garrotor.txt")
            Catch ex As Exception

                Exit Sub

            End Try
            ' Under Mono the download's own steps wait in this thread's message queue.
            Do While downloader.IsBusy
                Application.DoEvents()
            Loop

            ' lines(3) holds up to four lines; only the second, at index 1, is used as the version
            ' string.
            Dim lines(3) As String
            Dim lineCount As Integer = 0
            Dim sr As StreamReader
            sr = New StreamReader(Application.CommonAppDataPath & "\" & "garrotor.txt")

            Do While sr.Peek <> -1 AndAlso lineCount < lines.Length

                lines(lineCount) = sr.ReadLine
                lineCount += 1
            Loop
            sr.Close()

            ' A file with fewer than two lines leaves lines(1) as Nothing, and a badly formatted
            ' line fails here; these exceptions propagate to the caller.
            Dim webVersion As New Version(lines(1))
            Dim shortVersion As String = webVersion.Major.ToString & "." & webVersion.Minor.ToString
            LongVersion = webVersion
            If My.Application.Info.Version < webVersion Then
                UrlDownload = "http://www.belnenor.example/storage/updates/GarroTor/GarroTor_" & shortVersion & ".exe"

                Me.LabelwebVersion.Text = shortVersion
                relNotesPath = "http://www.belnenor.example/storage/updates/relNote/GarroTor_" & shortVersion & ".html"
                versioneInternet = shortVersion


                WebUpdate.Navigate(New Uri(relNotesPath))

                ' Stores the running version, not the published one.
                My.Settings.GaltavoVersion = My.Application.Info.Version.ToString
                ButtonUpdate.Enabled = True
                ' A check that started with the form hidden opens it only here, when an update is
                ' available.
                If Not Me.Visible Then Me.Show()
            Else

                ButtonUpdate.Enabled = False

            End If


        Else
            ButtonUpdate.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Interactive check that does the same download and comparison as the parameterless one. It
    ''' shows a message in Italian or English, chosen by the current culture, when the download
    ''' fails or no update exists. It also deletes the version file once a newer version is found.
    ''' </summary>
    Public Sub DownloadVersion(ByVal lanciato As Boolean)
        If My.Computer.Network.IsAvailable Then
            Dim downloader As New System.Net.WebClient
            ' Set by the completion handler; while it is Nothing the download is still running.
            Dim fine As System.ComponentModel.AsyncCompletedEventArgs = Nothing
            AddHandler downloader.DownloadFileCompleted, Sub(o, completato) fine = completato

            Try
                downloader.DownloadFileAsync(New Uri("http://www.belnenor.example/storage/updates/garrotor.txt"), Application.CommonAppDataPath & "\" & "garrotor.txt")
                ' Under Mono the download's own steps wait in this thread's message queue. A
                ' download that fails on its way is reported as one that cannot start.
                Do While fine Is Nothing
                    Application.DoEvents()
                Loop
                If fine.Error IsNot Nothing Then Throw fine.Error
            Catch ex As Exception
                Dim msg As String = ""
                If Globalization.CultureInfo.CurrentCulture.TwoLetterISOLanguageName = "it" Then
                    msg = "Non posso scaricare l'aggiornamento. Verifica la tua connessione a Internet."
                Else
                    msg = "Cannot download the update. Please verify your Internet Connection."

                End If
                MsgBox(msg)
                Exit Sub

            End Try

            Dim lines(3) As String
            Dim lineCount As Integer = 0
            Dim sr As StreamReader
            sr = New StreamReader(Application.CommonAppDataPath & "\" & "garrotor.txt")

            Do While sr.Peek <> -1 AndAlso lineCount < lines.Length

                lines(lineCount) = sr.ReadLine
                lineCount += 1
            Loop
            sr.Close()

            Dim webVersion As New Version(lines(1))
            Dim shortVersion As String = webVersion.Major.ToString & "." & webVersion.Minor.ToString
            LongVersion = webVersion
            If My.Application.Info.Version < webVersion Then
                UrlDownload = "http://www.belnenor.example/storage/updates/GarroTor/GarroTor_" & shortVersion & ".exe"
                ' The cached version file is removed only on this path; the no-update branch
                ' leaves it in place.
                Kill(Application.CommonAppDataPath & "\" & "garrotor.txt")
                Me.LabelwebVersion.Text = shortVersion
                relNotesPath = "http://www.belnenor.example/storage/updates/relNote/GarroTor_" & shortVersion & ".html"
                My.Settings.GaltavoVersion = My.Application.Info.Version.ToString
                ButtonUpdate.Enabled = True

                WebUpdate.Navigate(New Uri(relNotesPath))
                If Not Me.Visible Then Me.Show()
            Else

                ButtonUpdate.Enabled = False
                Dim msg As String = ""
                If Globalization.CultureInfo.CurrentCulture.TwoLetterISOLanguageName = "it" Then
                    msg = "Nessuna nuova versione disponibile."
                Else
                    msg = "No new version available."

                End If
                MsgBox(msg, MsgBoxStyle.Exclamation)
            End If


        Else
            ButtonUpdate.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Any exception from the silent check, such as a missing or malformed version line, is
    ''' discarded so the form still loads.
    ''' </summary>
    Private Sub AutoUpdates_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            DownloadVersion()
        Catch ex As Exception

        End Try
    End Sub
    Public WithEvents wc As New System.Net.WebClient
    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        Dim sito As String = "http://belnenor.example/en/software/garrotor/"
        If My.Computer.Network.IsAvailable Then


            Try

                Dim Registro As Microsoft.Win32.RegistryKey
                Dim RegPerc As String

                ' The first lookup passes a path that already names the hive; when it returns
                ' Nothing, the relative path under ClassesRoot is tried.
                Registro = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("HKEY_CLASSES_ROOT\http\shell\open\command")
                If Registro Is Nothing Then
                    Registro = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("http\shell\open\command")

                End If
                RegPerc = ""
                ' The key's default value is the open command; a missing key or value raises an
                ' exception that leads to the fallback browser.
                Dim commandParts() As String = DirectCast(Registro.GetValue(Nothing), String).Split("\"c)

                ' Example: for a command ending in \Browser\browser.exe" "%1", the matching
                ' segment is split at its first dot and RegPerc becomes "browser.exe"; a later
                ' matching segment overwrites an earlier one.
                For Each s As String In commandParts
                    If s.Contains(".exe") Then
                        Dim fileNameParts() As String = s.Split("."c)
                        RegPerc = fileNameParts(0) & ".exe"
                    End If

                Next
                ' Opens the product page rather than the installer address stored in UrlDownload.
                System.Diagnostics.Process.Start(RegPerc, sito)

            Catch ex As Exception

                ' Any failure above, including an empty RegPerc, is handled by starting the fixed
                ' browser executable with the same page.
                System.Diagnostics.Process.Start("iexplore.exe", sito)

            End Try

            ' The form closes only when the network was available; otherwise the click does
            ' nothing.
            Me.Close()
        End If
    End Sub

    Private Sub onComplete(ByVal sender As Object, ByVal e As System.EventArgs) Handles wc.DownloadFileCompleted
    End Sub

    Private Sub ButtonCan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCan.Click
        Me.Close()
    End Sub
End Class
