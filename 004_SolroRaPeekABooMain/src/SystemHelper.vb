' Holds shell, registry and path helpers, plus a Browser module that reads the default http
' handler. The registry readers return 0 or an empty string when a key is missing or cannot be
' read, instead of throwing.
#Region "Imports"
Imports Microsoft.Win32

#End Region

Friend Module SystemHelper

    ''' <summary>
    ''' Opens a page or file with the desktop's handler. Mono's shell execute finds xdg-open but does
    ''' not start it; on its Win32Exception the target goes to xdg-open directly, a path with its
    ''' backslashes turned into slashes.
    ''' </summary>
    Sub ShellOpen(ByVal target As String)
        Try
            Process.Start(target)
        Catch ex As System.ComponentModel.Win32Exception
            Process.Start("xdg-open", String.Format("""{0}""", target.Replace("\"c, "/"c)))
        End Try
    End Sub

    ''' <summary>
    ''' A missing key, a missing Version value or any read error leaves the result at 0.
    ''' </summary>
    Function GetMajorVersion() As Integer
        Dim ver As Integer
        Dim sVersion As String
        Try
            Dim RK As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Internet Explorer")
            If RK IsNot Nothing Then
                sVersion = RK.GetValue("Version")
                RK.Close()
            Else
                sVersion = "0"
            End If
            ' Only the first character is parsed, so a Version of "8.0.6001" gives 8.
            Integer.TryParse(sVersion.Substring(0, 1), ver)
        Catch ex As Exception
            sVersion = "0"
        End Try
        Return ver
    End Function


    ''' <summary>
    ''' Returns the default value under App Paths for the given executable name, or an empty string
    ''' when the key is missing or cannot be read.
    ''' </summary>
    Public Function GetRegistryValue(ByVal sApp As String) As String
        Try
            Dim RK As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\" & sApp)
            If RK IsNot Nothing Then
                GetRegistryValue = RK.GetValue(String.Empty)
                RK.Close()
            Else
                GetRegistryValue = String.Empty
            End If
        Catch ex As Exception
            GetRegistryValue = String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Replaces middle path segments with "..." one at a time, starting after the first, until the
    ''' text fits. For "C:\Documents\Projects\notes.txt" with MaxLen 24, one step gives 25
    ''' characters and two give "C:\...\...\notes.txt". Text with fewer than three segments that is
    ''' too long returns an empty string.
    ''' </summary>
    Public Function TruncatePath(ByVal Text As String, ByVal MaxLen As Integer) As String
        Dim s() As String
        Dim i As Integer
        TruncatePath = String.Empty
        If Len(Text) <= MaxLen Then
            Return Text
        End If
        s = Split(Text, "\")
        Dim ub As Integer = UBound(s)
        For i = 1 To ub - 1
            s(i) = "..."
            TruncatePath = Join(s, "\")
            If Len(TruncatePath) <= MaxLen Then
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Rebuilds the path one prefix at a time from the name Dir reports for each prefix. The search
    ''' starts at character 4 to skip the drive root, and the drive letter is put back at the end.
    ''' Any component that Dir cannot find makes the whole result empty.
    ''' </summary>
    Public Function FindMatchingPaths(ByVal sLongPath As String) As String
        Dim sShort As String = String.Empty
        sLongPath &= "\"
        Dim nPos As Integer = InStr(4, sLongPath, "\")
        Do While nPos > 0
            Dim sTmp As String = Dir(Left(sLongPath, nPos - 1), vbArchive Or vbDirectory Or vbHidden Or vbReadOnly)
            If sTmp = String.Empty Then
                Return String.Empty
            End If
            sShort &= "\" & sTmp
            nPos = InStr(nPos + 1, sLongPath, "\")
        Loop
        Dim sPath As String = Left(sLongPath, 2)
        Return (sPath & sShort)
    End Function

End Module

Friend Module Browser

    ''' <summary>
    ''' Returns the file name, without extension, of the program that opens http links, or an empty
    ''' string when the key is missing or cannot be read.
    ''' </summary>
    Function GetSystemDefaultBrowser() As String
        Try
            Dim RK As RegistryKey = Registry.ClassesRoot.OpenSubKey("http\shell\open\command")
            If RK IsNot Nothing Then
                Dim command As String = CStr(RK.GetValue(String.Empty)).Trim
                RK.Close()
                ' For a command like "C:\Some Dir\browser.exe" -- "%1", the text between the first
                ' pair of quotes is taken. An unquoted command is cut at its first space.
                Dim exe As String = If(command.StartsWith(""""), command.Split(""""c)(1), command.Split(" "c)(0))
                Return IO.Path.GetFileNameWithoutExtension(exe)
            End If
        Catch ex As Exception
        End Try
        Return String.Empty
    End Function

End Module
