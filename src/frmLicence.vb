Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports Microsoft.Win32

Public Class frmLicence
    ''' <summary>
    ''' Path of the licence file picked in getLizenz; it is only assigned when the dialog returns a
    ''' non-empty file name.
    ''' </summary>
    Dim sFile As String = ""
    ''' <summary>
    ''' Set by ExInfo from the full OS name to "w7", "Vista" or "XP"; getFirewallState reads it to
    ''' choose which registry profiles to report, and it stays empty on other systems, so no
    ''' firewall lines are added.
    ''' </summary>
    Dim sOS As String = ""
    ''' <summary>
    ''' Text collected by ExInfo and getFirewallState; it is never cleared, so a second ExInfo call
    ''' on the same form returns the earlier text followed by a new copy.
    ''' </summary>
    Dim sMemo As String = ""
    Private Sub frmLicence_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            rb1.Checked = True

            Dim sDomain As String = Environment.UserDomainName
            Dim sPC As String = Environment.MachineName
            ' Fill the labels before deciding which radio buttons stay usable.
            lizenzInfo()

            Dim sComp As String = Decrypt(getStammInfo("Company"))
            ' Only a decrypted Company value of exactly "LOCKED" enables rb2 (demo); any other
            ' value leaves rb1 (licence file) as the only choice.
            Select Case sComp
                Case "LOCKED"
                    rb1.Enabled = True
                    rb2.Enabled = True
                Case Else
                    rb2.Enabled = False
                    rb1.Enabled = True
            End Select
        Catch ex As Exception
            MsgBox(ex.Message & " Probleme beim Lesen der Lizenz-Datei.", MsgBoxStyle.Critical)
        End Try

    End Sub
    ''' <summary>
    ''' Reads the Company and Count entries through getStammInfo and Decrypt into the two labels;
    ''' called at load and again after validLic stores a licence. Errors go to errLog only, so the
    ''' labels may simply stay unchanged.
    ''' </summary>
    Sub lizenzInfo()
        Try
            lCompany.Text = "Lizenziert für: " & Decrypt(getStammInfo("Company"))
            lLizenzAnzahl.Text = "Anzahl Lizenzen: " & Decrypt(getStammInfo("Count"))
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the chosen file as one Base64 string, decodes it, takes the first 16 bytes as IV and
    ''' decrypts the rest with a key derived from sPassWord, puts the plain text into tLizenz and
    ''' hands over to validLic. Any failure on the way ends in the message at the Catch.
    ''' </summary>
    Sub getLizenz()
        Try
            With OpenFileDialog1
                .Filter = "Lizenzdatei(*.lic)|*.lic"
                .FileName = ""
                .ShowDialog()
                ' A cancelled dialog leaves FileName empty, so nothing is read and sFile keeps its
                ' previous value.
                If .FileName <> "" Then
                    sFile = .FileName
                Else
                    Exit Sub
                End If

            End With
            Dim fsFile As New IO.FileStream(sFile, IO.FileMode.OpenOrCreate, IO.FileAccess.ReadWrite)
            Dim sReader As New IO.StreamReader(fsFile)
            sReader.BaseStream.Seek(0, IO.SeekOrigin.Begin)

            tLizenz.Text = ""
            ' ReadLine drops the line breaks, so a Base64 payload wrapped over several lines
            ' becomes one continuous string.
            While sReader.Peek > -1
                tLizenz.AppendText(sReader.ReadLine)
            End While
            sReader.Close()
            fsFile.Close()

            Dim AES As New System.Security.Cryptography.RijndaelManaged
            Dim buf(), xbuf() As Byte
            Dim plainKey As String = sPassWord
            Dim intLenIV As Integer = 16
            Dim sendKey() As Byte
            Dim sha1 As New System.Security.Cryptography.MD5CryptoServiceProvider
            ' MD5 yields 16 bytes, so the key is 128 bits; the file must have been encrypted with
            ' the same password-derived key.
            sendKey = sha1.ComputeHash(System.Text.Encoding.UTF8.GetBytes(plainKey))
            sha1.Clear()
            ' Text that is not valid Base64 throws here and reaches the Catch below.
            xbuf = Convert.FromBase64String(tLizenz.Text)
            Dim ms As New System.IO.MemoryStream(xbuf)
            Dim sendIV(15) As Byte
            ' After this read the stream position is 16, so the CryptoStream below starts at the
            ' ciphertext.
            ms.Read(sendIV, 0, intLenIV)
            AES.IV = sendIV
            AES.Key = sendKey
            Dim read As Integer
            ' RijndaelManaged defaults to CBC mode with PKCS7 padding and a 16-byte block,
            ' matching the 16-byte IV.
            Dim cs As New System.Security.Cryptography.CryptoStream(ms, AES.CreateDecryptor, System.Security.Cryptography.CryptoStreamMode.Read)
            ' ReDim takes an upper bound, so the buffer has one byte more than the ciphertext,
            ' which is never shorter than the plain text; e.g. 64 decoded bytes give 48 of
            ' ciphertext and a 49-byte buffer.
            ReDim buf(CInt(ms.Length - intLenIV))
            read = cs.Read(buf, 0, buf.Length)
            ' Only the bytes actually read are decoded; the decrypted text keeps its line breaks,
            ' which validLic relies on through Lines.
            tLizenz.Text = System.Text.Encoding.UTF8.GetString(buf, 0, read)
            cs.Close()
            AES.Clear()

            validLic()

        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & "Datei kann nicht entschlüsselt werden!", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Stores company "DEMO" with count 1, then sends computer, user, domain, OS, the literals DEMO
    ''' and company, product name and ExInfo as "@@"-separated fields in the query string. The
    ''' database write comes first, so a failure later still leaves the demo values stored.
    ''' </summary>
    Sub demoLizenz()

        Dim sUrl As String
        Try
            write2DBLic("DEMO", 1)
            sUrl = sSupportLink & "licence.php?xArr=" & My.Computer.Name & "@@" & My.User.Name & "@@" & Environment.UserDomainName & "@@" & validStr(sOSName) & "@@DEMO@@company@@" & My.Application.Info.ProductName() & "@@" & ExInfo()
            wb.Navigate(sUrl)
            MessageBox.Show("Demo-Lizenz wurde aktivert!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical)
        End Try

    End Sub

    Sub validLic()
        Try
            Dim bLicValid As Boolean = False

            Dim txtLic As TextBox = tLizenz
            Dim sLic As String = ""
            Dim sPC As String = My.Computer.Name
            ' Activation moment, sent in the field labelled "Gültig bis".
            Dim sZeit As Date = Now
            Dim sCompany As String = ""
            Dim sInputCompany As String = ""
            Dim sCount As String = 0
            Dim i As Integer
            For i = 0 To txtLic.Lines.Length - 1
                Select Case i
                    Case 0
                        sCount = txtLic.Lines(i)
                    Case 1
                        sCompany = txtLic.Lines(i)
                End Select
            Next
            ' A cancelled InputBox returns an empty string, which matches only when the company
            ' line is empty or missing.
            sInputCompany = InputBox("Bitte geben Sie den korrekten Name der Firma ein." & vbCrLf & "Diese Information haben Sie von Ihrem Lieferanten erhalten.", "Abfrage des Firmennamen")
            If LCase(sCompany) = LCase(sInputCompany) Then
            Else
                MsgBox("Der Firmenname ist ungültig!", MsgBoxStyle.Exclamation, "Diese Lizenz ist ungültig...")
                Exit Sub
            End If

            ' Same field layout as in demoLizenz, with the timestamp and the licensed company in
            ' place of the literals.
            Dim sUrl As String = sSupportLink & "licence.php?xArr=" & My.Computer.Name & "@@" & My.User.Name & "@@" & Environment.UserDomainName & "@@" & validStr(sOSName) & "@@" & "Gültig bis: " & sZeit & "@@" & sCompany & "@@" & My.Application.Info.ProductName() & "@@" & ExInfo()
            wb.Navigate(sUrl)
            MsgBox("Lizenz wurde erfolgreich eingetragen!", MsgBoxStyle.Information, "Herzlichen Glückwunsch!")
            ' Runs after the success message; write2DBLic handles its own errors, so the message
            ' is already shown even if storing fails.
            write2DBLic(sCompany, sCount)
            lizenzInfo()
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub
    ''' <summary>
    ''' Encrypts both values, doubles single quotes so each stays inside its SQL string literal, and
    ''' updates fWert of the existing 'Count' and 'Company' rows; if a row is missing, the UPDATE
    ''' changes nothing.
    ''' </summary>
    Sub write2DBLic(ByVal sCompany As String, ByVal sLic As String)
        Try
            sLic = Replace(encrypt(sLic), "'", "''")
            sCompany = Replace(encrypt(sCompany), "'", "''")
            ' Two separate statements: if the second fails, the new Count is already stored with
            ' the old Company.
            execSQL("update " & tblConfig & " set fWert = '" & sLic & "' where fArt = 'Count' ", "")
            execSQL("update " & tblConfig & " set fWert = '" & sCompany & "' where fArt = 'Company' ", "")

        Catch ex As Exception
            MsgBox(ex.Message & " Problem beim Schreiben der Lizenz-Datei.", MsgBoxStyle.Critical)
        End Try
    End Sub


    Private Sub cmdOK_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Try
            ' rb1 starts the file import, rb2 the demo activation; both checks are evaluated in
            ' turn.
            If rb1.Checked = True Then
                getLizenz()
            End If

            If rb2.Checked = True Then
                demoLizenz()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmdCancel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cImportantInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cImportantInfo.Click
        MessageBox.Show("Kostenlose Testversion aktivieren." & vbCrLf & "Die übermittelten Daten werden vertraulich behandelt und nicht an Dritte weitergegeben." & vbCrLf & "Wir übernehmen keine Haftung für übermittelte Daten.", sApp, MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Public Function ExInfo() As String
        Dim sRet As String = ""
        Try
            sMemo = sMemo & " -- Version: " & Application.ProductVersion.ToString
            sMemo = sMemo & " -- Computer: " & Environment.MachineName
            sMemo = sMemo & " -- Domain: " & Environment.UserDomainName
            ' Platform is cast to its numeric PlatformID value, so e.g. Win32NT appears as 2.
            sMemo = sMemo & " -- OSVersion: " & CInt(Environment.OSVersion.Platform)
            sMemo = sMemo & " -- ProcessorCount: " & Environment.ProcessorCount
            sMemo = sMemo & " -- CurrentDirectory: " & Environment.CurrentDirectory
            sMemo = sMemo & " -- SystemDirectory: " & Environment.SystemDirectory
            ' TickCount is milliseconds since start-up, e.g. 7,200,000 gives "120"; being a signed
            ' 32-bit count, it turns negative after about 24.9 days.
            sMemo = sMemo & " -- Uptime Minutes: " & (Environment.TickCount / 1000 / 60).ToString("n0")
            sMemo = sMemo & " -- WorkingSet: " & Environment.WorkingSet
            sMemo = sMemo & " -- Culture: " & My.Application.Culture.DisplayName
            sMemo = sMemo & " -- IsNetworkDeployed: " & My.Application.IsNetworkDeployed
            sMemo = sMemo & " -- Display(s): " & Screen.AllScreens.Length
            sMemo = sMemo & " -- NumLock: " & My.Computer.Keyboard.NumLock
            sMemo = sMemo & " -- ShiftKeyDown: " & My.Computer.Keyboard.ShiftKeyDown
            sMemo = sMemo & " -- MouseWheelExists: " & My.Computer.Mouse.WheelExists
            sMemo = sMemo & " -- Network: " & My.Computer.Network.IsAvailable
            sMemo = sMemo & " -- User: " & My.User.Name
            ' Bytes divided twice by 1024, e.g. 8,589,934,592 gives "8,192".
            sMemo = sMemo & " -- RAM MB: " & (My.Computer.Info.TotalPhysicalMemory / 1024 / 1024).ToString("n0")
            sMemo = sMemo & " -- Available RAM MB: " & (My.Computer.Info.AvailablePhysicalMemory / 1024 / 1024).ToString("n0")
            sMemo = sMemo & " -- OS: " & My.Computer.Info.OSFullName
            sMemo = sMemo & " -- Rev: " & My.Computer.Info.OSVersion

            ' The checks run in order and a later match overrides an earlier one; a name
            ' containing none of the three leaves sOS as it was.
            Dim sOSFull As String = My.Computer.Info.OSFullName
            If sOSFull.Contains("Windows 7") Then
                sOS = "w7"
            End If
            If sOSFull.Contains("Vista") Then
                sOS = "Vista"
            End If
            If sOSFull.Contains("XP") Then
                sOS = "XP"
            End If

            ' Must follow the sOS assignment, since getFirewallState branches on it and appends
            ' its lines to sMemo before sRet is taken.
            getFirewallState()
            sRet = sMemo

        Catch ex As Exception
            errLog(ex.ToString)
        End Try
        ' On an exception sRet is still empty, while sMemo keeps whatever was appended so far.
        Return sRet
    End Function

    ''' <summary>
    ''' For each profile key it reads EnableFirewall: 1 is reported as enabled, anything else as
    ''' disabled. Vista/Windows 7 cover three profiles and XP two. A missing value gives Nothing,
    ''' which converts to 0 ("disabled"). A missing key makes OpenSubKey return Nothing, so the next
    ''' call throws, the rest are skipped and the message goes to sErr and errLog.
    ''' </summary>
    Public Sub getFirewallState()
        Try
            Dim regKey As RegistryKey
            Dim values As Byte

            If sOS = "w7" Or sOS = "Vista" Then
                regKey = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\SharedAccess\Parameters\FirewallPolicy\StandardProfile", False)
                values = regKey.GetValue("EnableFirewall")
                If values = 1 Then
                    ' Each appended entry starts with a line break, the current time and a tab.
                    sMemo = sMemo & vbCrLf & Now() & vbTab & "Vista/Windows 7 Firewall Standardprofile enabled"
                Else
                    sMemo = sMemo & vbCrLf & Now() & vbTab & "Vista/Windows 7 Firewall Standardprofile disabled"
                End If
                regKey.Close()

                regKey = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\SharedAccess\Parameters\FirewallPolicy\DomainProfile", False)
                values = regKey.GetValue("EnableFirewall")
                If values = 1 Then
                    sMemo = sMemo & vbCrLf & Now() & vbTab & "Vista/Windows 7 Firewall Domainprofile enabled"
                Else
                    sMemo = sMemo & vbCrLf & Now() & vbTab & "Vista/Windows 7 Firewall Domainprofile disabled"
                End If

                regKey = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\SharedAccess\Parameters\FirewallPolicy\PublicProfile", False)
                values = regKey.GetValue("EnableFirewall")
                If values = 1 Then
                    sMemo = sMemo & vbCrLf & Now() & vbTab & "Vista/Windows 7 Firewall Publicprofile enabled"
                Else
                    sMemo = sMemo & vbCrLf & Now() & vbTab & "Vista/Windows 7 Firewall Publicprofile disabled"
                End If
                regKey.Close()
            End If


            If sOS = "XP" Then
                regKey = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\SharedAccess\Parameters\FirewallPolicy\StandardProfile", False)
                values = regKey.GetValue("EnableFirewall")
                regKey.Close()
                If values = 1 Then
                    sMemo = sMemo & vbCrLf & Now() & vbTab & "Windows XP Standardprofile Firewall enabled"
                Else
                    sMemo = sMemo & vbCrLf & Now() & vbTab & "Windows XP Standardprofile Firewall disabled"
                End If

                regKey = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\SharedAccess\Parameters\FirewallPolicy\DomainProfile", False)
                values = regKey.GetValue("EnableFirewall")
                regKey.Close()
                If values = 1 Then
                    sMemo = sMemo & vbCrLf & Now() & vbTab & "Windows XP Domainprofile Firewall enabled"
                Else
                    sMemo = sMemo & vbCrLf & Now() & vbTab & "Windows XP Domainprofile Firewall disabled"
                End If
                regKey.Close()
            End If

        Catch ex As Exception
            sErr = sErr & ex.Message
            errLog(ex.ToString)
        End Try
    End Sub

    Private Sub rb2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb2.CheckedChanged

    End Sub
End Class
