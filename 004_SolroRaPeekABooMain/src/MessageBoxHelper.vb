Imports System.IO
Imports System.Text.RegularExpressions
Imports ComponentFactory.Krypton.Toolkit
Imports SolroRa.PeekABoo.Common.Classes.Settings

''' <summary>
''' Messages, the event log and the small conversions that every window uses. A class, so its
''' members do not hide others of the same name.
''' </summary>
Friend NotInheritable Class MessageBoxHelper
    Private Shared ReadOnly LogLock As New Object
    Private Shared m_Progress As Integer

    ''' <summary>
    ''' Appends date|time|kind|text to the day's event log in the program's data folder, where the
    ''' log viewer and the purge look.
    ''' </summary>
    Friend Shared Sub WriteLog(ByVal kind As String, ByVal text As String)
        Dim folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), My.Application.Info.ProductName)
        Dim line As String = String.Join("|", Now.ToString("yyyy-MM-dd"), Now.ToString("HH:mm:ss"), kind, Regex.Replace(text, "[|""\r\n]+", " "))
        SyncLock LogLock
            Directory.CreateDirectory(folder)
            File.AppendAllText(Path.Combine(folder, ApplicationSettings.LogFileName & Now.ToString("yyyyMMdd") & ".log"), line & Environment.NewLine)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Logs the message as an error; showBox also shows it to the user.
    ''' </summary>
    Friend Shared Sub ShowMessage(ByVal text As String, ByVal title As String, ByVal showBox As Boolean)
        WriteLog("ERROR", title & ": " & text)
        If showBox Then KryptonMessageBox.Show(text, title, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Friend Shared Sub Alert(ByVal text As String, ByVal title As String, ByVal showBox As Boolean)
        ShowMessage(text, title, showBox)
    End Sub

    Friend Shared Sub ErrorLogDebug(ByVal text As String, ByVal title As String, ByVal showBox As Boolean)
        ShowMessage(text, title, showBox)
    End Sub

    Friend Shared Sub ShowError(ByVal ex As Exception, ByVal title As String)
        ShowMessage(ex.Message, title, True)
    End Sub

    Friend Shared Sub LogEntry(ByVal ex As Exception)
        WriteLog("ERROR", ex.ToString())
    End Sub

    ''' <summary>
    ''' Text of a Tag or any other value; Nothing gives an empty string.
    ''' </summary>
    Friend Shared Function ToSafeString(ByVal value As Object) As String
        Return Convert.ToString(value)
    End Function

    Friend Shared Function ToText(ByVal value As Object) As String
        Return ToSafeString(value)
    End Function

    Friend Shared Function ObjectToString(ByVal value As Object) As String
        Return ToSafeString(value)
    End Function

    Friend Shared Function ObjectToString(ByVal lastRun As Date, ByVal prefix As String, ByVal never As String, ByVal format As String) As String
        Return FormatBookmarkLastCheckedTooltip(lastRun, prefix, never, format)
    End Function

    Friend Shared Function Describe(ByVal value As Object) As String
        Return ToSafeString(value)
    End Function

    Friend Shared Function GetTag(ByVal value As Object) As String
        Return ToSafeString(value)
    End Function

    Friend Shared Function IsValidEmail(ByVal address As String) As Boolean
        Return address IsNot Nothing AndAlso Regex.IsMatch(address, SolroRa.PeekABoo.Resources.Resources.EmailAddressRegEx)
    End Function

    ''' <summary>
    ''' An imported address comes back without surrounding spaces.
    ''' </summary>
    Friend Shared Function TrimJavascriptURL(ByVal url As String) As String
        Return url.Trim()
    End Function

    ''' <summary>
    ''' "never" when the check has not run yet (Date.MinValue), else the prefix and the time.
    ''' </summary>
    Friend Shared Function FormatBookmarkLastCheckedTooltip(ByVal lastRun As Date, ByVal prefix As String, ByVal never As String, ByVal format As String) As String
        If lastRun = Date.MinValue Then Return never
        Return prefix & lastRun.ToString(format)
    End Function

    Friend Shared Sub IncrementProgress(ByVal amount As Integer)
        System.Threading.Interlocked.Add(m_Progress, amount)
    End Sub
End Class
