Imports System.IO

''' <summary>
''' What every favorite has: its name, its address and the folder its files are kept under.
''' </summary>
<Serializable()> Public Class FavoriteBase
    Private m_name As String
    Private m_url As String
    Private m_baseFileDirectory As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)

    Public SearchMatchCount As Integer

    Public Property Name() As String
        Get
            Return m_name
        End Get
        Set(ByVal Value As String)
            m_name = Value
        End Set
    End Property

    Public Property URL() As String
        Get
            Return m_url
        End Get
        Set(ByVal Value As String)
            m_url = Value
        End Set
    End Property

    Public Overridable Property BaseFileDirectory() As String
        Get
            Return m_baseFileDirectory
        End Get
        Set(ByVal Value As String)
            m_baseFileDirectory = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads an Internet shortcut: Name is given (the file name without extension), URL is the
    ''' first URL= line of its [InternetShortcut] section. A file without one is not a favorite
    ''' and is refused with an InvalidDataException. Path is the folder the file lies in.
    ''' </summary>
    Protected Sub URLReadFile(ByVal FileName As String, ByVal Name As String, ByVal Path As String)
        Dim inShortcut As Boolean
        For Each line As String In File.ReadAllLines(FileName)
            line = line.Trim
            If line.StartsWith("[") Then
                inShortcut = String.Equals(line, "[InternetShortcut]", StringComparison.OrdinalIgnoreCase)
            ElseIf inShortcut AndAlso line.StartsWith("URL=", StringComparison.OrdinalIgnoreCase) Then
                m_name = Name
                m_url = line.Substring(4)
                Return
            End If
        Next
        Throw New InvalidDataException(String.Format("{0} is not an Internet shortcut.", FileName))
    End Sub
End Class
