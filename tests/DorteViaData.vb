Imports System.IO
Imports DorteVia

''' <summary>
''' Class fixture (<c>Implements IClassFixture(Of DorteViaData)</c>) for tests of DorteVia: copies the data
''' folder the build made beside the tests (data/, see DorteVia/DorteViaData.targets) to a fresh temp
''' <see cref="Folder"/>, writes DorteVia.config where Init reads it with its paths pointing at that copy,
''' runs DorteVia's Init (config read, Customer and Transactions databases opened), and deletes the copy after.
''' </summary>
Public Class DorteViaData
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "DorteVia-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Dim built = AppDomain.CurrentDomain.BaseDirectory
        FileIO.FileSystem.CopyDirectory(Path.Combine(built, "data"), Folder)
        ' Init reads ApplicationBase & "DorteVia.config"; under the test runner that base has no trailing separator.
        Dim config As New ConfigFile
        Dim readByInit = AppDomain.CurrentDomain.SetupInformation.ApplicationBase & "DorteVia.config"
        File.WriteAllText(readByInit, File.ReadAllText(Path.Combine(built, "DorteVia.config")))
        config.OpenConfig(readByInit)
        Dim builtData = config.appSettingsCollection("driveMap").Value
        For Each setting In config.appSettingsCollection.ToList()
            If setting.Value.StartsWith(builtData) Then config.UpdateConfig(setting.Key, Folder & setting.Value.Substring(builtData.Length))
        Next
        Assert.True(Init())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each connection In {theDBClass.CustomerDBConn, theDBClass.TransDBConn, theDBClass.ProjectDBConn, theDBClass.glbDBConn}
            connection?.Dispose()
        Next
        Directory.Delete(Folder, True)
    End Sub
End Class
