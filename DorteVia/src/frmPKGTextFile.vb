' Lets the user build, edit and save the packages text file for the online sales data folder. On
' load, txtList is filled from any existing Packages.txt, with doubled backslashes turned back
' into single ones. The create button instead rebuilds the text from the project database, as one
' block of tagged lines per package. Saving doubles every backslash again. It writes the text to
' the configured server data path or, when that path is empty and the user agrees, to a fixed
' local folder. The shared state is the global project name, the server data path and theDBClass,
' whose DBErrorString is checked after each query.
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Data
Imports System.Security.Cryptography
Public Class frmPKGTextFile

    Private Sub OKButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButn.Click

        ' An empty server data path means the file cannot go straight to the server, so the user
        ' is offered a fixed local path instead; answering No writes nothing.
        If ZALVINIAInternetSalesCGI_DATAPATH = "" Then
            Dim result As MsgBoxResult
            result = MsgBox("Create this file locally?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "No Direct Connection to Server")
            If result = MsgBoxResult.Yes Then
                Dim myWriter As New StreamWriter("c:\Program Files\ZALVINIA\Packages.txt")
                ' Backslashes are doubled before writing, the inverse of the collapsing done on
                ' load, so a\b is stored as a\\b. The text box itself is changed too, just before
                ' the form is disposed.
                txtList.Text = txtList.Text.Replace("\", "\\")
                myWriter.Write(txtList.Text)
                myWriter.Flush()
                myWriter.Close()
                MsgBox("Your PACKAGES.TXT file has been created at: " & vbCrLf & "C: \ Program Files \ ZALVINIA" & vbCrLf & vbCrLf & "You will need to manually move or copy it to your internet server's ZALVINIAInternetSales folder.", MsgBoxStyle.Information, "Packages file created")
            End If
        Else
            Dim myWriter As New StreamWriter(ZALVINIAInternetSalesCGI_DATAPATH & "\Packages.txt")
            ' Strips every trailing CR and LF so the file ends on its last data line; text ending
            ' in two CRLF pairs loses all four characters. Both load and the create button leave a
            ' CRLF after the last line, so without this trim that break would be written out.
            Do While txtList.Text.EndsWith(vbLf) = True Or txtList.Text.EndsWith(vbCr) = True
                txtList.Text = txtList.Text.Substring(0, txtList.Text.Length - 1)
            Loop
            txtList.Text = txtList.Text.Replace("\", "\\")
            myWriter.Write(txtList.Text)
            myWriter.Flush()
            myWriter.Close()
        End If
        ' The form is disposed after either branch, including when the user declines the local
        ' save.
        Me.Dispose()
        Exit Sub

    End Sub

    Private Sub cancelButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelButn.Click

        Me.Dispose()
        Exit Sub

    End Sub

    Private Sub frmPKGTextFile_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' With no project open, OK is disabled and no existing file is loaded; the create button
        ' stays enabled.
        If thisProject = "NO OPEN PROJECT" Then
            MsgBox("Please select a PROJECT...", MsgBoxStyle.Critical, "Sorry")
            OKButn.Enabled = False
            Exit Sub
        End If

        If ZALVINIAInternetSalesCGI_DATAPATH = "" Then
            MsgBox("The 'ZALVINIAInternetSalesCGI_DATA' value in the DorteVia.config file is required if you leter choose to save your packages text file to your server...", MsgBoxStyle.Critical, "Sorry")
            ' OK stays enabled: without a server path it offers to save the file locally.
            Exit Sub
        End If


        ' Each line read is appended with a CRLF to whatever txtList already holds, and doubled
        ' backslashes are collapsed, reversing the doubling done when saving.
        If File.Exists(ZALVINIAInternetSalesCGI_DATAPATH & "\Packages.txt") Then
            'Insert each line from the file into the TEXTBOXS' TEXT File...
            Dim objReader As New System.IO.StreamReader(ZALVINIAInternetSalesCGI_DATAPATH & "\Packages.txt")
            Dim sLine As String
            sLine = objReader.ReadLine
            Do Until sLine Is Nothing
                txtList.Text = txtList.Text & sLine.Replace("\\", "\") & vbCrLf
                sLine = objReader.ReadLine
            Loop
            objReader.Close()
        End If

    End Sub

    Private Sub createButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles createButn.Click

        'RUN A QUERY TO GET THE PACKAGEIDS and PACKAGENAMES...

        Dim intTotal As Integer
        Dim intTotal2 As Integer
        Dim thePackages As New System.Data.DataSet
        ' getDatasetSubset reports failures through DBErrorString rather than by throwing, so that
        ' string is checked after every query here. On any error the handler exits before txtList
        ' is set, and the partly built text is discarded.
        thePackages = theDBClass.getDatasetSubset(1, "SELECT * FROM [PackageNames]", "")

        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the PACKAGENames: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If

        Dim buildMessage As String
        buildMessage = ""

        Dim thePackages2 As New System.Data.DataSet
        ' The null-conditional copy gives Nothing when the query returned Nothing, which the test
        ' below treats the same as an empty table.
        thePackages2 = thePackages?.Copy

        If Not thePackages2 Is Nothing AndAlso thePackages2.Tables(0).Rows.Count <> 0 Then

            'So for EVERY PACKAGE record ID...
            For intTotal2 = 0 To thePackages2.Tables(0).Rows.Count - 1
                ' The connection's data source path is listed with single backslashes, as the text box
                ' shows them; saving doubles them.
                buildMessage += "PROJ_NAME:" & theDBClass.ProjectDBConn.DataSource & vbCrLf
                buildMessage += "PKG_NAME:" & thePackages2.Tables(0).Rows(intTotal2).Item("PackageName") & vbCrLf
                buildMessage += "PKG_ID:" & thePackages2.Tables(0).Rows(intTotal2).Item("PackageID") & vbCrLf
                Dim thePKGPRICE As New System.Data.DataSet
                ' The price is the Category1 column of the ModelID 1 row in a table named
                ' PriceModels_ followed by the package name; only the first returned row is used.
                thePKGPRICE = theDBClass.getDatasetSubset(1, "SELECT Category1 FROM [PriceModels_" & thePackages2.Tables(0).Rows(intTotal2).Item("PackageName") & "] ", "Where ModelID=1")
                If theDBClass.DBErrorString <> "" Then
                    MsgBox("There was an error retrieving the PKG Price Models: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
                    thePackages2.Clear()
                    thePackages2.Dispose()
                    thePackages2 = Nothing
                    Exit Sub
                End If

                buildMessage += "PKG_PRICE:" & thePKGPRICE.Tables(0).Rows(0).Item("Category1") & vbCrLf
                thePKGPRICE.Clear()
                thePKGPRICE.Dispose()
                thePKGPRICE = Nothing


                Dim theRecordIDs As New System.Data.DataSet
                ' Each Packages row with this PackageID is one performance in the package. Its row
                ' count is written as PKG_DESC_COUNT, with spaces around an equals sign rather
                ' than a colon.
                theRecordIDs = theDBClass.getDatasetSubset(1, "SELECT * FROM [Packages] ", "Where PackageID=" & thePackages2.Tables(0).Rows(intTotal2).Item("PackageID"))
                If theDBClass.DBErrorString <> "" Then
                    MsgBox("There was an error retrieving the PackageID Count: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
                    thePackages2.Clear()
                    thePackages2.Dispose()
                    thePackages2 = Nothing
                    Exit Sub
                End If

                Dim theRecordIDs2 As New System.Data.DataSet
                theRecordIDs2 = theRecordIDs.Copy
                buildMessage += "PKG_DESC_COUNT = " & theRecordIDs2.Tables(0).Rows.Count & vbCrLf


                'Now build the packages' description lines...
                For intTotal = 1 To theRecordIDs2.Tables(0).Rows.Count
                    ' Descriptions are numbered from 1 while rows are indexed from 0, so a package
                    ' with two rows yields PKG_DESC_1 from row 0 and PKG_DESC_2 from row 1. Each
                    ' line is the show name, a dash, then the performance date.
                    buildMessage += "PKG_DESC_" & intTotal & ":" & theRecordIDs2.Tables(0).Rows(intTotal - 1).Item("showName") & " - "
                    'Get the performance date, too!
                    Dim theRecordIDs3 As New System.Data.DataSet
                    ' The date is read from a table named after the show, matching the row's
                    ' PerfID.
                    theRecordIDs3 = theDBClass.getDatasetSubset(1, "SELECT * FROM [" & theRecordIDs2.Tables(0).Rows(intTotal - 1).Item("showName") & "] ", "Where PerfID=" & theRecordIDs2.Tables(0).Rows(intTotal - 1).Item("PerfID"))
                    If theDBClass.DBErrorString <> "" Then
                        MsgBox("There was an error retrieving the Packages Performances: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
                        theRecordIDs.Clear()
                        theRecordIDs.Dispose()
                        theRecordIDs = Nothing
                        thePackages2.Clear()
                        thePackages2.Dispose()
                        thePackages2 = Nothing
                        Exit Sub
                    End If

                    ' The format gives the full weekday name, the full month name and a two-digit
                    ' day, then the hour without a leading zero, the minutes and the AM/PM
                    ' designator with no space before it.
                    buildMessage += Format(CType(theRecordIDs3.Tables(0).Rows(0).Item("Performances"), Date), "dddd, MMMM dd h:mmtt") & vbCrLf

                    theRecordIDs3.Clear()
                    theRecordIDs3.Dispose()
                    theRecordIDs3 = Nothing
                Next

                theRecordIDs2.Clear()
                theRecordIDs2.Dispose()
                theRecordIDs2 = Nothing
            Next
            thePackages2.Clear()
            thePackages2.Dispose()
            thePackages2 = Nothing
        Else
            MsgBox("There are no Packages defined yet!", MsgBoxStyle.Information, "Sorry")
        End If
        ' When no packages exist this clears txtList, because buildMessage is still empty.
        txtList.Text = buildMessage
    End Sub

    Private Sub expandButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles expandButn.Click

        Dim thePoint As New System.Drawing.Point()
        Dim theSize As New System.Drawing.Size()
        ' The button's caption holds the toggle state: Expand enlarges GroupBox1 and refills the
        ' help list, and Shrink restores the small size and position.
        If expandButn.Text = "Expand" Then
            expandButn.Text = "Shrink"
            theSize.Height = 332
            theSize.Width = 558
            thePoint.X = 15
            thePoint.Y = 73
            GroupBox1.Location = thePoint
            GroupBox1.Size = theSize
            ' Clearing first keeps repeated expands from duplicating the help lines; shrinking
            ' leaves the list as it is.
            ListBox1.Items.Clear()
            ListBox1.Items.Add("AFTER YOU HAVE 'Created The Packages Text'...")
            ListBox1.Items.Add("")
            ListBox1.Items.Add("You may edit any of the 'PKG_DESC' lines to be more descriptive.")
            ListBox1.Items.Add("")
            ListBox1.Items.Add("")
            ListBox1.Items.Add("For Example:")
            ListBox1.Items.Add("This utility created a line item such as...")
            ListBox1.Items.Add("        PKG_DESC_1:Frankie Valli - Wednesday, June 28 8:00PM")
            ListBox1.Items.Add("")
            ListBox1.Items.Add("You may prefer to edit this to say:")
            ListBox1.Items.Add("        PKG_DESC_1:Frankie Valli and the Four Seasons - Wednesday, June 28 8:00PM")
            ListBox1.Items.Add("")
            ListBox1.Items.Add("Be very careful to not alter any other items or lines created automatically for you.")
        Else
            expandButn.Text = "Expand"
            theSize.Height = 46
            theSize.Width = 216
            thePoint.X = 25
            thePoint.Y = 311
            GroupBox1.Location = thePoint
            GroupBox1.Size = theSize
        End If

    End Sub
End Class
