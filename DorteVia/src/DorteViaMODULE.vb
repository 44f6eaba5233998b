' Holds the program-wide state for the ticketing application: configuration values, seat-state and
' ticket-object codes, a seat-image table and the shared DBClass instance. Init must run first,
' since it loads DorteVia.config from the application folder, derives display strings and flags
' from it, and opens the customer and transaction databases through theDBClass. The image routines
' store, resize, read back and measure the one image row (objTypeImage) of the ticket template
' currently selected in frmTicketEditor, all in Tickets.mdb. validOperations reads the TheKey
' table, decrypts the access code and renewal key, and sets TSSFREE. When the stored key is
' missing, malformed, mismatched or expired, it writes a temporary key instead.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Diagnostics
Imports System.Data.OleDb
Imports System.IO

Module DorteViaMODULE
    ''' <summary>
    ''' Filled by Init through OpenConfig, and myAppSettingsCollection then points at its settings;
    ''' every later config lookup depends on that call having succeeded.
    ''' </summary>
    Public myConfigFile As New ConfigFile
    Private AppPath As String
    Public myAppSettingsCollection As ConfigFile.AppSettings
    ''' <summary>
    ''' Read from the config in Init; each is set to "" when its key is missing, so later code sees
    ''' an empty path rather than Nothing.
    ''' </summary>
    Public ZALVINIAInternetSalesCGI_DATAPATH, ZALVINIAInternetSalesPATH As String
    Public ZALVINIAInternetSalesNoShowsYet As String
    Public cameFromMenu As Boolean
    Public PKG_or_NO As Boolean

    Public Const MAXROW As Integer = 36
    Public Const MAXCOL As Integer = 75

    Public Const startingTopOffset As Integer = 0
    Public Const startingLeftOffset As Integer = 10

    Public Const iconWidth As Integer = 12
    Public Const iconHeight As Integer = 14

    Public Const SRC_COPY As Integer = 13369376

    ''' <summary>
    ''' A VB array declared with upper bound 10800, so it holds 10801 entries, indexed 0 to 10800.
    ''' </summary>
    Public ctlImage(10800) As ctlImage_Type
    Public ctlImageCount As Integer

    Public Structure ctlImage_Type
        Public Tag As String
        Public Left As Integer
        Public Top As Integer
        Public CustomerID As Long
        Public KnownAs As String
        Public SectionID As Integer
        Public PrModel As Integer
        Public PriceQuote As Char
        Public RC As String
    End Structure

    ''' <summary>
    ''' Screen seat states are one-character strings, while the DB codes and some seat kinds below
    ''' are Integers, so a comparison must use the constant of the matching type.
    ''' </summary>
    Public Const AVAIL As String = "0"
    Public Const AISLE As String = "1"  ' at this location, we now find aisles...
    Public Const REMOVE As String = "2"
    Public Const ADA As String = "3"
    Public Const TEMP_HOLD As String = "4"
    Public Const SOLD As String = "9"
    Public Const COMP_SEAT As Integer = 5
    Public Const HOUSE_SEAT As Integer = 6
    Public Const RESERVED_SEAT As Integer = 7
    Public Const OBS As String = "8"
    Public Const SOLD_DB As Integer = 9
    Public Const TEMPORARY_HOLD As Integer = -9
    Public Const COMP_SEAT_DB As Integer = -99
    Public Const HOUSE_SEAT_DB As Integer = -98
    Public Const RESERVED_SEAT_DB As Integer = -97
    Public Const GOLD_SEAT_DB As Integer = -96

    Public whichKindofPlan As Integer
    Public Const CREATE_NEW As Integer = 0
    Public Const EDIT_OLD As Integer = 1

    Public IM_PELRADOR As Boolean = False

    Public TicketEditorImageName As String

    ''' <summary>
    ''' Set only by validOperations: -1 for a valid or permanent key, 1 when the renewal key
    ''' contains "PLUS_", and 0 otherwise.
    ''' </summary>
    Public TSSFREE As Integer

    Public DONOTSET_PAPERSIZE As Boolean
    Public wasInError As Boolean
    Public useROW_SEAT_Words As Boolean

    Public STATEStr As String
    Public ZIPPOSTALStr As String

    'Object types for ticket color schemes
    Public Const objTypeShowName As Integer = 1
    Public Const objTypePerformanceDate As Integer = 2
    Public Const objTypeSeat As Integer = 3
    Public Const objTypePerformanceTime As Integer = 4
    Public Const objTypeTheaterSection As Integer = 5
    Public Const objTypeTicketAmount As Integer = 6
    Public Const objTypeCustName As Integer = 7
    Public Const objTypeCustAddr1 As Integer = 8
    Public Const objTypeCustAddr2 As Integer = 9
    Public Const objTypeCustCityState As Integer = 10
    Public Const objTypeCustZip As Integer = 11
    Public Const objTypeTextBox As Integer = 12
    Public Const objTypeAisleIndicator As Integer = 13
    Public Const objTypeCardNumber As Integer = 14
    Public Const objTypeThisIsYourReceipt As Integer = 15
    Public Const objTypePrModelDesc As Integer = 16
    Public Const objTypePerfDateShort As Integer = 17
    Public Const objTypeSFT1 As Integer = 18
    Public Const objTypeSFT2 As Integer = 19
    Public Const objTypeSFT3 As Integer = 20
    Public Const objTypeSFT4 As Integer = 21
    Public Const objTypeLastNameOnly As Integer = 22
    Public Const objTypeServiceCharge As Integer = 23
    Public Const objTypeImage As Integer = 24
    Public Const objTypePrCatDesc As Integer = 25
    Public Const objTypeBarCode As Integer = 26
    Public Const objTypePKGTextBox As Integer = 27
    Public Const objTypePKGAllocAmt As Integer = 28

    ' *************************************************************************************
    ' *                        ROUTINES TO DEAL WITH IMAGES
    ' *************************************************************************************

    Public Const Blocksize As Integer = 32768

    ''' <summary>
    ''' Rewrites the stored width and height of the selected template's image row. Invariant culture
    ''' keeps the decimal point a period in any locale, so 1.5 is written as 1.5 rather than "1,5",
    ''' which SQL would read as two values. Any error is swallowed, so the caller gets no sign of
    ''' failure.
    ''' </summary>
    Public Sub doImageSizeUpdate(ByVal objSizeWidth As Double, ByVal objSizeHeight As Double)
        Dim iCmd As New OleDbCommand
        Try
            ' The connection is taken from theDBClass right after this call, so the call has to
            ' come first.
            theDBClass.glbDBConnect("MT_Dbases\Tickets.mdb")
            iCmd.Connection = theDBClass.glbDBConn
            iCmd.CommandText = "Update tickets SET objSizeWidth = " & objSizeWidth.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", objSizeHeight = " & objSizeHeight.ToString(System.Globalization.CultureInfo.InvariantCulture) & " Where TicketTemplateID=" & frmTicketEditor.theSelectedTemplateID & " and objTypeID=" & objTypeImage
            iCmd.ExecuteNonQuery()
        Catch iexp As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Replaces the template's image: the old image row is deleted and a new one is inserted, so
    ''' the template keeps a single image row. The text and the picture bytes go in as positional
    ''' "?" parameters.
    ''' </summary>
    Public Sub doImageInsert(ByVal objLocationX As Double, ByVal objLocationY As Double, ByVal objSizeWidth As Double, ByVal objSizeHeight As Double, ByVal objObjectText As String)

        Dim s As FileStream
        Dim iCmd As New OleDbCommand

        ' Both Nothing and an empty name leave the database untouched.
        If IsNothing(TicketEditorImageName) Then Exit Sub
        If TicketEditorImageName = "" Then Exit Sub

        ' Only the part before the first "|" is used as the file path; "C:\pics\logo.bmp|x" gives
        ' "C:\pics\logo.bmp".
        Dim theArgs() As String = TicketEditorImageName.Split(CType("|", Char))

        ' The stream is opened before the Try, so an exception from a missing or locked file
        ' reaches the caller rather than the message box below.
        s = New FileStream(theArgs(0), FileMode.Open, FileAccess.Read)

        Try
            theDBClass.glbDBConnect("MT_Dbases\Tickets.mdb")
            'Remove an already entered image.
            iCmd.CommandText = "delete from tickets where ticketTemplateID = " & frmTicketEditor.theSelectedTemplateID & " and objTypeID=" & objTypeImage
            iCmd.Connection = theDBClass.glbDBConn
            iCmd.ExecuteNonQuery()

            iCmd.CommandText = "insert into tickets (TicketTemplateID, objTypeID, objLocationX, objLocationY, objSizeWidth, objSizeHeight, objObjectText, objImage) VALUES ( " & frmTicketEditor.theSelectedTemplateID & ", " & objTypeImage & ", " & objLocationX & ", " & objLocationY & ", " & objSizeWidth.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & objSizeHeight.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", ?, ? )"

            ' The bounds 0 To Length-1 make the array exactly the file's length in bytes.
            Dim blob(0 To s.Length - 1) As Byte
            s.Read(blob, 0, blob.Length)
            s.Close()

            ' OleDb binds "?" placeholders by position, so this text parameter must be added
            ' before the picture parameter; Nothing is stored as "".
            iCmd.Parameters.AddWithValue("@ObjectText", If(objObjectText, ""))

            ' The image is passed as a LongVarBinary parameter whose size is the byte count and
            ' whose value is the whole array.
            Dim param As New OleDbParameter("@Picture", OleDbType.LongVarBinary, blob.Length, ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "", DataRowVersion.Current, False, blob)

            iCmd.Parameters.Add(param)
            iCmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox("Error inserting IMAGE into TICKET TEMPLATE:" & ex.Message, MsgBoxStyle.Critical, "Sorry")
        Finally
            ' Reached on both success and error paths, so the stream is closed even when the
            ' insert fails.
            s.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Returns True only when the stored bytes were decoded into theBox. No dataset, no row, or a
    ''' failed conversion (for example a DBNull image) returns False; a failed conversion shows a
    ''' message first.
    ''' </summary>
    Public Function doImageGet(ByRef theBox As PictureBox) As Boolean
        Dim done As Boolean = False

        Dim myDS As New DataSet

        myDS = theDBClass.getGlbDataset("MT_DBases\Tickets.mdb", "SELECT objImage, objLocationX, objLocationY, objSizeWidth, objSizeHeight FROM [Tickets] WHERE [objTypeID] = " & objTypeImage & " and [TicketTemplateID]=" & frmTicketEditor.theSelectedTemplateID)

        If Not myDS Is Nothing Then
            ' Exit Function here returns the Boolean default, False.
            If myDS.Tables(0).Rows.Count = 0 Then Exit Function
            Dim THE_ITEM As Object
            Try
                THE_ITEM = myDS.Tables(0).Rows(0)(0)
            Catch anError As Exception
                MsgBox("There was a conversion error when assigning 'THE_ITEM' :" & anError.Message, MsgBoxStyle.Critical, "Sorry")
                Exit Function
            End Try
            Dim CORRECT_OBJECT() As Byte
            Try
                ' A DBNull or non-binary column value makes this cast throw, which ends in the
                ' message and a False result.
                CORRECT_OBJECT = CType(THE_ITEM, Byte())
            Catch anError As Exception
                MsgBox("There was a conversion error when assigning 'CORRECT_OBJECT' :" & anError.Message, MsgBoxStyle.Critical, "Sorry")
                Exit Function
            End Try

            If CORRECT_OBJECT Is Nothing Then
            Else
                ' The stream is left open, because an Image created by FromStream needs its stream
                ' for as long as the image is used.
                Dim m As New System.IO.MemoryStream
                m.Write(CORRECT_OBJECT, 0, CORRECT_OBJECT.Length)
                m.Position = 0
                theBox.Image = System.Drawing.Image.FromStream(m)
                ' CInt rounds stored doubles half to even, so a width of 12.5 becomes 12 and 13.5
                ' becomes 14.
                theBox.Width = CInt(myDS.Tables(0).Rows(0)("objSizeWidth"))
                theBox.Height = CInt(myDS.Tables(0).Rows(0)("objSizeHeight"))
                theBox.Left = CInt(myDS.Tables(0).Rows(0)("objLocationX"))
                theBox.Top = CInt(myDS.Tables(0).Rows(0)("objLocationY"))
                done = True
            End If
        End If

        Return done

    End Function

    ''' <summary>
    ''' Returns the stored size of the template's image through the ByRef arguments. When there is
    ''' no dataset or no row, the arguments keep whatever values the caller passed in, so those act
    ''' as defaults. CDbl keeps fractions, unlike the CInt rounding in doImageGet.
    ''' </summary>
    Public Sub doGetImageDimensions(ByRef aWidth As Double, ByRef aHeight As Double)
        Dim myDS As DataSet

        Dim theBox As New PictureBox

        myDS = New DataSet
        myDS = theDBClass.getGlbDataset("MT_DBases\Tickets.mdb", "SELECT  objSizeWidth, objSizeHeight FROM [Tickets] WHERE [objTypeID] = " & objTypeImage & " and [TicketTemplateID]=" & frmTicketEditor.theSelectedTemplateID)

        If Not myDS Is Nothing Then
            If myDS.Tables(0).Rows.Count = 0 Then Exit Sub
            aWidth = CDbl(myDS.Tables(0).Rows(0)("objSizeWidth"))
            aHeight = CDbl(myDS.Tables(0).Rows(0)("objSizeHeight"))
        End If

    End Sub

    ' *************************************************************************************
    ' *                        ROUTINES TO DEAL WITH COPY PROTECTION
    ' *************************************************************************************
    Public Sub validOperations()
        ' The renewal key has the form "<access code>=<date>", "TempKey=<date>" or
        ' "<code>=PLUS_<date>". The text after "=" must parse as a date, and the text before it is
        ' matched against the decrypted access code.
        Dim accessCode, renewalKey As String

        Dim myCypher As New cypher
        Dim LoopUntil As Date
        Dim LoopNow As Date

        Dim mydataset As New DataSet

        Dim tempStr As String
        Dim whereAt As Integer
        TSSFREE = 0

        ' DBErrorString is checked before the dataset, so a read error ends the check with TSSFREE
        ' still 0.
        mydataset = theDBClass.getDataset(0, "TheKey", "")

        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the THE_KEY: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If


        If Not mydataset Is Nothing AndAlso mydataset.Tables(0).Rows.Count <> 0 Then

            ' DBNull columns become "" so the string calls below cannot fail on a null.
            If mydataset.Tables(0).Rows(0).Item("AccessCode") IsNot System.DBNull.Value Then
                accessCode = myCypher.DecryptString(CStr(mydataset.Tables(0).Rows(0).Item("AccessCode")), "PLACEHOLDER_KEY", "PLACEHOLDER_IV")
            Else
                accessCode = ""
            End If

            If mydataset.Tables(0).Rows(0).Item("RenewalKey") IsNot System.DBNull.Value Then
                renewalKey = myCypher.DecryptString(CStr(mydataset.Tables(0).Rows(0).Item("RenewalKey")), "PLACEHOLDER_KEY", "PLACEHOLDER_IV")
            Else
                renewalKey = ""
            End If

            ' This exact renewal key skips every other check and marks the copy as valid (-1).
            If renewalKey = "Alway$Valid" Then
                TSSFREE = -1
                Exit Sub
            End If

            ' When both values are "FREE", the routine leaves with TSSFREE 0 and writes nothing.
            If accessCode = "FREE" And renewalKey = "FREE" Then Exit Sub

            ' "PLUS_" anywhere in the key sets 1, which the paths below keep unless they set -1 or
            ' 0 explicitly.
            If renewalKey.IndexOf("PLUS_") <> -1 Then
                TSSFREE = 1
            End If
            whereAt = renewalKey.IndexOf("=")
            If whereAt = -1 Then
                MsgBox("Your renewal key appears to be corrupted!" & vbCrLf & vbCrLf & "A 2-week grace period key will be created." & vbCrLf & vbCrLf & "Please contact Sourcecode, Inc. for a new key.", MsgBoxStyle.Critical, "Warning!")
                ' The grace date is today plus 15 days. DateSerial rolls an overflowing day into
                ' the next month, so day 20 + 15 becomes day 5 of the following month. The "MMMM
                ' dd,yyyy" text is what IsDate and CDate parse back on the next run.
                tempStr = "TempKey=" & Format(DateSerial(CInt(Format(Now, "yy")), CInt(Format(Now, "MM")), CInt(Format(Now, "dd")) + 15), "MMMM dd,yyyy")

                theDBClass.doCustomerExecute("UPDATE [TheKey] SET [RenewalKey]='" & myCypher.EncryptString(tempStr, "PLACEHOLDER_KEY", "PLACEHOLDER_IV") & "'")
                Exit Sub
            End If
            ' Skips the 5 characters of "PLUS_". For "ABC=PLUS_<date>", "=" is at 3, whereAt
            ' becomes 8, and the date text starts at index 9.
            If TSSFREE = 1 Then whereAt += 5

            If Not IsDate(renewalKey.Substring(whereAt + 1)) Then
                MsgBox("Your renewal key appears to be corrupted!" & vbCrLf & vbCrLf & "A 2-week grace period key will be created." & vbCrLf & vbCrLf & "Please contact Sourcecode, Inc. for a new key.", MsgBoxStyle.Critical, "Warning!")
                tempStr = "TempKey=" & Format(DateSerial(CInt(Format(Now, "yy")), CInt(Format(Now, "MM")), CInt(Format(Now, "dd")) + 15), "MMMM dd,yyyy")

                theDBClass.doCustomerExecute("UPDATE [TheKey] SET [RenewalKey]='" & myCypher.EncryptString(tempStr, "PLACEHOLDER_KEY", "PLACEHOLDER_IV") & "'")
                Exit Sub
            End If
            LoopUntil = CDate(renewalKey.Substring(whereAt + 1))
            LoopNow = Now()

            ' A "TempKey" prefix means a grace key is active: when it is expired, MenuItem1 on the
            ' main form is disabled and TSSFREE is set to 0; otherwise only a warning is shown.
            If renewalKey.Substring(0, whereAt) = "TempKey" Then
                If (LoopNow > LoopUntil) Then
                    MsgBox("Your renewal grace period has expired. Please contact Sourcecode, Inc. to continue 'ZALVINIA-PRO' operation.", MsgBoxStyle.Critical, "Sorry")
                    frmMain.Form.MenuItem1.Enabled = False
                    TSSFREE = 0
                    Exit Sub
                End If
                MsgBox("You are operating under a grace period (temporary) key. Please contact Sourcecode, Inc. for a renewal key.", MsgBoxStyle.Critical, "Warning!")
            Else
                ' Recomputed from the "=" so that the prefix compared with the access code
                ' excludes the PLUS_ shift applied earlier.
                whereAt = renewalKey.IndexOf("=")

                ' A mismatch writes a grace key but does not exit, so the expiry test below still
                ' runs and can still set -1.
                If accessCode <> renewalKey.Substring(0, whereAt) Then
                    MsgBox("Your 'access code' is either missing or has been tampered with, a grace period key will be created." & vbCrLf & vbCrLf & "Please contact Sourcecode, Inc. for an 'access code' and renewal key.", MsgBoxStyle.Critical, "Warning!")
                    tempStr = "TempKey=" & Format(DateSerial(CInt(Format(Now, "yy")), CInt(Format(Now, "MM")), CInt(Format(Now, "dd")) + 15), "MMMM dd,yyyy")

                    theDBClass.doCustomerExecute("UPDATE [TheKey] SET [RenewalKey]='" & myCypher.EncryptString(tempStr, "PLACEHOLDER_KEY", "PLACEHOLDER_IV") & "'")
                End If


                ' An expired key writes a 15-day grace key and leaves TSSFREE at 0 or 1; an
                ' unexpired one sets -1.
                If (LoopNow > LoopUntil) Then

                    MsgBox("Your renewal key has expired. A 2-week grace period key will be created. Please contact Sourcecode, Inc. for a renewal key.", MsgBoxStyle.Critical, "Warning!")

                    tempStr = "TempKey=" & Format(DateSerial(CInt(Format(Now, "yy")), CInt(Format(Now, "MM")), CInt(Format(Now, "dd")) + 15), "MMMM dd,yyyy")

                    theDBClass.doCustomerExecute("UPDATE [TheKey] SET [RenewalKey]='" & myCypher.EncryptString(tempStr, "PLACEHOLDER_KEY", "PLACEHOLDER_IV") & "'")
                Else

                    TSSFREE = -1
                    Exit Sub
                End If

            End If
        Else
            ' With no key row at all, a 30-day TempKey is written, its date is shown to the user,
            ' and TSSFREE stays 0.
            tempStr = Format(DateSerial(CInt(Format(Now, "yy")), CInt(Format(Now, "MM")), CInt(Format(Now, "dd")) + 30), "MMMM dd,yyyy")
            MsgBox("There was no renewal key found, a temporary key will be created and will expire on: " & tempStr & vbCrLf & vbCrLf & "Please contact Sourcecode, Inc. for a renewal key.", MsgBoxStyle.Critical, "Renewal Key Not Found!")
            tempStr = "TempKey=" & tempStr
            theDBClass.doCustomerExecute("UPDATE [TheKey] SET [RenewalKey]='" & myCypher.EncryptString(tempStr, "PLACEHOLDER_KEY", "PLACEHOLDER_IV") & "'")
            TSSFREE = 0
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the string contains none of the twelve listed characters, so "" gives True
    ''' and "O'Neil" gives False. Nothing is not handled and throws.
    ''' </summary>
    Public Function NoneOfTheseChars(ByVal theString As String) As Boolean
        Dim sBadChar As Char() = New Char(11) {}
        sBadChar(0) = """"
        sBadChar(1) = "'"
        sBadChar(2) = "?"
        sBadChar(3) = "%"
        sBadChar(4) = "/"
        sBadChar(5) = "\"
        sBadChar(6) = ";"
        sBadChar(7) = "."
        sBadChar(8) = "|"
        sBadChar(9) = "!"
        sBadChar(10) = ","
        sBadChar(11) = ":"

        NoneOfTheseChars = True
        If theString.IndexOfAny(sBadChar) <> -1 Then
            NoneOfTheseChars = False
        End If

    End Function

    Public glbCustomerID As Integer
    Public theDBClass As New DBClass

    Public LoginLevel As Integer

    ' login LEVELS defined as constants below...

    Public Const USER_LEVEL As Integer = 0
    Public Const ADMIN_LEVEL As Integer = 1
    Public Const RPT_ONLY_LEVEL As Integer = 2

    Public glbLoginName As String
    Public Const theCUSTOMERDB As Integer = 0
    Public Const thePROJECTDB As Integer = 1
    Public thisProject As String
    Public driveMap As String
    Public ShiftIsDown As Boolean
    Public Function Init() As Boolean

        IM_PELRADOR = False
        Try
            ' The config file name is appended directly to this folder path, so DorteVia.config
            ' must sit beside the program.
            AppPath = AppDomain.CurrentDomain.SetupInformation.ApplicationBase
            myConfigFile.OpenConfig(AppPath & "DorteVia.config")
            myAppSettingsCollection = myConfigFile.appSettingsCollection
        Catch ex As Exception
            MsgBox("There was an error opening the CONFIG file: " & ex.Message, MsgBoxStyle.Exclamation, "Sorry")
            Init = False
            Exit Function
        End Try

        ' State/Zip are the defaults, so a missing or empty useSTATE keeps them. Any value whose
        ' first letter is not T or t, such as "yes", switches the labels to Prov/Postal.
        STATEStr = "State"
        ZIPPOSTALStr = "Zip"

        Try
            'The useSTATE value will be either TRUE, in which case we use State/Zip, or
            ' if the value is anything else, then we use Prov/Postal...
            If myAppSettingsCollection.Item("useSTATE").Value.Substring(0, 1).ToUpper <> "T" Then
                STATEStr = "Prov"
                ZIPPOSTALStr = "Postal"
            End If
        Catch ex As Exception
        End Try

        Try
            ' Unlike the other flags, this one must be exactly "TRUE"; "true" or "T" leaves
            ' IM_PELRADOR False.
            If myAppSettingsCollection.Item("IMLRPAC").Value = "TRUE" Then
                IM_PELRADOR = True
            End If
        Catch ex As Exception

        End Try


        ' This read is outside any Try, so a missing driveMap key raises out of Init. A trailing
        ' "\" is trimmed, turning "X:\data\" into "X:\data".
        driveMap = myAppSettingsCollection.Item("driveMap").Value
        If driveMap.Substring(driveMap.Length - 1) = "\" Then
            driveMap = driveMap.Substring(0, driveMap.Length - 1)
        End If

        Try
            ZALVINIAInternetSalesCGI_DATAPATH = myAppSettingsCollection.Item("ZALVINIAInternetSalesCGI-DATA").Value
        Catch ex As Exception
            ZALVINIAInternetSalesCGI_DATAPATH = ""
            MsgBox("The 'ZALVINIAInternetSalesCGI_DATA' value was not found in the CONFIG file: " & ex.Message, MsgBoxStyle.Exclamation, "Sorry")
        End Try
        Try
            ZALVINIAInternetSalesPATH = myAppSettingsCollection.Item("ZALVINIAInternetSales").Value
        Catch ex As Exception
            ZALVINIAInternetSalesPATH = ""
            MsgBox("The 'ZALVINIAInternetSales' value was not found in the CONFIG file: " & ex.Message, MsgBoxStyle.Exclamation, "Sorry")
        End Try
        Try
            ZALVINIAInternetSalesNoShowsYet = myAppSettingsCollection.Item("ZALVINIAInternetSalesNoShowsYet").Value
        Catch ex As Exception
            ' When this key is missing, the fallback folder is used instead of "".
            ZALVINIAInternetSalesNoShowsYet = "c:\\ZALVINIA"
            MsgBox("The 'ZALVINIAInternetSalesNoShowsYet' value was not found in the CONFIG file: " & ex.Message, MsgBoxStyle.Exclamation, "Sorry")
        End Try

        DONOTSET_PAPERSIZE = False
        Try
            ' Only the first letter counts, case-insensitively, so "True", "t" and "TRUE" all set
            ' the flag; a missing key leaves it False.
            If myAppSettingsCollection.Item("DONOTSET_PAPERSIZE").Value.ToUpper.Substring(0, 1) = "T" Then
                DONOTSET_PAPERSIZE = True
            End If
        Catch ex As Exception
        End Try

        useROW_SEAT_Words = False
        Try
            If myAppSettingsCollection.Item("UseROW_SEAT").Value.ToUpper.Substring(0, 1) = "T" Then
                useROW_SEAT_Words = True
            End If
        Catch ex As Exception
        End Try


        'Open the database connections...
        If theDBClass.CustomerDBConnect = False Then
            MsgBox("There was an error connecting to the Customer Database: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
            Init = False
            Exit Function
        Else
            If theDBClass.TransDBConnect = False Then
                MsgBox("There was an error connecting to the Transaction Database: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
                Init = False
                Exit Function
            End If
        End If
        Init = True

    End Function


    ' *************************************************************************************
    ' *                        ROUTINES TO DEAL WITH DOCUMENTS
    ' *************************************************************************************

    Public Sub StartDoc(ByVal DocName As String)

        ' A missing file produces a message, and nothing is launched.
        If File.Exists(DocName) = False Then
            MsgBox("The file (" & DocName & ") could not be found", MsgBoxStyle.Exclamation, "Sorry")
            Exit Sub
        End If
        ' I am using the process class to execute whatever file.
        ' Windows opens the file with the application that has 'Registered'
        ' its extension, e.g. a .DOC file is opened by Word.

        Dim AllegroProcess As New Process
        AllegroProcess.StartInfo.UseShellExecute = True
        Try
            ' Mono on Linux does not hand a document to its application, so there the desktop's
            ' xdg-open is asked to open it.
            If Path.DirectorySeparatorChar = "/"c Then
                ' Backslashes are turned into "/" and the path is quoted so that spaces survive as
                ' a single argument to xdg-open.
                System.Diagnostics.Process.Start("xdg-open", """" & DocName.Replace("\", "/") & """")
            Else
                System.Diagnostics.Process.Start(DocName)
            End If
        Catch ex As Exception
            MsgBox("There was an error trying to launch the file: " & DocName & vbCrLf & vbCrLf & "Error was: " & ex.Message, MsgBoxStyle.Exclamation, "Sorry")
        End Try

    End Sub

End Module
