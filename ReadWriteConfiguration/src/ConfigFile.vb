Imports System.Xml

''' <summary>
''' Reads and writes the appSettings of a .NET .config file
''' (&lt;configuration&gt;&lt;appSettings&gt;&lt;add key=".." value=".."/&gt;&lt;/appSettings&gt;&lt;/configuration&gt;).
''' OpenConfig loads the file into appSettingsCollection; the Update/SaveNew/Delete calls change
''' that same collection and save the file at once.
''' </summary>
Public Class ConfigFile
    ''' <summary>
    ''' Path passed to the last successful OpenConfig; saveConfig writes the whole document back to
    ''' it.
    ''' </summary>
    Private configPath As String
    ''' <summary>
    ''' Loaded document that UpdateConfig, SaveNewConfig and DeleteConfig edit in memory before
    ''' saving, so those calls need a successful OpenConfig first.
    ''' </summary>
    Private configXml As XmlDocument
    ''' <summary>
    ''' Replaced as a whole on each successful open; the edit methods change it only after the file
    ''' has saved.
    ''' </summary>
    Public appSettingsCollection As AppSettings
    Public lastError As String = ""

    Public Class AppSetting
        Public Key As String
        Public Value As String
    End Class

    Public Class AppSettings
        Inherits System.Collections.ObjectModel.KeyedCollection(Of String, AppSetting)
        Implements IDisposable

        ''' <summary>
        ''' Keys are compared with the default string comparer, so "Path" and "path" are two
        ''' different settings.
        ''' </summary>
        Protected Overrides Function GetKeyForItem(ByVal item As AppSetting) As String
            Return item.Key
        End Function

        ''' <summary>The setting under this key, or Nothing when the file has none.</summary>
        Default Public Overloads ReadOnly Property Item(ByVal key As String) As AppSetting
            Get
                ' Checking Contains first returns Nothing for a missing key instead of the base
                ' indexer's KeyNotFoundException.
                If Contains(key) Then Return MyBase.Item(key)
                Return Nothing
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Only empties the collection, so every holder of this same instance then sees no
            ' settings.
            Clear()
        End Sub
    End Class

    Public Function OpenConfig(ByVal path As String) As Boolean
        Try
            Dim doc As New XmlDocument()
            doc.Load(path)
            Dim settings As New AppSettings()
            ' Only add elements directly under the root configuration's appSettings are read; a
            ' missing key or value attribute reads as an empty string.
            For Each node As XmlElement In doc.SelectNodes("/configuration/appSettings/add")
                ' On a duplicate key the first element wins, since Add would throw: key="A"
                ' value="1" then key="A" value="2" stores "1".
                If Not settings.Contains(node.GetAttribute("key")) Then
                    settings.Add(New AppSetting With {.Key = node.GetAttribute("key"), .Value = node.GetAttribute("value")})
                End If
            Next
            ' Fields are assigned only after parsing succeeds, so a failed open leaves the
            ' previously opened file in place.
            configXml = doc
            configPath = path
            appSettingsCollection = settings
            Return True
        Catch ex As Exception
            lastError = ex.Message
            Return False
        End Try
    End Function

    Public Function UpdateConfig(ByVal key As String, ByVal value As String) As Boolean
        If Not appSettingsCollection.Contains(key) Then
            lastError = "The key '" & key & "' was not found."
            Return False
        End If
        ' Edits the first add element with this key, the same one whose value OpenConfig kept.
        settingNode(key).SetAttribute("value", value)
        If Not saveConfig() Then Return False
        appSettingsCollection(key).Value = value
        Return True
    End Function

    Public Function SaveNewConfig(ByVal key As String, ByVal value As String) As Boolean
        If appSettingsCollection.Contains(key) Then
            lastError = "The key '" & key & "' already exists."
            Return False
        End If
        ' A file without an appSettings section gets one appended under its root element.
        Dim section As XmlElement = configXml.SelectSingleNode("/configuration/appSettings")
        If section Is Nothing Then
            section = configXml.DocumentElement.AppendChild(configXml.CreateElement("appSettings"))
        End If
        Dim node As XmlElement = configXml.CreateElement("add")
        node.SetAttribute("key", key)
        node.SetAttribute("value", value)
        section.AppendChild(node)
        If Not saveConfig() Then Return False
        appSettingsCollection.Add(New AppSetting With {.Key = key, .Value = value})
        Return True
    End Function

    Public Function DeleteConfig(ByVal key As String, ByVal value As String) As Boolean
        Dim node As XmlElement = settingNode(key)
        If node Is Nothing Then
            lastError = "The key '" & key & "' was not found."
            Return False
        End If
        node.ParentNode.RemoveChild(node)
        If Not saveConfig() Then Return False
        ' The collection entry is removed only once the file has saved.
        appSettingsCollection.Remove(key)
        Return True
    End Function

    Private Function settingNode(ByVal key As String) As XmlElement
        For Each node As XmlElement In configXml.SelectNodes("/configuration/appSettings/add")
            ' VB string = compares case-sensitively under the default Option Compare Binary,
            ' matching the collection's lookup.
            If node.GetAttribute("key") = key Then Return node
        Next
        Return Nothing
    End Function

    Private Function saveConfig() As Boolean
        Try
            ' Rewrites the entire document, not just the changed setting; any failure becomes
            ' False with lastError set.
            configXml.Save(configPath)
            Return True
        Catch ex As Exception
            lastError = ex.Message
            Return False
        End Try
    End Function
End Class
