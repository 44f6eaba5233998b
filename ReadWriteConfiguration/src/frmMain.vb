' Lets the user open a .config file, list its appSettings key/value pairs, and update, add or
' delete entries through ConfigFile. Loading starts from the file dialog or from Enter in the path
' box; loadConfigFile checks the path, points the current AppDomain at it, opens it with
' ConfigClass and keeps the returned collection in my_appSettingsCollection. showSettings rebuilds
' the ListView from that collection after a load and after every successful edit. The three edit
' buttons are enabled only while both the key and value boxes hold text, and each edit clears both
' boxes on success.
Imports System.Configuration
Imports System.Configuration.ConfigurationSettings
Imports System.Collections.Specialized

Public Class frmMain
    Private mAppSet As NameValueCollection
    ''' <summary>
    ''' Every open, update, add and delete goes through this object; when a call returns False, its
    ''' lastError holds the message shown to the user.
    ''' </summary>
    Private ConfigClass As New ConfigFile()
    ''' <summary>
    ''' The running AppDomain, whose SetupInformation.ConfigurationFile is pointed at the file the
    ''' user chooses.
    ''' </summary>
    Private ad As AppDomain = AppDomain.CurrentDomain
    ''' <summary>
    ''' Stays Nothing until a file loads successfully, so showSettings does nothing before then.
    ''' </summary>
    Dim my_appSettingsCollection As ConfigFile.AppSettings

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Runs the message loop on the My.Forms default instance of this form, not on a separately
    ''' constructed one.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(My.Forms.frmMain)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Update does nothing until a file path is present; both "NONE" and an empty box count as
        ' no file.
        If FileNameText.Text = "NONE" Or FileNameText.Text = "" Then Exit Sub


        Try


            ' This check matters because pressing Enter in the value box calls this handler
            ' directly, even while the button is disabled.
            If selectedItemtext.Text = String.Empty Then
                MessageBox.Show("You must enter a value... ", Text & " ... Value Entry Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                selectedItemtext.Select()
                Exit Sub
            End If


            ' A False result is reported with ConfigClass.lastError, and exceptions thrown from
            ' the call are caught by the Catch below.
            Dim result As Boolean = ConfigClass.UpdateConfig(KeyText.Text, selectedItemtext.Text)

            If result = False Then
                MsgBox("There was an error updating this Key/Value pair --> " & ConfigClass.lastError, MsgBoxStyle.Critical, Text)
            Else
                ' The list is refreshed before the boxes are cleared, so it already shows the
                ' changed value when the confirmation appears.
                showSettings()

                MessageBox.Show("Configuration setting updated!", Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                selectedItemtext.Text = ""
                KeyText.Text = ""
                Button4.Enabled = False
                SaveNewButn.Enabled = False
                DeleteButn.Enabled = False

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ex.Source, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try


    End Sub

    ''' <summary>
    ''' Closing the main form ends Application.Run in Main, and with it the program.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Clearing both boxes also disables the edit buttons through their TextChanged handlers;
        ' the lines below also disable them directly.
        KeyText.Text = ""
        selectedItemtext.Text = ""

        Button4.Enabled = False
        SaveNewButn.Enabled = False
        DeleteButn.Enabled = False

        OFD.Filter = "Utility Config Files (*.config)|*.config"
        OFD.Title = "CMECF Utility Configuration Files..."
        Dim dlgResult As DialogResult = OFD.ShowDialog()

        ' The AppDomain configuration path is reset before the dialog result is checked, so it is
        ' reset even when the user cancels; loadConfigFile sets it again on a successful pick.
        ad.SetupInformation.ConfigurationFile = ""

        If dlgResult <> DialogResult.OK OrElse OFD.FileName = "" Then Exit Sub
        FileNameText.Text = OFD.FileName
        loadConfigFile()
    End Sub


    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub ListView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView.SelectedIndexChanged

    End Sub

    Private Sub ListView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView.Click
        ' A click that leaves nothing selected is ignored, which avoids indexing an empty
        ' selection.
        If ListView.SelectedIndices.Count = 0 Then Exit Sub
        ' Subitem 0 is the key and subitem 1 the value, matching the order showSettings adds them
        ' in.
        selectedItemtext.Text = ListView.Items(ListView.SelectedIndices.Item(0)).SubItems(1).Text
        KeyText.Text = ListView.Items(ListView.SelectedIndices.Item(0)).SubItems(0).Text

    End Sub

    Private Sub showSettings()
        If Not my_appSettingsCollection Is Nothing Then
            Try

                ' Loop through the collection and print each item.

                ' start by clearing the ListView
                ListView.Items.Clear()

                ' Each setting becomes one row: the key as the item text and the value as its
                ' first added subitem.
                For Each sett As ConfigFile.AppSetting In my_appSettingsCollection
                    Dim node As ListViewItem = ListView.Items.Add(sett.Key)
                    node.SubItems.Add(sett.Value)
                    node = Nothing
                Next sett

            Catch ex As Exception
                MessageBox.Show(ex.Message, ex.Source, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try

        End If

    End Sub

    Private Sub selectedItemtext_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selectedItemtext.TextChanged
        ' Update, add and delete are enabled or disabled together; each needs both a key and a
        ' value, so a single empty box disables all three.
        If selectedItemtext.Text.Length > 0 And KeyText.Text.Length > 0 Then
            Button4.Enabled = True
            SaveNewButn.Enabled = True
            DeleteButn.Enabled = True
        Else
            Button4.Enabled = False
            SaveNewButn.Enabled = False
            DeleteButn.Enabled = False
        End If
    End Sub

    Private Sub selectedItemtext_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles selectedItemtext.KeyPress
        ' Handled stops the TextBox from processing the Enter character any further before the
        ' update runs.
        If e.KeyChar = Chr(Keys.Return) Then
            e.Handled = True
            Button4_Click(sender, e)
        End If
    End Sub

    Private Sub SaveNewButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveNewButn.Click
        ' Repeats the button-enable rule as a guard, so an empty key or value never reaches
        ' SaveNewConfig.
        If KeyText.Text.Length = 0 Or selectedItemtext.Text.Length = 0 Then Exit Sub

        Dim result As Boolean = ConfigClass.SaveNewConfig(KeyText.Text, selectedItemtext.Text)

        If result = False Then
            MsgBox("There was an error saving this Key/Value pair --> " & ConfigClass.lastError, MsgBoxStyle.Critical, Text)
        Else
            showSettings()
            MessageBox.Show("The new configuration setting has been added...", Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            selectedItemtext.Text = ""
            KeyText.Text = ""
            Button4.Enabled = False
            SaveNewButn.Enabled = False
            DeleteButn.Enabled = False

        End If
    End Sub

    Private Sub KeyText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KeyText.TextChanged
        If selectedItemtext.Text.Length > 0 And KeyText.Text.Length > 0 Then
            Button4.Enabled = True
            SaveNewButn.Enabled = True
            DeleteButn.Enabled = True
        Else
            Button4.Enabled = False
            SaveNewButn.Enabled = False
            DeleteButn.Enabled = False
        End If
    End Sub


    Private Sub KeyText_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles KeyText.KeyPress
        ' Moves focus to the update button so that a second Enter presses it.
        If e.KeyChar = Chr(Keys.Return) Then
            e.Handled = True
            Button4.Focus()
        End If
    End Sub

    Private Sub loadConfigFile()
        ' The path may have been typed by hand, so its existence is checked before anything else
        ' changes.
        If IO.File.Exists(FileNameText.Text) = False Then
            MsgBox("The configuration file you have selected does not exist, please re-enter a valid path and file.", MsgBoxStyle.Critical, Text)
            FileNameText.Focus()
            Exit Sub
        End If
        ' Points the current AppDomain's configuration file at the chosen path before ConfigClass
        ' opens it.
        ad.SetupInformation.ConfigurationFile = FileNameText.Text

        ' clear the ListView
        ListView.Items.Clear()

        If Not my_appSettingsCollection Is Nothing Then
            ' The previous file's collection is released and dropped before opening, so a failed
            ' open leaves the field Nothing and showSettings draws nothing.
            my_appSettingsCollection.Dispose()
            my_appSettingsCollection = Nothing
        End If
        Dim result As Boolean = ConfigClass.OpenConfig(FileNameText.Text)

        If result = False Then
            MsgBox("There was an error loading this configuration file --> " & ConfigClass.lastError, MsgBoxStyle.Critical, Text)
        Else
            ' The form keeps its own reference to the collection ConfigClass produced, and later
            ' refreshes read from it.
            my_appSettingsCollection = ConfigClass.appSettingsCollection
            showSettings()
        End If
    End Sub

    Private Sub FileNameText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileNameText.TextChanged

    End Sub

    Private Sub FileNameText_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles FileNameText.KeyPress
        If e.KeyChar = Chr(Keys.Return) Then
            e.Handled = True
            ' Enter in the path box loads whatever path was typed, with no dialog.
            loadConfigFile()
        End If
    End Sub

    Private Sub DeleteButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButn.Click


        Try


            ' Only the key is required to delete, but the current value text is passed to
            ' DeleteConfig as well.
            If KeyText.Text = String.Empty Then
                MessageBox.Show("Please select the Key to remove... ", Text & " ... Selection Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If


            Dim result As Boolean = ConfigClass.DeleteConfig(KeyText.Text, selectedItemtext.Text)

            If result = False Then
                MsgBox("There was an error deleting this Key/Value pair --> " & ConfigClass.lastError, MsgBoxStyle.Critical, Text)
            Else
                ' On success the list is rebuilt from the held collection and both boxes are
                ' cleared, as in the update and add handlers.
                showSettings()
                MessageBox.Show("Configuration setting removed!", Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                selectedItemtext.Text = ""
                KeyText.Text = ""
                Button4.Enabled = False
                SaveNewButn.Enabled = False
                DeleteButn.Enabled = False

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ex.Source, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub
End Class
