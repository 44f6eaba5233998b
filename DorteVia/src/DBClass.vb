Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Threading
Imports System.IO

Public Class DBClass
    Dim myCypher As New cypher
    Dim ACCESSAdapter As New OleDb.OleDbDataAdapter
    Dim CustomerAdapter As New OleDb.OleDbDataAdapter
    Dim ProjectAdapter As New OleDb.OleDbDataAdapter
    Dim ScanAdapter As New OleDb.OleDbDataAdapter
    Dim glbAdapter As New OleDb.OleDbDataAdapter
    Dim TransAdapter As New OleDb.OleDbDataAdapter

    Dim CustomerDataset As DataSet
    Dim ProjectDataset As DataSet
    Dim glbDataset As DataSet
    Dim TransDataset As DataSet
    Public ScanDataset As DataSet
    Public ProjectDBConn As OleDbConnection
    Public TransDBConn As OleDbConnection
    Public CustomerDBConn As OleDbConnection
    Public glbDBConn As OleDbConnection
    Public RPTDBConn As OleDbConnection

    Public SCANDBConn As OleDbConnection

    Public GetCurrencySymbol As String
    Public DBErrorString As String
    Public Function getDonorCampaigns(ByRef theList As ComboBox) As DataSet
        Dim tmpDataset As New DataSet
        tmpDataset = getGlbDataset("MT_DBases\ZALVINIADonor.mdb", "Select * From Campaigns Where deleted=False and StartDate >= #" & Format(Now(), "MM/dd/yyyy 00:00:00") & "# ORDER BY Name")
        Dim j As Int32
        If Not tmpDataset Is Nothing Then
            If tmpDataset.Tables(0).Rows.Count > 0 Then
                For j = 0 To tmpDataset.Tables(0).Rows.Count - 1
                    theList.Items.Add(tmpDataset.Tables(0).Rows(j).Item("Name") & Space(100) & "|" & tmpDataset.Tables(0).Rows(j).Item("ID"))
                Next
            End If
        End If

        Try
            tmpDataset.Clear()
            tmpDataset.Dispose()
            tmpDataset = Nothing
        Catch ex As Exception

        End Try
    End Function
    Public Sub doGetCurrencySymbol()
        '***************************************************************************
        '*********  because of the currency formating probs in the 
        '********** prints (the red) we'll figure out what the symbol is here
        '***************************************************************************
        GetCurrencySymbol = Replace(Replace(Replace(Format(0, "Currency"), ".", ""), "0", ""), ",", "")
    End Sub

    Public Function decodePassword(ByVal hisName As String, ByVal thePassword As String, ByRef TheLEVEL As Integer, ByRef theRights() As String) As Boolean
        '************************************************************************
        '*************  the primary security check in this program
        '************************************************************************
        If hisName.ToUpper = "MASTERUSER" And thePassword = "MASTER_PASSWORD_PLACEHOLDER" Then
            decodePassword = True
            TheLEVEL = 1
            ReDim theRights(0 To 12)
            theRights(0) = "T"
            theRights(1) = "T"
            theRights(2) = "T"
            theRights(3) = "T"
            theRights(4) = "T"
            theRights(5) = "T"
            theRights(6) = "T"
            theRights(7) = "T"
            theRights(8) = "T"
            theRights(9) = "T"
            theRights(10) = "T"
            theRights(11) = "T"
            Exit Function
        End If
        CustomerAdapter.SelectCommand = New OleDb.OleDbCommand("SELECT * FROM ZALVINIA_Users WHERE UCase$(Username) = ?", CustomerDBConn)
        CustomerAdapter.SelectCommand.Parameters.AddWithValue("?", UCase(hisName))
        CustomerDataset = New DataSet
        Try
            CustomerAdapter.Fill(CustomerDataset, "aTable")
        Catch exc As Exception
            decodePassword = False
            DBErrorString = "Error during password decode: " & exc.Message
            Exit Function
        End Try
        If CustomerDataset.Tables(0).Rows.Count = 0 Then
            decodePassword = False
            ' if we get here, a user with hisName doesn't exist
            Exit Function
        End If
        Dim tempstring As String
        tempstring = CustomerDataset.Tables(0).Rows(0).Item("Password")
        If myCypher.DecryptString(tempstring, "ENCRYPT_KEY_PLACEHOLDER", "ENCRYPT_SALT_PLACEHOLDER") = thePassword Then
            decodePassword = True
            If CustomerDataset.Tables(0).Rows(0).Item("Level") = "ADMIN" Then
                LoginLevel = 1
                TheLEVEL = 1
            Else
                LoginLevel = 0
                TheLEVEL = 0
            End If
            Try
                theRights = CustomerDataset.Tables(0).Rows(0).Item("AccessRights").ToString.Split("|")
            Catch EXCEP As Exception
            End Try
        End If
        CustomerDataset.Clear()
        CustomerDataset.Dispose()
    End Function
    Public Function doArchExecute(ByVal theDB As String, ByVal thestring As String) As Boolean

        If Not ArchDBConnect(theDB) Then
            doArchExecute = False
            Exit Function
        End If
        '*************  setup the Insert command for the ACCESS database
        DBErrorString = ""
        Dim thecommand As New OleDbCommand
        thecommand.Connection = glbDBConn
        thecommand.CommandText = thestring
        Try
            thecommand.ExecuteNonQuery()
            doArchExecute = True
        Catch exc As Exception
            DBErrorString = exc.Message
            doArchExecute = False
        End Try
    End Function
    Public Function ScanDBConnect() As Boolean
        DBErrorString = ""
        Try
            SCANDBConn.Close()
        Catch exc As Exception
        End Try
        Dim theDBString As String
        theDBString = myAppSettingsCollection.Item("TSSDBasePath").Value
        theDBString = theDBString & driveMap & "\Projects\" & thisProject & ".mdb"
        Try
            SCANDBConn = New OleDbConnection(theDBString)
            SCANDBConn.Open()
        Catch exc As Exception
            DBErrorString = exc.Message
            Return False
        End Try
        Return True
    End Function
    Public Function ArchDBConnect(ByVal theDBase As String) As Boolean
        DBErrorString = ""
        Try
            glbDBConn.Close()
        Catch exc As Exception
        End Try
        Dim theDBString As String

        theDBString = myAppSettingsCollection.Item("TSSDBasePath").Value
        theDBString = theDBString & theDBase
        Try
            glbDBConn = New OleDbConnection(theDBString)
            glbDBConn.Open()
        Catch exc As Exception
            DBErrorString = exc.Message
            Return False
        End Try
        Return True
    End Function
    Public Function RPTDBConnect(ByVal theDBase As String) As Boolean
        DBErrorString = ""
        Try
            RPTDBConn.Close()
            RPTDBConn.Dispose()
            RPTDBConn = Nothing
        Catch exc As Exception
        End Try
        Dim theDBString As String

        theDBString = myAppSettingsCollection.Item("TSSDBasePath").Value
        theDBString = theDBString & theDBase
        Try
            RPTDBConn = New OleDbConnection(theDBString)
            RPTDBConn.Open()
        Catch exc As Exception
            DBErrorString = exc.Message
            Return False
        End Try
        Return True
    End Function
    Public Function glbDBConnect(ByVal theDBase As String) As Boolean
        DBErrorString = ""
        Try
            glbDBConn.Close()
        Catch exc As Exception
        End Try
        Dim theDBString As String

        theDBString = myAppSettingsCollection.Item("TSSDBasePath").Value
        theDBString = theDBString & driveMap & "\" & theDBase
        Try
            glbDBConn = New OleDbConnection(theDBString)
            glbDBConn.Open()
        Catch exc As Exception
            DBErrorString = exc.Message
            Return False
        End Try
        Return True
    End Function
    Public Function ProjectDBConnect(ByVal theDBase As String) As Boolean
        '**************************************************************************
        '************   Connect to a project database 
        '****  Called when the user starts the program or changes project
        '***************************************************************************
        DBErrorString = ""
        Dim theDBString As String
        theDBString = myAppSettingsCollection.Item("TSSDBasePath").Value
        theDBString = theDBString & driveMap & "\Projects\" & theDBase
        Try
            ProjectDBConn = New OleDbConnection(theDBString)
            ProjectDBConn.Open()
        Catch exc As Exception
            DBErrorString = exc.Message
            Return False
        End Try
        Return True
    End Function
    Public Function CustomerDBConnect() As Boolean
        '***************************************************************************
        '************   Connect to the Customer database 
        '****  Called when the user starts the program 
        '***************************************************************************
        DBErrorString = ""
        CustomerDBConnect = True
        Dim theDBString As String
        theDBString = myAppSettingsCollection.Item("TSSDBasePath").Value
        theDBString = theDBString & driveMap & "\MT_DBases\Customer.mdb"
        Try
            CustomerDBConn = New OleDbConnection(theDBString)
            CustomerDBConn.Open()
        Catch exc As Exception
            DBErrorString = exc.Message
            Return False
        End Try
        Return True
    End Function
    Public Function TransDBConnect() As Boolean
        '***************************************************************************
        '************   Connect to the Transaction database 
        '****  Called when the user starts the program 
        '***************************************************************************
        DBErrorString = ""
        Dim theDBString As String
        theDBString = myAppSettingsCollection.Item("TSSDBasePath").Value
        theDBString = theDBString & driveMap & "\MT_DBases\Transactions.mdb"
        Try
            TransDBConn = New OleDbConnection(theDBString)
            TransDBConn.Open()
        Catch exc As Exception
            DBErrorString = exc.Message
            Return False
        End Try
        Return True
    End Function
    Public Function CloseTransDB() As Boolean
        TransDBConn.Close()
    End Function
    Public Function CloseCustomerDB() As Boolean
        '***************************************************************************
        '************   Close the Customer dataset and database
        '***************************************************************************
        CustomerDBConn.Close()
    End Function
    Public Function CloseProjectDB() As Boolean
        '***************************************************************************
        '************   Close the Project dataset and database
        '***************************************************************************
        ProjectDBConn.Close()
    End Function
    Public Function CloseSCANDB() As Boolean
        SCANDBConn.Close()
    End Function
    Public Function CloseGlbDB() As Boolean
        glbDBConn.Close()
    End Function
    Public Function CloseRPTDB() As Boolean
        RPTDBConn.Close()
    End Function
    Public Function doTransaction(ByVal thestring As String, ByVal ParamArray values() As Object) As Boolean
        '*************** try to do the database transaction
        DBErrorString = ""

        Dim theTry As Int32
        Dim success As Boolean = False
        If TransDBConn.State <> ConnectionState.Open Then
            If Not TransDBConnect() Then
                Return False
            End If
        End If
        Dim thecommand As New OleDbCommand
        thecommand.Connection = TransDBConn
        thecommand.CommandText = thestring
        ' The values fill the statement's ? marks in order.
        For Each value As Object In values
            thecommand.Parameters.AddWithValue("?", value)
        Next
        For theTry = 0 To 2
            Try
                thecommand.ExecuteNonQuery()
                success = True
            Catch exc As Exception
                If theTry < 2 Then
                    Thread.Sleep(500)
                Else
                    DBErrorString = exc.Message
                    success = False
                End If
            End Try
            If success Then Exit For
        Next
        If success Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function doMT_ProjectTblUpdate(ByRef theAdapter As OleDb.OleDbDataAdapter, ByVal theDataset As DataSet) As Boolean
        Dim retVal As Boolean = True
        Dim objBuilder As New OleDb.OleDbCommandBuilder(theAdapter)
        Try
            theAdapter.Update(theDataset, "aTable")
        Catch exc As Exception
            retVal = False
            DBErrorString = "Error during database access: " & exc.Message
        End Try
        Return retVal
    End Function
    Public Function getMT_ProjectTbl_no_error(ByRef theAdapter As OleDb.OleDbDataAdapter, ByVal theSQLString As String) As DataSet
        DBErrorString = ""
        If Not glbDBConnect("MT_DBases\MT_Project.mdb") Then
            Return Nothing
        End If
        theAdapter.SelectCommand = New OleDb.OleDbCommand(theSQLString, glbDBConn)

        Try
            glbDataset.Clear()
            glbDataset.Dispose()
        Catch EXC As Exception

        End Try
        glbDataset = New DataSet
        Try
            theAdapter.Fill(glbDataset, "aTable")
        Catch exc As Exception
            DBErrorString = "Error during database access: " & exc.Message
            Return Nothing
        End Try
        Return glbDataset
    End Function
    Public Function getMT_ProjectTbl(ByVal theSQLString As String) As DataSet
        DBErrorString = ""
        If Not glbDBConnect("MT_DBases\MT_Project.mdb") Then
            Return Nothing
        End If
        glbAdapter.SelectCommand = New OleDb.OleDbCommand(theSQLString, glbDBConn)

        Try
            glbDataset.Clear()
            glbDataset.Dispose()
        Catch EXC As Exception

        End Try
        glbDataset = New DataSet
        Try
            glbAdapter.Fill(glbDataset, "aTable")
        Catch exc As Exception
            DBErrorString = "Error during database access: " & exc.Message
            Return Nothing
        End Try
        If glbDataset.Tables(0).Rows.Count = 0 Then
            Return Nothing
        End If
        Return glbDataset
    End Function
    Public Function doMTProjectExecute(ByVal thestring As String) As Boolean
        DBErrorString = ""
        If Not glbDBConnect("MT_DBases\MT_Project.mdb") Then
            Return False
        End If
        Dim thecommand As New OleDbCommand
        thecommand.Connection = glbDBConn
        thecommand.CommandText = thestring
        Try
            thecommand.ExecuteNonQuery()
            doMTProjectExecute = True
        Catch exc As Exception
            DBErrorString = exc.Message
            doMTProjectExecute = False
        End Try

    End Function
    Public Function doExecute(ByVal theDB As String, ByVal thestring As String) As Boolean
        DBErrorString = ""
        If Not glbDBConnect(theDB) Then
            Return False
        End If
        Dim thecommand As New OleDbCommand
        thecommand.Connection = glbDBConn
        thecommand.CommandText = thestring
        Try
            thecommand.ExecuteNonQuery()
            doExecute = True
        Catch exc As Exception
            DBErrorString = exc.Message
            doExecute = False
        End Try
    End Function
    Public Function doProjectExecute(ByVal thestring As String) As Boolean
        '************************************************************************
        '********   This function does an execute on the Project database. 
        '********  return True if at least one record was affected
        '************************************************************************
        DBErrorString = ""
        Dim theCount As Int32
        Dim thecommand As New OleDbCommand
        thecommand.Connection = ProjectDBConn
        thecommand.CommandText = thestring
        Try
            theCount = thecommand.ExecuteNonQuery()
            If theCount > 0 Then
                doProjectExecute = True
            Else
                doProjectExecute = False
                DBErrorString = "UPDATE did not succeed."
            End If
        Catch exc As Exception
            DBErrorString = exc.Message
            doProjectExecute = False
        End Try
    End Function
    Public Function doDONORExecute(ByVal thestring As String) As Boolean
        '************************************************************************
        '********   This function does an execute on the Donor database. 
        '********  return True if successful
        '************************************************************************
        DBErrorString = ""
        Dim thecommand As New OleDbCommand
        '************** open the database   ( will always be ZALVINIADonor.mdb)
        Dim theDBString As String
        theDBString = myAppSettingsCollection.Item("TSSDBasePath").Value
        theDBString = theDBString & driveMap & "\MT_DBases\ZALVINIADonor.mdb"
        Dim DonorDBConn As OleDbConnection
        Try
            DonorDBConn = New OleDbConnection(theDBString)
            DonorDBConn.Open()
        Catch exc As Exception
            DBErrorString = exc.Message
            doDONORExecute = False
            Exit Function
        End Try

        thecommand.Connection = DonorDBConn
        thecommand.CommandText = thestring
        Try
            thecommand.ExecuteNonQuery()
            doDONORExecute = True
        Catch exc As Exception
            DBErrorString = exc.Message
            doDONORExecute = False
        End Try
        DonorDBConn.Close()
    End Function

    Public Function doCustomerExecute(ByVal thestring As String) As Boolean
        '************************************************************************
        '********   This function does an execute on the Customer database. 
        '********  return True if successful
        '************************************************************************
        DBErrorString = ""
        Dim thecommand As New OleDbCommand
        thecommand.Connection = CustomerDBConn
        thecommand.CommandText = thestring
        Try
            thecommand.ExecuteNonQuery()
            doCustomerExecute = True
        Catch exc As Exception
            DBErrorString = exc.Message
            doCustomerExecute = False
        End Try
    End Function

    Public Function getDataset(ByVal theDB As Integer, ByVal theTable As String, ByVal theWhere As String) As DataSet
        '*************************************************************************
        '*****    Returns a dataset containing all records from "theTable" which
        '*****  meet the "theWhere" clause conditions.
        '******  Returns Nothing if no records are found, so check for that
        '*****   There are two databases  0=Customer 1=Project
        '*************************************************************************
        '**************  Setup a connection to the customer database and a dataset
        DBErrorString = ""
        Dim resultSet As DataSet
        Dim ourDataset As New DataSet
        If theDB = 0 Then
            '************ open the customer database
            If CustomerDBConn Is Nothing Then
                CustomerDBConn = theDBClass.CustomerDBConn
            End If
            Try
                CustomerDataset.Clear()
                CustomerDataset.Dispose()
            Catch
            End Try
            CustomerDataset = New DataSet
            Try
                CustomerAdapter.Dispose()
            Catch
            End Try
            CustomerAdapter = New OleDb.OleDbDataAdapter("Select * from [" & theTable & "] " & theWhere, CustomerDBConn)

            CustomerAdapter.Fill(CustomerDataset, "theTable")
            If CustomerDataset.Tables(0).Rows.Count = 0 Then
                resultSet = Nothing
            Else
                resultSet = CustomerDataset
            End If

        ElseIf theDB = 1 Then
            '************ open the Project database
            If ProjectDBConn Is Nothing Then
                ProjectDBConn = theDBClass.ProjectDBConn
            End If
            Try
                ProjectDataset.Clear()
                ProjectDataset.Dispose()
                ProjectDataset = New DataSet
            Catch
            End Try
            ProjectDataset = New DataSet
            Try
                ProjectAdapter.Dispose()
            Catch
            End Try
            ProjectAdapter = New OleDb.OleDbDataAdapter("Select * from [" & theTable & "] " & theWhere, ProjectDBConn)
            Try
                ProjectAdapter.Fill(ProjectDataset, "theTable")
            Catch exc As Exception
                DBErrorString = exc.Message
                Return Nothing
            End Try
            If ProjectDataset.Tables(0).Rows.Count = 0 Then
                resultSet = Nothing
            Else
                resultSet = ProjectDataset
            End If
        Else
            resultSet = Nothing
        End If
        Return resultSet
    End Function
    Public Function getGlbDataset(ByVal theDB As String, ByVal theSQLString As String) As DataSet
        '*************************************************************************
        '*****    Returns a dataset containing all records from "theTable" which
        '*****  meet the "theWhere" clause conditions.
        '******  Returns Nothing if no records are found, so check for that
        '*****   theDB is the complete relative path + database name
        '*************************************************************************
        DBErrorString = ""
        If Not glbDBConnect(theDB) Then
            Return Nothing
        End If

        '************ open the database
        Try
            glbDataset.Clear()
            glbDataset.Dispose()
            glbDataset = New DataSet
        Catch exc As Exception
        End Try
        glbDataset = New DataSet
        Try
            glbAdapter.Dispose()
        Catch exc As Exception
        End Try
        glbAdapter = New OleDb.OleDbDataAdapter(theSQLString, glbDBConn)
        Try
            glbAdapter.Fill(glbDataset, "theTable")
        Catch exc As Exception
            DBErrorString = exc.Message
            Return Nothing
        End Try
        If glbDataset.Tables(0).Rows.Count = 0 Then
            getGlbDataset = Nothing
        Else
            getGlbDataset = glbDataset
        End If

    End Function
    Public Function getScanDataset(ByVal theSQLString As String) As DataSet
        '*************************************************************************
        '*****    Returns a dataset containing all records from "theSQLString" 
        '*****  This function is entirely self-contained and takes a SQL string as a parameter
        '*****   theDB is the complete relative path + database name
        '*************************************************************************
        DBErrorString = ""
        If Not ScanDBConnect() Then
            Return Nothing
        End If

        '************ open the database
        Try
            ScanDataset.Clear()
            ScanDataset.Dispose()
            ScanDataset = New DataSet
        Catch exc As Exception
        End Try
        ScanDataset = New DataSet
        Try
            ScanAdapter.Dispose()
        Catch exc As Exception
        End Try
        ScanAdapter = New OleDb.OleDbDataAdapter(theSQLString, SCANDBConn)
        Try
            ScanAdapter.Fill(ScanDataset, "theTable")
        Catch exc As Exception
            DBErrorString = exc.Message
            Return Nothing
        End Try
        If ScanDataset.Tables(0).Rows.Count = 0 Then
            getScanDataset = Nothing
        Else
            getScanDataset = ScanDataset
        End If

    End Function
    Public Function getRPTDataset(ByVal theDB As String, ByVal theSQLString As String) As DataSet
        '*************************************************************************
        '*****    Returns a dataset containing all records from "theTable" which
        '*****  meet the "theWhere" clause conditions.
        '******  Returns Nothing if no records are found, so check for that
        '*****   theDB is the complete relative path + database name
        '*************************************************************************
        DBErrorString = ""
        If Not RPTDBConnect(Application.StartupPath & theDB) Then
            Return Nothing
        End If

        '************ open the database
        Try
            glbDataset.Clear()
            glbDataset.Dispose()
            glbDataset = New DataSet
        Catch
        End Try
        glbDataset = New DataSet
        Try
            glbAdapter.Dispose()
            glbAdapter = Nothing
        Catch

        End Try
        glbAdapter = New OleDb.OleDbDataAdapter(theSQLString, RPTDBConn)
        Try
            glbAdapter.Fill(glbDataset, "theTable")
        Catch exc As Exception
            DBErrorString = exc.Message
            Return Nothing
        End Try
        If glbDataset.Tables(0).Rows.Count = 0 Then
            getRPTDataset = Nothing
        Else
            getRPTDataset = glbDataset
        End If

    End Function
    Public Function getDatasetSubset(ByVal theDB As Integer, ByVal theSQLString As String, ByVal theWhere As String) As DataSet
        '*************************************************************************
        '*****    Returns a dataset containing all records from "theTable" which
        '*****  meet the "theWhere" clause conditions.
        '******  Returns Nothing if no records are found, so check for that
        '*************************************************************************
        '**************  Setup a connection to the customer database and a dataset
        DBErrorString = ""
        Dim resultSet As DataSet
        Dim ourDataset As New DataSet
        If theDB = 0 Then
            '************ open the customer database
            If CustomerDBConn Is Nothing Then
                CustomerDBConn = theDBClass.CustomerDBConn
            End If
            Try
                CustomerDataset.Clear()
                CustomerDataset.Dispose()
            Catch
            End Try
            CustomerDataset = New DataSet
            Try
                CustomerAdapter.Dispose()
            Catch
            End Try
            CustomerAdapter = New OleDb.OleDbDataAdapter(theSQLString & theWhere, CustomerDBConn)
            Try
                CustomerAdapter.Fill(CustomerDataset, "theTable")
            Catch exc As Exception
                DBErrorString = exc.Message
                Return Nothing
            End Try
            If CustomerDataset.Tables(0).Rows.Count = 0 Then

                resultSet = Nothing
            Else
                resultSet = CustomerDataset
            End If
        ElseIf theDB = 1 Then
            '************ open the Project database
            If ProjectDBConn Is Nothing Then
                ProjectDBConn = theDBClass.ProjectDBConn
            End If
            Try
                ProjectDataset.Clear()
                ProjectDataset.Dispose()
                ProjectDataset = New DataSet
            Catch
            End Try
            ProjectDataset = New DataSet
            Try

                ProjectAdapter.Dispose()
            Catch
            End Try
            ProjectAdapter = New OleDb.OleDbDataAdapter(theSQLString & theWhere, ProjectDBConn)
            Try
                ProjectAdapter.Fill(ProjectDataset, "theTable")
            Catch exc As Exception
                Return Nothing
            End Try
            If ProjectDataset.Tables(0).Rows.Count = 0 Then
                resultSet = Nothing
            Else
                resultSet = ProjectDataset
            End If
        Else
            resultSet = Nothing
        End If
        Return resultSet
    End Function
    Public Function InsertRow(ByVal thisDataset As DataSet, ByVal thisTable As String, ByVal thisRow As Integer, ByVal ignoreThisIDColumn As String, ByVal fullTargetDBPath As String) As Boolean
        '***************************
        '*** thisdataset is the dataset with the row in is
        '*** thistable in the name of the table that row is to be inserted into in the ACCESS database
        '*** thisRow is the actual row to be inserted
        '*** Fixup the date/time stuff   but dont prepare a date type field that is null (empty) to be inserted
        '*** ignoreThisIDColumn is the name of the column (it it exists) to be ignored. i.e. it is typically an autoincrement column 
        '******  and an attempt to put a value into it will cause an error
        '**************************

        DBErrorString = ""
        Dim i As Integer
        Dim theInsertString As String
        Dim theValueString As String

        ' start building the insert string
        theInsertString = "INSERT INTO [" & thisTable & "] ([" ' the first part

        '***** Next part of the first headere
        theValueString = " VALUES ("

        '**************** Build the rest of the header and Values correctly
        InsertRow = True
        Dim tmpstring As String
        For i = 0 To thisDataset.Tables(0).Columns.Count - 1 ' rolling through the columns


            If thisDataset.Tables(0).Columns(i).ColumnName.ToUpper <> ignoreThisIDColumn Then

                theInsertString = theInsertString & thisDataset.Tables(0).Columns(i).ColumnName & "], ["

                If thisDataset.Tables(0).Columns(i).DataType Is GetType(System.String) Then

                    If thisDataset.Tables(0).Rows(thisRow).Item(i) Is System.DBNull.Value Then
                        tmpstring = ""
                    Else
                        tmpstring = thisDataset.Tables(0).Rows(thisRow).Item(i)
                    End If
                    tmpstring = tmpstring.Replace("'", "''")
                    theValueString = theValueString & "'" & tmpstring & "', "
                ElseIf thisDataset.Tables(0).Columns(i).DataType Is GetType(System.DateTime) Then
                    If thisDataset.Tables(0).Rows(thisRow).Item(i) Is System.DBNull.Value Then
                        theValueString = theValueString & "NULL, "
                    Else
                        theValueString = theValueString & "#" & CDate(thisDataset.Tables(0).Rows(thisRow).Item(i)).ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "#, "
                    End If
                ElseIf thisDataset.Tables(0).Columns(i).DataType Is GetType(System.Decimal) Then
                    If thisDataset.Tables(0).Rows(thisRow).Item(i) Is System.DBNull.Value Then
                        theValueString = theValueString & "0, "
                    Else
                        theValueString = theValueString & CStr(Val(thisDataset.Tables(0).Rows(thisRow).Item(i))) & ", "
                    End If
                Else
                    theValueString = theValueString & thisDataset.Tables(0).Rows(thisRow).Item(i) & ", "
                End If
            End If
        Next
        ' chop off the last characters of the both sections (the ", ") and cap each off with the closing parenns
        theInsertString = theInsertString.Substring(0, theInsertString.Length - 3) & ")"
        theValueString = theValueString.Substring(0, theValueString.Length - 2) & ")"
        ' Everything is groovy... execute the insert commmand

        theDBClass.doArchExecute(fullTargetDBPath, theInsertString & theValueString)

        ' did it work?
        If Not DBErrorString = "" Then
            InsertRow = False
        End If


    End Function

    Public Function copyTableAndData(ByVal theSRCDB As String, ByVal theSRCTable As String, ByVal theDESTDB As String) As Boolean
        '*****************************************************************
        '*******  This function copies "theSRCTable" from "theSRCDB" to the new database "theDESTDB"
        '*****************************************************************

        DBErrorString = ""
        If Not ArchDBConnect(theSRCDB) Then
            Return False
        End If

        Dim thecommand As New OleDbCommand
        thecommand.Connection = glbDBConn
        thecommand.CommandText = "SELECT * INTO [DATABASE=" & theDESTDB & ";].[" & theSRCTable & "] FROM [" & theSRCTable & "]"
        Try
            thecommand.ExecuteNonQuery()
            Return True
        Catch exc As Exception
            DBErrorString = exc.Message
            Return False
        End Try

    End Function
    Public Function copyTableAndDataToNew(ByVal theSRCDB As String, ByVal theSRCTable As String, ByVal theDESTDB As String, ByVal theDESTTable As String) As Boolean
        '*****************************************************************
        '*******  This function copies "theSRCTable" from "theSRCDB" to a new database "theDESTDB"
        '*****  theDESTDB must not exist, and it will name the table created "theDESTTable"
        '*****************************************************************

        DBErrorString = ""
        If Not glbDBConnect(theSRCDB) Then
            Return False
        End If

        Dim thecommand As New OleDbCommand
        thecommand.Connection = glbDBConn
        thecommand.CommandText = "SELECT * INTO [DATABASE=" & theDESTDB & ";].[" & theDESTTable & "] FROM [" & theSRCTable & "]"
        Try
            thecommand.ExecuteNonQuery()
            Return True
        Catch exc As Exception
            DBErrorString = exc.Message
            Return False
        End Try

    End Function
    Public Sub New()
        doGetCurrencySymbol()
    End Sub
    Public Function getScanID(ByVal whichWay As String, ByVal custLastNameOnly As String, ByVal custFirstNameOnly As String, ByVal hisKnownAs As String, ByVal theShowID As Integer, ByVal thePerfID As Integer) As Integer
        '*************************************
        '*** Get the ID from the SCAN table that matches the "key"
        '*** if the ID is not found, get a new one from the SCAN table and return it
        '*** Can be called with "DO_NOT_ADD" for the "key"
        '*************************************
        Dim theSCANDataset As New DataSet
        If whichWay = "DO_NOT_ADD" Then
            '********* Get the ID from the SCAN table that matches the "key". 
            '*************** We look for the "key" value based on PerfID  (i.e. Who they are, and what performance they we at)
            '*********** Read in the SCAN database table matching the Showid. Could be any performance
            theSCANDataset = theDBClass.getScanDataset("Select ID FROM [Scan_" & Format(theShowID, "00") & "] where PerfID=" & thePerfID & " and KnownAs='" & Replace(hisKnownAs, "'", "''") & "'")
            ' loop thru the scan db looking for the "Key" to match
            Try
                getScanID = theSCANDataset.Tables(0).Rows(0).Item("ID") '*** if we found the scanID in the SCAN table return it 
                theSCANDataset.Clear()
                theSCANDataset.Dispose()
                theSCANDataset = Nothing
            Catch EXC As Exception
                getScanID = -1 ' a clue that we didn't find it
            End Try
            CloseSCANDB()
        Else
            '********* Get the next ID to be used in the SCAN table, write the record and return the new ScanID
            '*************** We look for the "key" value based on PerfID  (i.e. Who they are, and what performance they we at)
            '*********** Read in the SCAN database table matching the Showid. Could be any performance
            theSCANDataset = theDBClass.getScanDataset("Select MAX(ID) as theMAX FROM [Scan_" & Format(theShowID, "00") & "]")
            ' Get the SCAN records max id and increment by one
            Try
                getScanID = theSCANDataset.Tables(0).Rows(0).Item("theMAX") + 1 '*** if we found the max ID in the SCAN table return it  plus one to use as the new scanid
                theSCANDataset.Clear()
                theSCANDataset.Dispose()
                theSCANDataset = Nothing
            Catch EXC As Exception
                getScanID = -1 ' a clue that we didn't find it
            End Try
            CloseSCANDB()

            Dim theSCANcommand As New OleDbCommand
            theDBClass.ScanDBConnect()
            theSCANcommand.Connection = theDBClass.SCANDBConn
            theSCANcommand.CommandText = "INSERT INTO [Scan_" & Format(theShowID, "00") & "]" & " ([last], [first], [origDateSold], [KnownAs], [ShowID], [PerfID]) VALUES (?, ?, ?, ?, ?, ?)"
            theSCANcommand.Parameters.AddWithValue("?", If(custLastNameOnly, ""))
            theSCANcommand.Parameters.AddWithValue("?", If(custFirstNameOnly, ""))
            theSCANcommand.Parameters.AddWithValue("?", Format(Now(), "MM/dd/yy hh:mm:ss tt"))
            theSCANcommand.Parameters.AddWithValue("?", If(hisKnownAs, ""))
            theSCANcommand.Parameters.AddWithValue("?", theShowID)
            theSCANcommand.Parameters.AddWithValue("?", thePerfID)
            Try
                Dim theRecCount As Integer = theSCANcommand.ExecuteNonQuery()
            Catch EXC As Exception
                DBErrorString = EXC.Message
                getScanID = -1
            End Try
            theDBClass.CloseSCANDB()
        End If
    End Function


End Class
