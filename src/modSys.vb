Imports System.IO
Imports System.Text
Imports System.Security.Cryptography
Imports System.DirectoryServices.AccountManagement
Imports Microsoft.Win32
Module modSys


    Public sTyp() As String
    Public iModul As Integer = 0
    Public sApp As String = "OBDEZA IT-Manager"
    ''' <summary>
    ''' Database password that repairDB puts into the Jet connection strings for both the open
    ''' database and the compacted copy.
    ''' </summary>
    Public sPass As String = "DB_PASSWORD_PLACEHOLDER"
    Public sNTUser As String = Environment.UserName
    ''' <summary>
    ''' Evaluated once when the module is first used: the remote session client's name, or the local
    ''' machine name (see TerminalClient). deleteMyConnection uses it to find this client's rows.
    ''' </summary>
    Public sComputer As String = TerminalClient()
    ''' <summary>
    ''' Its UTF-8 bytes are MD5-hashed into the 16-byte AES key, so encrypt and Decrypt must see the
    ''' same value to round-trip.
    ''' </summary>
    Public sPassWord As String = "ENCRYPTION_PASSPHRASE_PLACEHOLDER"
    ''' <summary>
    ''' Holds the last result of encrypt, which is also returned to the caller.
    ''' </summary>
    Public sEncrypt As String = ""
    ''' <summary>
    ''' Path of the currently open database file, read by WriteRecentFiles and repairDB; an empty
    ''' string makes both skip their work.
    ''' </summary>
    Public sDatabase As String = ""
    ''' <summary>
    ''' Every logged event is prepended here by errLog, so the newest entry is first and the text
    ''' grows for the whole session.
    ''' </summary>
    Public sErr As String = ""
    ''' <summary>
    ''' Shared return channel for the search dialog: the set_stammtext methods clear it before
    ''' showing frmSuche and read it afterwards.
    ''' </summary>
    Public sRetVal As String = ""
    Public intModul As Integer = 100
    ''' <summary>
    ''' Per-user local application data folder plus a fixed subfolder, computed once at module load.
    ''' </summary>
    Public appDataITM As String = Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) + "\ITMemp"
    Public loginState As Boolean = False

    'Tabellen
    Public tblConfig As String = "tConfig"
    ''' <summary>
    ''' getTable maps module indices to these table names, so renaming a table here changes what
    ''' every index returns.
    ''' </summary>
    Public tblUsers As String = "tUsers"
    Public tblDepartments As String = "tAbteilungen"
    Public tblRemotes As String = "tRemote"
    Public tblHardware As String = "tHardware"
    Public tblHardwareSoftware As String = "tHardwareSoftware"
    Public tblSoftware As String = "tSoftware"
    Public tblRevision As String = "tRevision"
    Public tblTickets As String = "tTickets"
    Public tblProjects As String = "tProjekte"
    Public tblDocumentation As String = "tDokumentation"
    Public tblAccess As String = "tAccess"
    Public tblPass As String = "tPass"
    Public tblSupplier As String = "tLieferant"
    Public tblSFields As String = "tSFields"
    Public DbVersion As String = ""

    ''' <summary>
    ''' Evaluated once at module load; see getOS for how the version is mapped.
    ''' </summary>
    Public sOSName As String = getOS()

    Public sSupportLink As String = My.Settings.SupportLink
    Public sShopLink As String = "http://shop.vendor.example/index.php?option=com_virtuemart&page=shop.browse&category_id=1&Itemid=43"
    ''' <summary>
    ''' Settings object whose DocPath is the root folder for showDocs.
    ''' </summary>
    Public mhs As New mhSettings
    ''' <summary>
    ''' Recently opened database paths separated by Environment.NewLine, most recent first,
    ''' maintained by WriteRecentFiles.
    ''' </summary>
    Public sArrayFile As String = ""
    ''' <summary>
    ''' Evaluated at module load from the current account principal, so any failure of that lookup
    ''' surfaces when the module is first touched.
    ''' </summary>
    Public wUser As String = UserPrincipal.Current.DisplayName
    Public PDFDokuPfad As String = "c:\"

    ''' <summary>
    ''' Returns iCount + 1 line breaks because strRet already starts with one: iCount 2 gives three
    ''' CRLFs, and 0 or a negative count gives one.
    ''' </summary>
    Public Function LineBreak(ByVal iCount As Integer) As String
        'Zeichen fuer Zeilenwechsel in Texten
        Dim strRet As String = vbCrLf

        Try
            Dim i As Integer
            For i = 1 To iCount
                strRet += vbCrLf
            Next
            Return strRet
        Catch ex As Exception
            errLog(ex.ToString)
            Return strRet
        End Try
    End Function

    ''' <summary>
    ''' Moves the current database path to the head of sArrayFile: any earlier occurrence is cut out
    ''' first, so the path appears once and the most recently opened file comes first.
    ''' </summary>
    Public Sub WriteRecentFiles()
        'Pfade der geoeffneten DB in reg schluessel sichern.
        Try
            Dim f As String = sDatabase
            If f.Length > 0 Then
                ' IndexOf finds the first substring match, so a path that is a prefix of another
                ' listed path can match inside that longer entry.
                Dim i As Integer = sArrayFile.IndexOf(f)
                If i >= 0 Then sArrayFile = sArrayFile.Remove(i, (f.Length + 1))
                sArrayFile = f & Environment.NewLine & sArrayFile
            End If

        Catch ex As Exception
            errLog(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Parses RTF by loading it into a throwaway RichTextBox and reading back its plain Text; Using
    ''' disposes the control, and with no Try block any parsing exception reaches the caller.
    ''' </summary>
    Public Function ConvertRtfToText(ByVal input As String) As String
        Dim resultString As String = String.Empty

        Using rtb As New System.Windows.Forms.RichTextBox
            rtb.Rtf = input
            resultString = rtb.Text
        End Using

        Return resultString

    End Function


    ''' <summary>
    ''' The parameter shadows the module field iModul and the local sRetVal shadows the module field
    ''' of that name, so this function never changes shared state.
    ''' </summary>
    Function getTable(iModul As Integer) As String
        Dim sRetVal As String = ""
        ' Index 9 and any value not listed fall through and return "", e.g. 4 gives tTickets, 9
        ' gives an empty table name.
        Select Case iModul
            Case 0
                sRetVal = tblHardware
            Case 1
                sRetVal = tblSoftware
            Case 2
                sRetVal = tblDocumentation
            Case 3
                sRetVal = tblProjects
            Case 4
                sRetVal = tblTickets
            Case 5
                sRetVal = tblAccess
            Case 6
                sRetVal = tblPass
            Case 7
                sRetVal = tblUsers
            Case 8
                sRetVal = tblDepartments
            Case 10
                sRetVal = tblRemotes
            Case 11
                sRetVal = tblSupplier
        End Select

        Return sRetVal
    End Function

    ''' <summary>
    ''' Concatenates major and minor version digits into one number: version 6.0 gives "6" &amp; "0"
    ''' = 60, 5.1 gives 51; any pair not listed yields "unknown".
    ''' </summary>
    Public Function getOS() As String
        Dim strRect As String = ""
        Try
            Dim i As Integer = CInt(Environment.OSVersion.Version.Major & Environment.OSVersion.Version.Minor)
            Dim os As String = "unknown"
            Select Case i
                Case 52
                    os = "Windows Server 2003"
                Case 51
                    os = "Windows XP"
                Case 60
                    ' Major.minor 6.0 is shared by two products, so build 6000 picks the first and
                    ' any other build the second.
                    If Environment.OSVersion.Version.Build = 6000 Then
                        os = "Windows Vista"
                    Else
                        os = "Windows Server 2008"
                    End If
            End Select
            strRect = os
        Catch ex As Exception
            errLog(ex.ToString)
        End Try


        Return strRect
    End Function

    ''' <summary>
    ''' Looks up a configuration value by key in the config table; with several matching rows the
    ''' last one wins, with none the result is "".
    ''' </summary>
    Public Function getStammInfo(ByVal sKrit As String) As String
        Dim strRet As String = ""
        ' Doubling single quotes keeps a key such as O'Brien from ending the SQL literal early.
        Dim sSQL As String = "select fWert from " & tblConfig & " where fArt = '" & Replace(sKrit, "'", "''") & "'"

        Try
            For Each myDRow As DataRow In getDataRowCollection(sSQL, 0, 0)
                strRet = getDBText(myDRow.Item("fWert"))
            Next

        Catch ex As Exception
            errLog(ex.ToString)
        End Try
        Return strRet
    End Function

    ''' <summary>
    ''' Converts text to Integer with -1 as the "not a number" marker: "12" gives 12, "" or "abc"
    ''' gives -1.
    ''' </summary>
    Public Function conInt(ByVal sVal As String) As Integer
        Dim iReturn As Integer
        Try
            iReturn = -1

            If Not IsNumeric(sVal) Or sVal = "" Then
                iReturn = -1
            Else
                iReturn = CInt(sVal)
            End If

            ' If CInt fails (e.g. a number beyond Integer range) the error is logged and the
            ' function ends without Return, so the caller gets the default 0 rather than -1.
            Return iReturn
        Catch ex As Exception
            errLog("Fehler in: " & Reflection.MethodBase.GetCurrentMethod.Name & vbCrLf & ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Builds and creates DocPath\table\ID for a record's document folder, e.g. DocPath "D:\Docs",
    ''' table "tHardware", ID 5 gives "D:\Docs\tHardware\5"; on any failure "c:\" is returned.
    ''' </summary>
    Public Function showDocs(lID As Integer, sTable As String) As String
        Dim strReturn As String = "c:\"
        Try
            Dim sPath As String

            'Basisverzeichnis
            sPath = mhs.DocPath
            ' A separator is added only when missing, so DocPath works with or without a trailing
            ' backslash.
            If Not sPath.EndsWith("\") Then
                sPath += "\"
            End If

            'Modulverzeichnis
            sPath += sTable
            ' CreateDirectory also creates missing parent folders, so a DocPath that does not yet
            ' exist is created along with the module folder.
            If Not Directory.Exists(sPath) Then
                Directory.CreateDirectory(sPath)
            End If


            If Not sPath.EndsWith("\") Then
                sPath += "\"
            End If
            'Dokumentenverzeichnis
            sPath += lID.ToString
            If Not Directory.Exists(sPath) Then
                Directory.CreateDirectory(sPath)
            End If
            strReturn = sPath

        Catch Ex As Exception
            errLog(Ex.ToString)
        End Try


        Return strReturn
    End Function

    ''' <summary>
    ''' Returns the name of the machine the user actually sits at: in a remote session the client's
    ''' name, otherwise the local computer name.
    ''' </summary>
    Public Function TerminalClient() As String
        Dim strReturn As String = ""

        Try
            ' ExpandEnvironmentVariables leaves an unknown variable as literal text, so an unset
            ' ClientName comes back as "%CLIENTNAME%" after ToUpper.
            Dim sClientName As String = Environment.ExpandEnvironmentVariables("%ClientName%").ToUpper
            Dim sComputer As String = Environment.ExpandEnvironmentVariables("%ComputerName%").ToUpper
            ' Unset, equal to this computer, or "CONSOLE" all mean a local session, so the local
            ' name is used.
            If sClientName = "%CLIENTNAME%" Or sClientName = sComputer Or sClientName = "CONSOLE" Then
                strReturn = My.Computer.Name
            Else
                strReturn = sClientName
            End If
        Catch ex As Exception
            errLog(ex.ToString)
        End Try

        Return strReturn
    End Function

    ''' <summary>
    ''' The loop runs only for code 32, so this removes every space and then trims: "a b c" becomes
    ''' "abc".
    ''' </summary>
    Public Function validStrLeerZeichen(ByVal sValue As String) As String
        Dim sRet As String = ""

        Try
            Dim chrSpace As Byte = 32
            Dim x As Byte
            For x = chrSpace To 32
                sValue = Trim(Replace(sValue, Chr(x), ""))
            Next
            sRet = sValue

        Catch ex As Exception
            errLog(ex.ToString)

        End Try
        Return sRet
    End Function

    ''' <summary>
    ''' Converts a database value to Double with DBNull as 0; a value CDbl cannot convert is logged
    ''' and also yields 0.
    ''' </summary>
    Public Function c2Nr(ByVal dbVal As Object) As Double
        Dim bReturn As Double

        Try
            If dbVal Is DBNull.Value Then
                bReturn = 0
            Else
                bReturn = CDbl(dbVal)
            End If
        Catch ex As Exception
            errLog(ex.ToString)

        End Try
        Return bReturn

    End Function

    ''' <summary>
    ''' Concatenates the values of every tagged control on the tab pages into one string, so
    ''' comparing two results taken at different times shows whether any tagged value changed.
    ''' </summary>
    Public Function checkSave(ByVal tbP As TabControl) As String
        Dim strReturn As String = ""

        Try
            Dim sCheck As String = ""
            ' Only controls placed directly on a TabPage are visited; controls inside panels or
            ' group boxes on the page are not included.
            For Each tb As TabPage In tbP.TabPages

                For Each ctrl In tb.Controls
                    ' An empty Tag excludes a control from the check.
                    If ctrl.tag <> "" Then
                        ' Date pickers contribute their value instead of their Text.
                        If TypeOf (ctrl) Is MHDatePicker Then
                            sCheck &= ctrl.value
                        Else
                            sCheck &= ctrl.Text
                        End If
                    End If
                Next
            Next
            strReturn = sCheck

        Catch ex As Exception
            errLog(ex.ToString)

        End Try
        Return strReturn
    End Function

    ''' <summary>
    ''' Maps database flags to Boolean, accepting both 1 and -1 as true; any other number leaves the
    ''' default False.
    ''' </summary>
    Public Function convert2Bol(ByVal bytVal As Integer) As Boolean
        Dim bReturn As Boolean

        Try
            Select Case bytVal
                Case 1, -1
                    bReturn = True
                Case 0
                    bReturn = False
            End Select
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
        Return bReturn
    End Function

    ''' <summary>
    ''' True is converted to the Integer -1 for the comparison, so -1 maps to 1 and 0 to 0; every
    ''' other value leaves the Byte at its default 0.
    ''' </summary>
    Public Function convert2Byte(ByVal bytVal As Integer) As Byte
        Dim bReturn As Byte

        Try
            Select Case bytVal
                Case True
                    bReturn = 1
                Case False
                    bReturn = 0
            End Select
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
        Return bReturn
    End Function

    ''' <summary>
    ''' Restores a form's saved position, size and window state from the registry values written by
    ''' posFormSave; a dialog value of 1 keeps the designed size.
    ''' </summary>
    Public Sub posForm(ByVal frm As Form, ByVal dialog As Byte)
        Dim left As Integer = 800
        Dim top As Integer = 600
        Dim x As Integer = 0
        Dim y As Integer = 0
        Try
            'Fenster wird zentriert, wenn die Koordinaten <= 0
            x = getRegKey("left" & frm.Name, 0)
            y = getRegKey("top" & frm.Name, 0)
            ' Both coordinates must be zero or less to center; x 0 with y 150 places the form at
            ' left 0, top 150.
            If x <= 0 And y <= 0 Then
                frm.StartPosition = FormStartPosition.CenterScreen
            Else
                frm.Left = x
                frm.Top = y
            End If
            ' getRegKey already returns the default for values of zero or less, so the zero checks
            ' below only guard against a default of 0.
            If dialog <> 1 Then
                'holen der gespeicherten fenstergröße (fensterbreite, -hoehe) 
                'wenn keine Informationen vorhanden sind wird Fenster mit der
                'Groesse von 800x600 angezeigt
                left = getRegKey("Width" & frm.Name, 800)
                top = getRegKey("Height" & frm.Name, 600)

                If left = 0 Then
                    left = 800
                End If
                If top = 0 Then
                    top = 600
                End If
                frm.Width = left
                frm.Height = top

            End If
            'gespeicherten Status holen und Fenster maximiert oder im Standard anzeigen
            Dim iWinState As Integer = getRegKey("windowstate" & frm.Name, 0)

            ' FormWindowState 1 is Minimized; it is turned into Normal so a form never opens
            ' minimized.
            If iWinState = 1 Then
                iWinState = 0
            End If
            frm.WindowState = iWinState
        Catch ex As Exception
            errLog(Err.Description & vbTab & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Saves state under keys built from the form name, so two forms sharing a Name share one set
    ''' of values.
    ''' </summary>
    Public Sub posFormSave(ByVal frm As Form, ByVal bytWindowState As Byte)
        'speichern der Position, fenstergroesse und der Status des Fensters
        Try
            saveRegKey("windowstate" & frm.Name, bytWindowState.ToString)
            ' A minimized form's bounds do not describe its normal window, so position and size
            ' keep their previous values in that state.
            If bytWindowState <> 1 Then
                saveRegKey("left" & frm.Name, frm.Left.ToString)
                saveRegKey("top" & frm.Name, frm.Top.ToString)
                saveRegKey("Height" & frm.Name, frm.Height.ToString)
                saveRegKey("Width" & frm.Name, frm.Width.ToString)
            End If
        Catch ex As Exception
            errLog(Err.Description & vbTab & ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Turns a database value into display text: DBNull and the sentinel date string used by
    ''' getDBDatum and setDBDatum both become "".
    ''' </summary>
    Public Function getDBText(ByVal DBText As Object) As String
        Dim strRet As String = ""

        Try
            'wenn DB Feld 0 dann ""
            If IsDBNull(DBText) Then
                Return strRet
            End If

            If DBText = "01.01.1950" Then
                strRet = ""
            Else
                strRet = CStr(DBText)
            End If

        Catch ex As Exception
            errLog(ex.ToString)

        End Try

        Return strRet
    End Function

    ''' <summary>
    ''' DBNull becomes 0; a value CDbl rejects is logged and also returns 0.
    ''' </summary>
    Public Function getDBZahl(ByVal DBText As Object) As Double
        Dim dbReturn As Double
        Try
            If IsDBNull(DBText) Then
                dbReturn = 0
                Return dbReturn
            End If

            dbReturn = CDbl(DBText)

        Catch ex As Exception
            errLog(ex.ToString)
        End Try

        Return dbReturn
    End Function

    ''' <summary>
    ''' DBNull maps to the same sentinel date that getDBText shows as empty; a failed conversion is
    ''' logged and returns the Date default instead.
    ''' </summary>
    Public Function getDBDatum(ByVal DBText As Object) As Date
        Dim dbReturn As Date
        Try
            If IsDBNull(DBText) Then
                dbReturn = CDate("01.01.1950")
                Return dbReturn
            End If

            dbReturn = CDate(DBText)

        Catch ex As Exception
            errLog(ex.ToString)
        End Try

        Return dbReturn
    End Function

    ''' <summary>
    ''' Empty text is stored as 0; text CDbl cannot parse is logged and also gives 0.
    ''' </summary>
    Public Function setDBZahl(ByVal DBText As String) As Double
        Dim dbReturn As Double

        Try
            If DBText = "" Then
                dbReturn = 0
                Return dbReturn
            End If

            dbReturn = CDbl(DBText)

        Catch ex As Exception
            errLog(ex.ToString)
        End Try

        Return dbReturn
    End Function

    ''' <summary>
    ''' Replaces control characters 9 to 13 (tab, line feed, vertical tab, form feed, carriage
    ''' return) with a space and trims: "a" &amp; CRLF &amp; "b" becomes "a  b".
    ''' </summary>
    Public Function validStr(ByVal sValue As String) As String
        'diese methode ersetzt steuerzeichen in Strings
        '' ACHTUNG SIEHE ENCRYPT / DECRYPT
        Dim strReturn As String = ""

        Try
            Dim chrTab As Byte = 9
            Dim x As Byte
            For x = chrTab To 13
                sValue = Trim(Replace(sValue, Chr(x), " "))
            Next
            strReturn = sValue
        Catch ex As Exception
            errLog(ex.ToString)
        End Try

        Return strReturn
    End Function

    ''' <summary>
    ''' Empty input, a bare midnight time, or the sentinel string all map to the sentinel date;
    ''' unparsable text is logged and returns the Date default.
    ''' </summary>
    Public Function setDBDatum(ByVal DBText As String) As Date
        Dim dbReturn As Date

        Try
            If DBText = "00:00:00" Or DBText = "" Or DBText = "01.01.1950" Then
                dbReturn = CDate("01.01.1950")
                Return dbReturn
            End If
            ' Round-tripping through ToShortDateString drops the time part, so a value with a time
            ' comes back at midnight of the same day.
            dbReturn = CDate(CDate(DBText).ToShortDateString)

        Catch ex As Exception
            errLog(ex.ToString)
        End Try

        Return dbReturn

    End Function

    ''' <summary>
    ''' Same as getDBText without the sentinel check, so a stored date string is passed through
    ''' unchanged.
    ''' </summary>
    Public Function setDBText(ByVal DBText As Object) As String
        Dim strReturn As String = ""

        Try
            If IsDBNull(DBText) Then
                strReturn = ""
                Return strReturn
            End If
            strReturn = CStr(DBText)

        Catch ex As Exception
            errLog(ex.ToString)
        End Try
        Return strReturn
    End Function

    ''' <summary>
    ''' Reads an integer option from HKCU\Software\&lt;ProductName&gt;\options; a missing key,
    ''' missing value, or value of zero or less returns defVal.
    ''' </summary>
    Public Function getRegKey(ByVal sVal As String, ByVal defVal As Integer) As Integer
        'holen Registry Schluessel Integer
        Dim xReturn As Integer

        Try
            ' Opened with write access although only read; if the user cannot open the key for
            ' writing, the exception is logged and the default path is not taken.
            Dim regKey As Microsoft.Win32.RegistryKey = Registry.CurrentUser.OpenSubKey("Software\" & Application.ProductName & "\options", True)
            xReturn = 0
            If regKey Is Nothing Then
                xReturn = defVal
            Else
                ' saveRegKey stores strings, and a missing value comes back as Nothing, which
                ' compares as 0 here and so also selects defVal.
                If regKey.GetValue(sVal) <= 0 Then
                    xReturn = defVal
                Else
                    xReturn = CInt(regKey.GetValue(sVal))
                End If
                regKey.Close()
            End If

            ' Reached only without an exception; after a logged failure the function returns 0,
            ' not defVal.
            Return xReturn
        Catch ex As Exception
            errLog(Err.Description & vbTab & ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' String counterpart of getRegKey: a missing key or an empty or missing value returns defVal;
    ''' a logged failure returns "".
    ''' </summary>
    Public Function getSRegKey(ByVal sVal As String, ByVal defVal As String) As String
        'holen Registry Schluessel String

        Dim xReturn As String = ""

        Try
            Dim regKey As Microsoft.Win32.RegistryKey = Registry.CurrentUser.OpenSubKey("Software\" & Application.ProductName & "\options", True)
            Dim sValue As String = ""
            If regKey Is Nothing Then
                sValue = defVal
            Else
                If regKey.GetValue(sVal) = "" Then
                    sValue = defVal
                Else
                    sValue = CStr(regKey.GetValue(sVal))
                End If
            End If
            xReturn = sValue

        Catch ex As Exception
            errLog(Err.Description & vbTab & ex.ToString)
        End Try

        Return xReturn

    End Function

    ''' <summary>
    ''' Strips the nine characters Windows forbids in file names and trims: "a/b:c?" becomes "abc".
    ''' The result is meant for a single name, since path separators are removed too.
    ''' </summary>
    Public Function validPath(ByVal sValue As String) As String
        'filtern von Zeichen aus Text, die als Dateipfad verwendet werden
        Dim strReturn As String = ""

        Try
            sValue = Trim(Replace(sValue, Chr(34), "")) '"
            sValue = Trim(Replace(sValue, Chr(92), "")) '\
            sValue = Trim(Replace(sValue, Chr(47), "")) '/
            sValue = Trim(Replace(sValue, Chr(58), "")) ':
            sValue = Trim(Replace(sValue, Chr(42), "")) '*
            sValue = Trim(Replace(sValue, Chr(63), "")) '?
            sValue = Trim(Replace(sValue, Chr(60), "")) '<
            sValue = Trim(Replace(sValue, Chr(62), "")) '>
            sValue = Trim(Replace(sValue, Chr(124), "")) '|

            strReturn = sValue
        Catch ex As Exception
            errLog(ex.ToString)

        End Try

        Return strReturn
    End Function

    ''' <summary>
    ''' Encrypts text with AES (Rijndael, 128-bit block) under an MD5-derived 16-byte key and
    ''' returns Base64 of IV followed by ciphertext, which is the layout Decrypt expects.
    ''' </summary>
    Public Function encrypt(ByVal sVal As String) As String

        Dim strResults As String = ""

        Try
            Dim strToCryptor As String

            '' create new crypto-plattform
            Dim cryptor As New RijndaelManaged
            Dim sMD5 As New MD5CryptoServiceProvider
            Dim cKey As Byte()

            cKey = sMD5.ComputeHash(Encoding.UTF8.GetBytes(sPassWord))
            strToCryptor = sVal
            sMD5.Clear()

            ' key to crypto-plattform
            cryptor.Key = cKey

            '' get an Initialisation Vector
            cryptor.GenerateIV()
            ' A fresh random IV is generated on each call, so encrypting the same text twice gives
            ' different output, and the IV must travel with the data.
            Dim cIV As Byte() = cryptor.IV
            Dim sMemory As New MemoryStream

            ' Initialisation Vector into memory
            sMemory.Write(cIV, 0, cIV.Length)

            ' Ciphertext is appended to the stream after the 16 IV bytes already written.
            Dim sCryptStream As New CryptoStream(sMemory, cryptor.CreateEncryptor(), CryptoStreamMode.Write)
            Dim sBuffer As Byte() = System.Text.Encoding.UTF8.GetBytes(strToCryptor)
            sCryptStream.Write(sBuffer, 0, sBuffer.Length)
            ' FlushFinalBlock writes the padded last block; with PKCS7 padding 5 bytes of text
            ' become one 16-byte block, so the output is 32 bytes, or 44 Base64 characters.
            sCryptStream.FlushFinalBlock()

            Dim cEncryptedData As Byte()
            cEncryptedData = sMemory.ToArray()

            '' return encrypted String
            sEncrypt = Convert.ToBase64String(cEncryptedData)
            strResults = sEncrypt

            sCryptStream.Close()
            cryptor.Clear()
        Catch ex As Exception
            ' On failure the user is told and "" is returned; sEncrypt keeps its previous value.
            MsgBox("Passwort kann nicht verschlüsselt werden!", MsgBoxStyle.Critical)

        End Try

        Return strResults
    End Function

    ''' <summary>
    ''' Reverses encrypt: Base64 decode, take the first 16 bytes as IV, decrypt the rest with the
    ''' same MD5-derived key. Any failure, such as bad Base64 or a different key, yields "".
    ''' </summary>
    Public Function Decrypt(ByVal sVal As String) As String
        Dim strReturn As String = ""

        Try
            '' create new crypto-plattform
            Dim cryptor As New RijndaelManaged
            Dim IV_LEN As Integer = 16

            '' create a Password from Password-String
            Dim sMD5 As New MD5CryptoServiceProvider
            Dim cKey As Byte() = sMD5.ComputeHash(Encoding.UTF8.GetBytes(sPassWord))
            sMD5.Clear()

            '' read data from String into memory
            Dim cCipherText As Byte() = Convert.FromBase64String(sVal)
            Dim sMemory As New MemoryStream(cCipherText)

            '' read Initialisation Vector from data
            Dim cIV As Byte() = New Byte(15) {}
            ' Advances the stream past the IV so the CryptoStream reads only ciphertext.
            sMemory.Read(cIV, 0, IV_LEN)

            cryptor.IV = cIV
            cryptor.Key = cKey

            Dim sCryptStream As New CryptoStream(sMemory, cryptor.CreateDecryptor(), CryptoStreamMode.Read)

            '' get decrypted data
            Dim cResult() As Byte = New Byte(CInt(sMemory.Length - IV_LEN)) {}
            ' The buffer has length - 16 + 1 elements because VB array bounds are inclusive; for
            ' 44 Base64 characters, 32 bytes leave 17 slots and a 5-byte text reports iResult 5,
            ' so only those bytes are decoded.
            Dim iResult As Integer = sCryptStream.Read(cResult, 0, cResult.Length)

            '' Password into String
            Dim cResultText As String = Encoding.UTF8.GetString(cResult, 0, iResult)
            strReturn = cResultText

            sCryptStream.Close()
            cryptor.Clear()
        Catch ex As Exception
            strReturn = ""

        End Try

        Return strReturn
    End Function

    ''' <summary>
    ''' Exports the grid to a new Excel workbook via late-bound COM automation, writing headers, the
    ''' visible rows and their font colors, then formatting the sheet and showing Excel.
    ''' </summary>
    Public Sub ExportGrid2Excel(ByVal xGrid As MHGridView, ByVal sName As String)
        Try
            Dim xlsApp, xlsWs, xlsVal As Object
            ' CreateObject needs Excel installed and registered; if it is not, the error is logged
            ' and nothing is exported.
            xlsApp = CreateObject("Excel.Application")
            ' ---------------------- export de la liste ----------------------
            Dim z As Integer = xGrid.Rows.Count
            Dim nbMod As Integer = 0
            Dim irow As Integer
            With xlsApp
                xlsWs = .Workbooks.Add()
                xlsVal = xlsWs.ActiveSheet
                Dim col As Integer
                ' Row 1 holds bold headers on fill color index 15; the narrow width is later
                ' widened by AutoFit.
                For col = 0 To xGrid.Columns.Count - 1
                    xlsVal.Cells(1, col + 1).Value = xGrid.Columns(col).HeaderText
                    xlsVal.Cells(1, col + 1).Font.Bold = True
                    xlsVal.Cells(1, col + 1).Interior.ColorIndex = 15
                    xlsVal.Cells(1, col + 1).ColumnWidth = 2
                Next
                Dim i As Integer
                For irow = 0 To z - 1
                    ' Rows whose first cell is empty or "0" are skipped.
                    If Not xGrid.Rows(irow).Cells(0).Value Is Nothing Then
                        If xGrid.Rows(irow).Cells(0).Value.ToString <> "0" Then
                            ' nbMod counts exported rows, so skipped grid rows leave no gaps: the
                            ' third exported row lands on sheet row 4 after the header.
                            nbMod = nbMod + 1
                            For i = 0 To xGrid.Columns.Count - 1
                                If Not xGrid.Rows(irow).Cells(i).Value Is Nothing Then
                                    Dim cellColor As System.Drawing.Color
                                    cellColor = xGrid.Rows(irow).Cells(i).Style.ForeColor
                                    ' The cell's style fore color is converted to an OLE color so
                                    ' Excel shows the same text color.
                                    xlsVal.Cells(nbMod + 1, i + 1).font.Color = System.Drawing.ColorTranslator.ToOle(cellColor)
                                    ' Values go through getDBText, so DBNull and the sentinel date
                                    ' appear as empty cells.
                                    xlsVal.Cells(nbMod + 1, i + 1).Value = getDBText(xGrid.Rows(irow).Cells(i).Value)
                                End If
                            Next
                        End If
                    End If
                Next
                Dim xPage As Object
                ' Orientation 2 is Excel's landscape setting, and PrintTitleRows repeats the
                ' header row on every printed page.
                xPage = .ActiveSheet.PageSetup

                xPage.CenterHeader = ""
                xPage.RightHeader = ""
                xPage.LeftFooter = ""
                xPage.CenterFooter = ""
                xPage.RightFooter = ""
                xPage.PrintTitleRows = "$1:$1"
                xPage.PrintGridlines = True
                xPage.PrintHeadings = False
                xPage.CenterHorizontally = False
                xPage.CenterVertically = False
                xPage.Orientation = 2
                xPage.Draft = False
                xPage = Nothing
                .ActiveSheet.name = sName
                .Cells.Select()
                .Cells.EntireColumn.AutoFit()
                .Range("A1").Select()
                ' Selecting a cell in the data area before AutoFilter lets Excel detect the
                ' contiguous table starting at the header row.
                xlsVal.Cells(2, xGrid.Columns.Count - 1).select()
                .Selection.AutoFilter()
                ' Excel becomes visible only after all cells are written and formatted.
                .Application.Visible = True
            End With

        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Stores free licenses as total licenses on the software row minus the sum of quantities
    ''' assigned to hardware, e.g. 10 total and 7 assigned writes 3; assignments above the total
    ''' write a negative number.
    ''' </summary>
    Public Sub VerfuegbareLizenzen(ByVal iSoftwareID As Integer)
        Try
            Dim dgAnzahl As Integer = CInt(getDSSQL("select fAnzahl from tSoftware where ID = " & iSoftwareID & " ", 0))
            Dim iAnzahl As Integer = CInt(getDSSQL("SELECT sum(fAnzahl) from " & tblHardwareSoftware & " where fSoftwareID= " & iSoftwareID & " ", 0))

            Dim iFrei As Integer = dgAnzahl - iAnzahl

            execSQL("update " & tblSoftware & " set fVerfuegbar = " & iFrei & " where ID = " & iSoftwareID & "  ", "")

        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Opens the search dialog modally for one category; the call blocks until the dialog closes.
    ''' </summary>
    Public Sub LoadStammListe(ByVal sKategorie As String)
        Dim frmd As frmSuche

        Try
            frmd = New frmSuche
            With frmd
                .Text = "Stammsatz: " & sKategorie
                .bolRet = False
                .sKategorie = sKategorie
                .loadList()
                .tbSucheText.Select()
                .ShowDialog()
            End With

        Catch ex As Exception
            errLog(ex.ToString)

        End Try


    End Sub

    ''' <summary>
    ''' Attaches the help file in the application folder to the control with the given navigator and
    ''' keyword, so F1 on that control opens the chosen topic.
    ''' </summary>
    Public Sub startHelp(ByVal c As Control, ByVal sKeyword As String, ByVal hlpTyp As HelpNavigator)
        Dim h As HelpProvider

        Try
            h = New System.Windows.Forms.HelpProvider
            With h
                .HelpNamespace = Application.StartupPath & "\IT-Manager.chm"
                .SetHelpNavigator(c, hlpTyp)
                .SetHelpKeyword(c, sKeyword)
            End With
            h = Nothing

        Catch ex As Exception
            errLog(ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Compacts the open database after the user confirms: Jet writes an encrypted copy to temp.mh,
    ''' then the copy replaces the original file. Errors are shown to the user rather than logged.
    ''' </summary>
    Public Sub repairDB()
        Dim strEncPwd As String
        Dim oEngine As Object
        Dim sTempDB As String
        Dim sSourceConString As String

        Try
            sTempDB = Application.StartupPath & "\temp.mh"

            ' JRO CompactDatabase fails if the target already exists, so a leftover temp file from
            ' an earlier run is removed first.
            If File.Exists(sTempDB) Then
                File.Delete(sTempDB)
            End If
            If MessageBox.Show("Datenbank jetzt reorganisieren?" & vbCrLf & "Bitte stellen Sie sicher, das sie ein funktionsfähiges Backup besitzen!", "Warnung", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                ' Engine Type 5 is the Jet 4.0 format; the copy keeps the same password so
                ' existing connection strings still open it.
                If sDatabase.Length > 0 Then
                    '' create password string !
                    strEncPwd = "Data Source=" & sDatabase & ";Jet OLEDB:Engine Type=5;Jet OLEDB:Database Password=" & sPass & ";"
                    sSourceConString = "Data Source=" & sTempDB & ";Jet OLEDB:Engine Type=5; Jet OLEDB:Encrypt Database=true;Jet OLEDB:Database Password=" & sPass & ";"


                    '' create instance from JetEngine
                    oEngine = CreateObject("JRO.JetEngine")

                    '' compact to new database
                    oEngine.CompactDatabase(strEncPwd, sSourceConString)

                    ' Only reached after compaction succeeded, so a failed compact leaves the
                    ' original file untouched.
                    If File.Exists(sDatabase & ".bak") Then
                        File.Delete(sDatabase & ".bak")
                    End If
                    ' The original is renamed to .bak before the copy is moved into its place, and
                    ' the backup is removed once the swap is done.
                    File.Move(sDatabase, sDatabase & ".bak")
                    File.Delete(sDatabase)
                    File.Move(sTempDB, sDatabase)
                    File.Delete(sDatabase & ".bak")
                    MessageBox.Show("Reorganisation der Datenbank  durchgeführt!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Es trat ein Fehler auf!" & vbCrLf & ex.Message, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Appends values of one field to a combo box, skipping NULL and empty strings; existing items
    ''' are kept, so calling twice duplicates entries.
    ''' </summary>
    Public Sub fillCombo(ByVal Combo As ComboBox, ByVal sField As String, ByVal sTable As String, ByVal sSort As String, ByVal bolDistinct As Boolean)

        Dim strSQL, strDistinct As String
        Try
            strDistinct = ""

            If bolDistinct Then strDistinct = " distinct "

            ' sSort is appended after "order by 1", e.g. "desc" sorts descending: "select distinct
            ' fOrt from tHardware where fOrt is not null and fOrt <> '' order by 1 desc".
            strSQL = "select   " & strDistinct & sField & " from " & sTable & " where " & sField & " is not null and " & sField & " <> '' order by 1 " & sSort

            For Each dr As DataRow In getDataRowCollection(strSQL, 0, 0)
                Combo.Items.Add(getDBText(dr(sField)))
            Next

        Catch ex As Exception
            errLog(ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Starts the given file name as a process; with the shell-execute default of .NET Framework a
    ''' document opens in its associated program.
    ''' </summary>
    Public Sub start_proc(ByVal sProc As Object)
        Dim myProc As System.Diagnostics.Process
        Try
            myProc = New Process
            myProc.StartInfo.FileName = sProc
            myProc.Start()
        Catch ex As Exception
            errLog(ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Puts the chosen file path into the text box; cancelling leaves FileName empty, so the text
    ''' box is not changed.
    ''' </summary>
    Public Sub set_FileDialog(ByVal textbox As TextBox)
        Dim fODialog As OpenFileDialog

        Try
            fODialog = New OpenFileDialog
            With fODialog
                .Filter = "Alle Dateien (*.*)|*.*"
                .FileName = ""
                .ShowDialog()
                If .FileName <> "" Then
                    textbox.Text = .FileName
                End If
            End With

        Catch ex As Exception
            errLog(ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Shows the search dialog for a category and writes the chosen entry's fldWert into textbox
    ''' and fldWert1 into the optional textbox1, both looked up in tStamm.
    ''' </summary>
    Public Sub set_stammtext(ByVal sKategorie As String, ByVal textbox As TextBox, Optional ByVal textbox1 As TextBox = Nothing)
        Dim frmd As frmSuche
        Dim strRet, strRet1 As String

        Try
            frmd = New frmSuche
            strRet = ""
            strRet1 = ""
            ' Cleared first so that an sRetVal still empty after the dialog closes means nothing
            ' was chosen and the text boxes stay as they are.
            sRetVal = ""
            With frmd
                .sKategorie = sKategorie
                .loadList()
                .tbSucheText.Select()

                .ShowDialog()
                If sRetVal.Length > 0 Then
                    strRet = get_RetVal(sRetVal, "tStamm", "fldWert")
                    strRet1 = get_RetVal(sRetVal, "tStamm", "fldWert1")

                    ' New values are appended with "; ", so "A" plus a choice of "B" gives "A; B",
                    ' while textbox1 is overwritten.
                    If textbox.Text <> "" Then
                        textbox.Text = textbox.Text & "; " & strRet
                    Else
                        textbox.Text = strRet
                    End If
                    If textbox1 Is Nothing = False Then
                        textbox1.Text = strRet1
                    End If

                End If
            End With
            frmd.Dispose()
        Catch ex As Exception
            errLog(ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Removes this client's rows from tConnections, matched on the name from TerminalClient with
    ''' quotes doubled for the SQL literal.
    ''' </summary>
    Public Sub deleteMyConnection()
        'Loeschen der Verbindungseinträge auf dem Client

        execSQL("delete from tConnections where computer = '" & Replace(sComputer, "'", "''") & "'", "")
    End Sub


    ''' <summary>
    ''' Same flow as set_stammtext, but the caller names the table and field looked up for the
    ''' chosen entry, and there is no second text box.
    ''' </summary>
    Public Sub set_stammtext1(ByVal sKategorie As String, ByVal textbox As TextBox, ByVal sTable As String, ByVal sField As String)
        Dim frmd As frmSuche
        Dim strRet As String

        Try
            frmd = New frmSuche
            strRet = ""
            sRetVal = ""
            With frmd
                .sKategorie = sKategorie
                .loadList()
                .tbSucheText.Select()

                .ShowDialog()
                If sRetVal.Length > 0 Then
                    strRet = get_RetVal(sRetVal, sTable, sField)

                    If textbox.Text <> "" Then
                        textbox.Text = textbox.Text & "; " & strRet
                    Else
                        textbox.Text = strRet
                    End If
                End If
            End With
        Catch ex As Exception
            errLog(ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Like set_stammtext1, and also writes the entry's fEmail from the same table into textbox1,
    ''' replacing its text.
    ''' </summary>
    Public Sub set_stammtext2(ByVal sKategorie As String, ByVal textbox As TextBox, ByVal textbox1 As TextBox, ByVal sTable As String, ByVal sField As String)
        Dim frmd As frmSuche
        Dim strRet As String

        Try
            frmd = New frmSuche
            strRet = ""
            sRetVal = ""
            With frmd
                .sKategorie = sKategorie
                .loadList()
                .tbSucheText.Select()

                .ShowDialog()
                If sRetVal.Length > 0 Then
                    strRet = get_RetVal(sRetVal, sTable, sField)

                    If textbox.Text <> "" Then
                        textbox.Text = textbox.Text & "; " & strRet
                    Else
                        textbox.Text = strRet
                    End If
                    textbox1.Text = get_RetVal(sRetVal, sTable, "fEmail")

                End If
            End With
        Catch ex As Exception
            errLog(ex.ToString)

        End Try
    End Sub


    ''' <summary>
    ''' Writes one line per event to logs\&lt;year&gt;\&lt;month&gt;\&lt;day&gt;.log under the
    ''' application folder, e.g. logs\&lt;year&gt;\03\07.log, and prepends the event to sErr.
    ''' </summary>
    Public Sub errLog(ByVal sEvent As String)
        ' Every Catch block in the module calls this method, so errors are suppressed here to keep
        ' logging from raising new exceptions inside those handlers.
        On Error Resume Next
        'verzeichnisse erstellen
        Dim logPath As String = Application.StartupPath & "\logs\" & Date.Now.Year & "\" & Date.Now.Month.ToString("d2")
        If Not Directory.Exists(logPath) Then
            Directory.CreateDirectory(logPath)
        End If

        'Datei erstellen
        Dim tString As String = Date.Now.Day.ToString("d2") & ".log"

        ' Append mode creates the day's file on first use and adds to it afterwards.
        Dim sLog As New FileStream(logPath & "\" & tString, FileMode.Append, FileAccess.Write)

        sErr = sEvent & vbNewLine & sErr
        Dim sw As New StreamWriter(sLog)

        sw.WriteLine(Now & vbTab & My.User.Name & vbTab & sEvent)
        sw.Close()
        sLog.Close()

    End Sub

    ''' <summary>
    ''' Writes a string value under HKCU\Software\&lt;ProductName&gt;\options, the key read back by
    ''' getRegKey and getSRegKey.
    ''' </summary>
    Public Sub saveRegKey(ByVal sVal As String, ByVal sKrit As String, Optional ByVal dataType As String = "")
        'speichern der Option in die Registry - Schlüssel MHIT2006
        'ACHTUNG!! in regedit hinzufügen

        'sVal = bezeichung, sKrit = Wert, 
        'dataType ist entweder unbekannt oder als integer anzugeben.
        Try
            Dim regSoftware As Microsoft.Win32.RegistryKey = Registry.CurrentUser.OpenSubKey("Software", True)
            ' CreateSubKey opens the key if it exists and creates it otherwise, so the first save
            ' of an option also creates the key.
            Dim regKey As Microsoft.Win32.RegistryKey = regSoftware.CreateSubKey(Application.ProductName & "\options")
            regKey.SetValue(sVal, sKrit)
            regKey.Close()
            regSoftware.Close()

        Catch ex As Exception
            errLog(Err.Description & vbTab & ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Prompts for message text and sends it with the Windows "net send" command to the given
    ''' computer or user.
    ''' </summary>
    Public Sub NetSend(ByVal strNPC As String)
        Dim strSend As String
        Dim strMsg As String = ""


        Try
            strSend = ""

            strMsg = InputBox("Geben Sie den Text der Nachricht ein!", "OBDEZA IT-Manager Net Send", " Bitte ...")

            ' Double quotes are stripped from the target so it stays one quoted argument; a
            ' cancelled prompt returns "", which is still sent as an empty message.
            strSend = "net send """ & Replace(strNPC, """", "") & """ " & strMsg

            ' The command window is hidden, so no console output is shown to the user.
            Shell(strSend, AppWinStyle.Hide)

        Catch ex As Exception
            errLog(ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Passes the table, PDF name and record ID to frmPrintAllDoku.PrintModules with the "preview"
    ''' mode.
    ''' </summary>
    Public Sub PrintRow(ByVal sTable As String, ByVal sPDFName As String, ByVal iID As Integer)

        Try
            Dim dNew As New frmPrintAllDoku
            With dNew
                .PrintModules(sTable, sPDFName, iID, "preview")
            End With

        Catch ex As Exception
            errLog(ex.ToString)

        End Try

    End Sub


End Module
