' A SettingsProvider that keeps settings in one XML file beside the executable, named from
' ApplicationName plus a fixed resource suffix. The document is loaded on first use and cached in
' m_SettingsXml. GetPropertyValues reads each setting's text from it, and SetPropertyValues writes
' every value into it, then saves the whole file. Settings carrying SettingsManageabilityAttribute
' are found by a path prefix plus their name. The others also have the computer name in their
' path, so each machine keeps its own values in the shared file.
Imports System.Collections.Specialized
Imports System.Configuration
Imports System.IO
Imports System.Xml

Public NotInheritable Class XmlSettingsProvider
    Inherits SettingsProvider

    Private m_SettingsXml As XmlDocument

    Public Sub New()
        m_SettingsXml = Nothing
    End Sub

    Public Overrides Sub Initialize(name As String, col As NameValueCollection)
        ' The name passed in is ignored; the base is initialized with ApplicationName instead.
        MyBase.Initialize(Me.ApplicationName, col)
    End Sub

    Public Overrides Property ApplicationName() As String
        Get
            ' Assignments to this property are discarded, so the name always comes from the
            ' running application.
            If Application.ProductName.Trim().Length > 0 Then
                Return Application.ProductName
            End If
            Dim fi As New FileInfo(Application.ExecutablePath)
            ' A blank product name falls back to the executable's file name without its extension:
            ' a path ending in Tool.exe gives Tool.
            Return fi.Name.Substring(0, fi.Name.Length - fi.Extension.Length)
        End Get
        Set(value As String)
        End Set
    End Property

    Public Function GetAppSettingsPath() As String
        Dim fi As New FileInfo(Application.ExecutablePath)
        ' The settings file lives in the executable's own folder, so saving needs write access
        ' there.
        Return fi.DirectoryName
    End Function

    Public Function GetSettingsFileName() As String
        Return ApplicationName & StringResources.GetString(910711680)
    End Function

    Public Overrides Sub SetPropertyValues(context As SettingsContext, propvals As SettingsPropertyValueCollection)
        ' Every value is written, changed or not, and then a single save follows.
        For Each propval As SettingsPropertyValue In propvals
            SetValue(propval)
        Next

        ' Save errors are passed on to the caller, so it knows the changed values were not stored.
        Try
            ' The whole cached document is written back, including the sections of other computers
            ' read from the file.
            GetSettingsXml().Save(Path.Combine(GetAppSettingsPath(), GetSettingsFileName()))
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Overrides Function GetPropertyValues(context As SettingsContext, props As SettingsPropertyCollection) As SettingsPropertyValueCollection
        Dim values As New SettingsPropertyValueCollection()

        For Each setting As SettingsProperty In props
            Dim value As New SettingsPropertyValue(setting)
            ' A freshly read value is marked unchanged; SerializedValue holds text that the base
            ' class converts to the property's type.
            value.IsDirty = False
            value.SerializedValue = GetValue(setting)
            values.Add(value)
        Next
        Return values
    End Function

    Private Function GetSettingsXml() As XmlDocument
        ' The document is loaded once and then reused for every later read and write.
        If m_SettingsXml Is Nothing Then
            m_SettingsXml = New XmlDocument()
            ' With no resolver, Load does not fetch external DTDs or entities the file refers to.
            m_SettingsXml.XmlResolver = Nothing
            Try
                m_SettingsXml.Load(Path.Combine(GetAppSettingsPath(), GetSettingsFileName()))
            Catch ex As FileNotFoundException
                ' A missing file starts an empty document holding only a declaration
                ' and root element, which the next save writes out.
                Dim dec As XmlDeclaration = m_SettingsXml.CreateXmlDeclaration(StringResources.GetString(910711728), StringResources.GetString(910711718), String.Empty)
                m_SettingsXml.AppendChild(dec)
                Dim nodeRoot As XmlNode = m_SettingsXml.CreateNode(XmlNodeType.Element, StringResources.GetString(910711642), String.Empty)
                m_SettingsXml.AppendChild(nodeRoot)
            Catch ex As Exception
                ' Any other load error, such as malformed XML, discards the half-built document
                ' and rethrows, so the next call tries the load again.
                m_SettingsXml = Nothing
                Throw
            End Try
        End If
        Return m_SettingsXml
    End Function

    Private Function GetValue(setting As SettingsProperty) As String
        Dim ret As String = String.Empty
        Try
            ' A setting missing from the file, or a lookup that throws, yields the setting's default.
            If IsRoaming(setting) Then
                ' The node is selected twice, once to test it and once to read its text.
                If GetSettingsXml().SelectSingleNode(StringResources.GetString(910711627) & setting.Name) IsNot Nothing Then
                    ret = GetSettingsXml().SelectSingleNode(StringResources.GetString(910711627) & setting.Name).InnerText
                Else
                    If setting.DefaultValue IsNot Nothing Then ret = setting.DefaultValue.ToString()
                End If
            Else
                ' Settings without the attribute add the computer name and a separator to the
                ' path, so each machine reads only its own value.
                If GetSettingsXml().SelectSingleNode(StringResources.GetString(910711627) & My.Computer.Name & StringResources.GetString(910711675) & setting.Name) IsNot Nothing Then
                    ret = GetSettingsXml().SelectSingleNode(StringResources.GetString(910711627) & My.Computer.Name & StringResources.GetString(910711675) & setting.Name).InnerText
                Else
                    If setting.DefaultValue IsNot Nothing Then ret = setting.DefaultValue.ToString()
                End If
            End If
        Catch ex As Exception
            If setting.DefaultValue IsNot Nothing Then
                ret = setting.DefaultValue.ToString()
            Else
                ret = String.Empty
            End If
        End Try
        Return ret
    End Function

    Private Sub SetValue(propVal As SettingsPropertyValue)
        Dim machineNode As XmlElement
        Dim settingNode As XmlElement

        Try
            If IsRoaming(propVal.Property) Then
                ' If the path lookup throws, settingNode becomes Nothing and a new element is
                ' created below instead.
                settingNode = CType(GetSettingsXml().SelectSingleNode(StringResources.GetString(910711627) & propVal.Name), XmlElement)
            Else
                settingNode = CType(GetSettingsXml().SelectSingleNode(StringResources.GetString(910711627) & My.Computer.Name & StringResources.GetString(910711675) & propVal.Name), XmlElement)
            End If
        Catch ex As Exception
            settingNode = Nothing
        End Try

        If settingNode IsNot Nothing Then
            ' An existing node is overwritten in place; SerializedValue must not be Nothing here,
            ' or ToString throws.
            settingNode.InnerText = propVal.SerializedValue.ToString()
        Else
            If IsRoaming(propVal.Property) Then
                settingNode = GetSettingsXml().CreateElement(propVal.Name)
                settingNode.InnerText = propVal.SerializedValue.ToString()
                ' A new attribute-marked setting becomes a child of the root element, where
                ' GetValue looks for it.
                GetSettingsXml().SelectSingleNode(StringResources.GetString(910711642)).AppendChild(settingNode)
            Else
                Try
                    ' The computer's element is reused when present.
                    machineNode = CType(GetSettingsXml().SelectSingleNode(StringResources.GetString(910711627) & My.Computer.Name), XmlElement)
                Catch ex As Exception
                    machineNode = GetSettingsXml().CreateElement(My.Computer.Name)
                    GetSettingsXml().SelectSingleNode(StringResources.GetString(910711642)).AppendChild(machineNode)
                End Try

                ' A lookup that finds nothing creates the computer's element under the root, so
                ' later settings for this machine join the same element.
                If machineNode Is Nothing Then
                    machineNode = GetSettingsXml().CreateElement(My.Computer.Name)
                    GetSettingsXml().SelectSingleNode(StringResources.GetString(910711642)).AppendChild(machineNode)
                End If

                ' The setting is added as a child of the computer's element, matching the path
                ' GetValue builds.
                settingNode = GetSettingsXml().CreateElement(propVal.Name)
                settingNode.InnerText = propVal.SerializedValue.ToString()
                machineNode.AppendChild(settingNode)
            End If
        End If
    End Sub

    Private Function IsRoaming(prop As SettingsProperty) As Boolean
        ' The first SettingsManageabilityAttribute found returns True, whatever its value; a
        ' property with no such attribute returns False.
        For Each entry As DictionaryEntry In prop.Attributes
            Dim attr As Attribute = CType(entry.Value, Attribute)
            If TypeOf attr Is SettingsManageabilityAttribute Then
                Return True
            End If
        Next
        Return False
    End Function

End Class
