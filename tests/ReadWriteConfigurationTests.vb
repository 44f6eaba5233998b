Imports System.IO
Imports ReadWriteConfiguration

Public Class ReadWriteConfigurationTests
    Implements IDisposable
    ''' <summary>
    ''' Every message box of the utility uses this caption, some with a suffix.
    ''' </summary>
    Private Const Caption = "ZALVINIA .CONFIG File Utility"
    ''' <summary>
    ''' The settings written by the constructor, in file order, as key=value.
    ''' </summary>
    Private Shared ReadOnly Written As String() = {"driveMap=C:\ZALVINIA\", "useSTATE=TRUE"}
    ''' <summary>
    ''' A new temporary file for each test, deleted in Dispose.
    ''' </summary>
    Private ReadOnly path As String = IO.Path.GetTempFileName()
    Private ReadOnly form As New frmMain()

    Public Sub New()
        ' The file holds only an appSettings section with two add entries.
        File.WriteAllText(path, "<configuration><appSettings><add key=""driveMap"" value=""C:\ZALVINIA\"" /><add key=""useSTATE"" value=""TRUE"" /></appSettings></configuration>")
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        File.Delete(path)
    End Sub

    Private Function Rows() As String()
        ' Key from the item text, value from its first subitem.
        Return form.ListView.Items.Cast(Of ListViewItem).Select(Function(r) r.Text & "=" & r.SubItems(1).Text).ToArray()
    End Function

    ''' <summary>The settings as the file now holds them, read back by a fresh ConfigFile.</summary>
    Private Function Saved() As String()
        Dim config As New ConfigFile()
        Assert.True(config.OpenConfig(path))
        ' A separate ConfigFile reads the file back, so the checks see what reached disk rather
        ' than the form's own state.
        Return config.appSettingsCollection.Select(Function(s) s.Key & "=" & s.Value).ToArray()
    End Function

    Private Function PressEnter(ByVal box As TextBox) As List(Of (Caption As String, Text As String))
        ' Simulates the Return key by raising KeyPress on the box itself.
        Return Dialogs.Run(Sub() Dialogs.Raise(box, "KeyPress", New KeyPressEventArgs(ChrW(Keys.Return))))
    End Function

    ''' <summary>The file holds these settings, and the list shows it as it now is.</summary>
    Private Sub AssertFileAndList(ByVal ParamArray settings As String())
        Assert.Equal(settings, Saved())
        Assert.Equal(settings, Rows())
    End Sub

    Private Sub AssertClickSays(ByVal button As Button, ByVal message As String)
        Assert.Equal((Caption, message), Dialogs.Run(Sub() button.PerformClick()).Single())
    End Sub

    ''' <summary>
    ''' Opens the file by Enter, then selects a row and raises Click, which fills the key and value
    ''' boxes.
    ''' </summary>
    Private Sub OpenAndClickRow(ByVal index As Integer)
        form.FileNameText.Text = path
        PressEnter(form.FileNameText)
        form.ListView.Items(index).Selected = True
        Dialogs.Raise(form.ListView, "Click", EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub BrowseButtonOpensTheChosenFile()
        ' Mono's dialog starts where the last one left off, which may be gone by now.
        form.OFD.InitialDirectory = IO.Path.GetDirectoryName(path)
        ' The path given here is the answer to the open dialog, whose caption is checked below.
        Dim said = Dialogs.Run(Sub() form.Button1.PerformClick(), path)
        Assert.Equal("CMECF Utility Configuration Files...", said.Single().Caption)
        Assert.Equal(path, form.FileNameText.Text)
        AssertFileAndList(Written)
    End Sub

    <Fact>
    Public Sub TypedPathOpensOnEnter_MissingPathKeepsTheList()
        form.FileNameText.Text = path
        Assert.Empty(PressEnter(form.FileNameText))
        AssertFileAndList(Written)

        form.FileNameText.Text = path & ".missing"
        ' A missing path reports an error and leaves both the file and the list as they were.
        Assert.Equal((Caption, "The configuration file you have selected does not exist, please re-enter a valid path and file."), PressEnter(form.FileNameText).Single())
        AssertFileAndList(Written)
    End Sub

    <Fact>
    Public Sub ClickingARowFillsTheBoxesAndEnablesTheButtons()
        OpenAndClickRow(1)
        Assert.Equal({"useSTATE", "TRUE"}, {form.KeyText.Text, form.selectedItemtext.Text})
        Assert.True(form.Button4.Enabled And form.SaveNewButn.Enabled And form.DeleteButn.Enabled)
    End Sub

    <Fact>
    Public Sub UpdateChangesTheValue_EmptyValueIsRefused()
        OpenAndClickRow(1)
        form.selectedItemtext.Text = ""
        ' An empty value is refused under the suffixed caption, and the file stays unchanged.
        Assert.Equal((Caption & " ... Value Entry Error", "You must enter a value... "), PressEnter(form.selectedItemtext).Single())
        AssertFileAndList(Written)

        form.selectedItemtext.Text = "FALSE"
        AssertClickSays(form.Button4, "Configuration setting updated!")
        AssertFileAndList("driveMap=C:\ZALVINIA\", "useSTATE=FALSE")
    End Sub

    <Fact>
    Public Sub SaveNewAddsAKey_ExistingKeyIsRefused()
        OpenAndClickRow(1)
        ' Row 1 filled KeyText with "useSTATE", so saving it as new reports the duplicate key.
        AssertClickSays(form.SaveNewButn, "There was an error saving this Key/Value pair --> The key 'useSTATE' already exists.")

        form.KeyText.Text = "IMLRPAC"
        ' The new key takes the value still in the box, "TRUE", and is appended after the existing
        ' settings.
        AssertClickSays(form.SaveNewButn, "The new configuration setting has been added...")
        AssertFileAndList("driveMap=C:\ZALVINIA\", "useSTATE=TRUE", "IMLRPAC=TRUE")
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        ' Button2 closes the window, which leaves it disposed.
        form.Button2.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheKey()
        OpenAndClickRow(0)
        ' Deleting row 0 removes driveMap from both the file and the list.
        AssertClickSays(form.DeleteButn, "Configuration setting removed!")
        AssertFileAndList("useSTATE=TRUE")
    End Sub
End Class
