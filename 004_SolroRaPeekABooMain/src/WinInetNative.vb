Imports System.Runtime.InteropServices
Imports FILETIME = System.Runtime.InteropServices.ComTypes.FILETIME

''' <summary>
''' The WinINet URL-cache calls that read the browser history.
''' </summary>
Friend NotInheritable Class WinInetNative

    ''' <summary>
    ''' INTERNET_CACHE_ENTRY_INFOA up to the last field read; the strings point into the buffer.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Friend Structure CacheEntryInfo
        Public _structSize As Integer
        Public _sourceUrlName As IntPtr
        Public _localFileName As IntPtr
        Public _cacheEntryType As Integer
        Public _useCount As Integer
        Public _hitRate As Integer
        Public _sizeLow As Integer
        Public _sizeHigh As Integer
        Public _lastModifiedTime As FILETIME
        Public _expireTime As FILETIME
        Public _lastAccessTime As FILETIME
    End Structure

    <DllImport("wininet.dll", SetLastError:=True)>
    Friend Shared Function FindFirstUrlCacheGroup(ByVal dwFlags As Integer, ByVal dwFilter As Integer, ByVal lpSearchCondition As IntPtr, ByVal dwSearchCondition As Integer, ByRef lpGroupId As Long, ByVal lpReserved As IntPtr) As IntPtr
    End Function

    <DllImport("wininet.dll", SetLastError:=True, CharSet:=CharSet.Ansi)>
    Friend Shared Function FindFirstUrlCacheEntryA(ByVal lpszUrlSearchPattern As String, ByVal lpFirstCacheEntryInfo As IntPtr, ByRef lpdwFirstCacheEntryInfoBufferSize As Integer) As IntPtr
    End Function

    <DllImport("wininet.dll", SetLastError:=True)>
    Friend Shared Function FindNextUrlCacheEntryA(ByVal hEnumHandle As IntPtr, ByVal lpNextCacheEntryInfo As IntPtr, ByRef lpdwNextCacheEntryInfoBufferSize As Integer) As Boolean
    End Function

    ''' <summary>
    ''' A cache time in local time.
    ''' </summary>
    Friend Shared Function FileTimeToDateTime(ByVal ft As FILETIME) As Date
        Return Date.FromFileTime((CLng(ft.dwHighDateTime) << 32) Or (ft.dwLowDateTime And &HFFFFFFFFL))
    End Function

    Friend Shared Function ConvertFileTimeToTime(ByVal ft As FILETIME) As Date
        Return FileTimeToDateTime(ft)
    End Function
End Class
